Namespace WindowsApp1
''' <summary>
''' Help window opened by the sign button (Button23) on the Conectar tab.
''' </summary>
Public Class Form2

End Class
End Namespace
