' Records inspection lots in an Access database table named AQL and chooses an inspection level
' for each part code from its history. Loading the form and each save set the record number box
' from the highest stored ID, and a save inserts the entry boxes, refreshes the grid and clears
' the fields. Typing in the code box runs three lookups in a fixed order, each on its own
' connection to BD.mdb. All three can write txtnivel, so the last one to write decides the level
' shown.
Imports System.Data.OleDb

Namespace Prueba
Public Class Form1

    ''' <summary>
    ''' Runs SELECT MAX on the given field and table over a connection that the Using block opens
    ''' and disposes. An empty table gives NULL, which comes back as DBNull and is returned as 0;
    ''' IDs 1 to 7 give 7.
    ''' </summary>
    Private Function ObtenerUltimoId(fieldName As String, tableName As String) As Integer
        'Devuelva el Ultimo ID de la tabla.
        'Se requiere que en la tabla haya un campo llamado ID a la hora de generar
        'El parámetro fieldName es el campo que deseamos buscar.
        'Con el parámetro tableName indicamos la tabla Access

        'Cadena de conexion 
        Using cnn As New System.Data.OleDb.OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0;Data Source=BD.mdb")
            'Crea Command
            Dim comandoBD As OleDbCommand = cnn.CreateCommand
            'Asignamos la consulta SQL

            comandoBD.CommandText =
                String.Format("SELECT MAX({0}) FROM {1}", fieldName, tableName)
            cnn.Open()

            'Calculamos el valor del último Id 
            'creando en el nuevo objeto Command 
            Dim result As Object =
            comandoBD.ExecuteScalar

            If result Is DBNull.Value Then
                Return 0
            End If

            Return CType(result, Integer)
        End Using
    End Function


    ''' <summary>
    ''' When the box holds 0, it shows the next free number: a stored maximum of 7 gives "7" + 1,
    ''' which Visual Basic adds as numbers, so the box shows 8. Any other number is replaced by the
    ''' maximum itself. Text that cannot convert to a number throws, and the catch shows the
    ''' message.
    ''' </summary>
    Public Sub mostrar_numero_registro()
        Try
            If (txtnumero.Text = 0) Then
                Dim res As Integer
                res = ObtenerUltimoId("ID", "AQL")
                txtnumero.Text = res.ToString + 1
            ElseIf (txtnumero.Text <> 0) Then
                Dim resb As Integer
                resb = ObtenerUltimoId("ID", "AQL")
                txtnumero.Text = resb.ToString
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Public Sub llenar_datagrid()
        Dim da As OleDbDataAdapter
        Dim ds As New DataSet
        Dim sql As String
        ' Sorts by ID descending so the newest records sit at the top of the grid.
        sql = "Select * From AQL Order by (ID) DESC"
        ' Fill opens the shared conexion only if it is closed and leaves an already open one open,
        ' so the call from the save keeps its connection until it closes it there.
        da = New OleDbDataAdapter(sql, conexion)
        ds.Tables.Add("AQL")
        da.Fill(ds.Tables("AQL"))
        DataGridView1.DataSource = ds.Tables("AQL")
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call conectarBD()

        mostrar_numero_registro()

        txtcodigo.Clear()
        txtcodigo.Focus()
    End Sub

    Private Sub txtaceptado_Click(sender As Object, e As EventArgs) Handles txtaceptado.Click

        txtstatus.Text = "Aceptado"

    End Sub

    Private Sub txtrechazado_Click(sender As Object, e As EventArgs) Handles txtrechazado.Click
        txtstatus.Text = "Rechazado"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call conectarBD()
        conexion.Open()


        Try

            ' OleDb binds parameters by position, not by name, so the six AddWithValue calls must
            ' keep the order of the column list.
            consulta = New OleDbCommand("insert into AQL (ID, codigo, lote, documentacion, nivel, status)values(txtnumero, txtcodigo, txtlote, txtdocumentacion, txtnivel, txtstatus)", conexion)
            'en la insersion se pasan los parametros.-
            consulta.Parameters.AddWithValue("@ID", txtnumero.Text)
            consulta.Parameters.AddWithValue("@codigo", txtcodigo.Text)
            consulta.Parameters.AddWithValue("@lote", txtlote.Text)
            consulta.Parameters.AddWithValue("@documentacion", txtdocumentacion.Text)
            consulta.Parameters.AddWithValue("@nivel", txtnivel.Text)
            consulta.Parameters.AddWithValue("@status", txtstatus.Text)

            consulta.ExecuteNonQuery()
            Call llenar_datagrid()
            conexion.Close()

            ' limpiar keeps txtnumero and txtnivel, so the number is set again from the new
            ' maximum: after saving ID 8 the box shows 9.
            Call limpiar()
            Dim res As Integer
            res = ObtenerUltimoId("Id", "AQL")
            txtnumero.Text = res.ToString + 1

        Catch ex As Exception
            conexion.Close()
            MessageBox.Show("Error : " + ex.Message + "", "Mensaje...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub limpiar()
        txtcodigo.Clear()
        txtlote.Clear()
        txtdocumentacion.Clear()

        txtstatus.Clear()
        txtcodigo.Focus()

    End Sub

    ''' <summary>
    ''' Any stored row for the typed code means the code already has a level; with none, the level
    ''' starts as Normal. The single ? placeholder takes the one parameter.
    ''' </summary>
    Public Sub existe_codigo()
        Dim comando As OleDbCommand
        Dim consulta As String
        Dim reader As OleDbDataReader

        Try

            Using conexionLocal As New System.Data.OleDb.OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0;Data Source=BD.mdb")
                consulta = "SELECT * FROM AQL WHERE codigo = ? ORDER BY ID DESC "
                comando = New OleDbCommand(consulta, conexionLocal)
                comando.Parameters.AddWithValue("@codigo", txtcodigo.Text)
                conexionLocal.Open()
                reader = comando.ExecuteReader


                If reader.Read Then
                    txtInfoSys.Text = "El codigo ya cuenta con un nivel de inspeccion..."
                Else

                    txtInfoSys.Text = "Codigo no registrado, AQL Normal..."
                    txtnivel.Text = "Normal"

                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Reads up to the five newest records for the code, newest first. contador counts every
    ''' rejection among them, whether consecutive or not, so the second rejection sets Ajustada.
    ''' </summary>
    Public Sub ajustado()
        Dim comando As OleDbCommand
        Dim consulta As String
        Dim reader As OleDbDataReader

        Try

            Using conexionLocal As New System.Data.OleDb.OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0;Data Source=BD.mdb")
                consulta = "SELECT TOP 5 * FROM AQL WHERE codigo = ? ORDER BY ID DESC "
                comando = New OleDbCommand(consulta, conexionLocal)
                comando.Parameters.AddWithValue("@codigo", txtcodigo.Text)
                conexionLocal.Open()
                reader = comando.ExecuteReader


                If reader.HasRows Then
                    Dim contador As Integer = 0
                    Dim contador_continuo As Integer = 0

                    Dim contadorb As Integer = 0
                    Dim globaladj As Integer = 0

                    While reader.Read

                        If reader.Item("status") = "Rechazado" Then

                            ' For statuses Rechazado, Aceptado, Rechazado, the count reaches 2 on
                            ' the third row.
                            contador = contador + 1
                            contador_continuo = 0
                            If contador = 2 Then
                                txtnivel.Text = "Ajustada"
                            End If

                            ' contadorb counts rejections already made under Ajustada, and
                            ' reaching 5 needs all five rows to be such rejections.
                            If (reader.Item("status") = "Rechazado" And reader.Item("nivel") = "Ajustada") Then
                                contadorb = contadorb + 1
                                If contadorb = 5 Then
                                    txtInfoSys.Text = "Se descontinua la inspeccion bajo Z1.4"
                                    txtnivel.Text = "Ajustada"
                                End If
                            End If

                        End If

                    End While
                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Reads up to the ten newest records. Only an unbroken run of ten accepted Normal inspections
    ''' gives Reducido. Any other row sets Normal and restarts the count, and once that happens, at
    ''' most ten rows can no longer reach 10.
    ''' </summary>
    Public Sub reducido()
        Dim comando As OleDbCommand
        Dim consulta As String
        Dim reader As OleDbDataReader

        Try

            Using conexionLocal As New System.Data.OleDb.OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0;Data Source=BD.mdb")
                consulta = "SELECT TOP 10 * FROM AQL WHERE codigo = ? ORDER BY ID DESC "
                comando = New OleDbCommand(consulta, conexionLocal)
                comando.Parameters.AddWithValue("@codigo", txtcodigo.Text)
                conexionLocal.Open()
                reader = comando.ExecuteReader


                If reader.HasRows Then
                    Dim contador As Integer = 0

                    While reader.Read

                        If reader.Item("status") = "Aceptado" And reader.Item("nivel") = "Normal" Then

                            contador = contador + 1
                            ' With fewer than ten rows that all match, this branch never fires,
                            ' and the level from existe_codigo stays.
                            If contador = 10 Then
                                txtnivel.Text = "Reducido"
                            End If

                        Else

                            txtnivel.Text = "Normal"
                            contador = 0

                        End If

                    End While
                End If
            End Using

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub txtcodigo_TextChanged(sender As Object, e As EventArgs) Handles txtcodigo.TextChanged
        existe_codigo()
        ' The level of a registered code: reducido first, so that Ajustada wins over it.
        reducido()
        ajustado()
        ' An emptied box still runs the three lookups first, and this message overwrites whatever
        ' they wrote.
        If txtcodigo.Text = "" Then
            txtInfoSys.Text = "Informacion del sistema ANSI..."
        End If
    End Sub
End Class
End Namespace
