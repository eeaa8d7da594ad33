''' <summary>
''' Module fields are shared by every request and user in the application.
''' </summary>
Module Module1
    Public RutPaciente As String
    Public RutProfesional As String
    Public NomProfesional As String
    Public Mes As String
    Public Año As String
    Public RutUsuario As String

End Module
