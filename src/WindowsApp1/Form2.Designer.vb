Namespace WindowsApp1
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        TextBox1 = New TextBox()
        SuspendLayout()
        ' 
        ' TextBox1
        ' 
        TextBox1.Location = New Point(12, 12)
        TextBox1.Multiline = True
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.Size = New Size(360, 186)
        TextBox1.TabIndex = 0
        TextBox1.Text = "1. Escriba la IP y la Contraseña del router, y pulse CONECTAR." & vbCrLf &
            "2. En cada pestaña, LEER trae los valores del router y CARGAR los envía." & vbCrLf &
            "3. LEER en Conectar trae todas las pestañas; TimeOut fija los segundos entre pasos." & vbCrLf &
            "4. Guardar escribe los campos en un archivo y Abrir los vuelve a cargar." & vbCrLf &
            "5. REBOOT reinicia el router." & vbCrLf &
            "6. CAMBIAR CONTRASEÑA pide la Contraseña Actual y la Nueva contraseña."
        ' 
        ' Form2
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(384, 210)
        Controls.Add(TextBox1)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form2"
        Text = "Ayuda"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents TextBox1 As TextBox
End Class
End Namespace
