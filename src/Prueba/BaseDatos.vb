Namespace Prueba
''' <summary>
''' The connection and command that Form1 shares for saving a record into BD.mdb.
''' </summary>
Module BaseDatos
    Public conexion As System.Data.OleDb.OleDbConnection
    Public consulta As System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Makes conexion on BD.mdb, not yet open.
    ''' </summary>
    Public Sub conectarBD()
        conexion = New System.Data.OleDb.OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0;Data Source=BD.mdb")
    End Sub
End Module
End Namespace
