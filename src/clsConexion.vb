Imports System.IO
Imports System.Data.SqlServerCe
''' <summary>
''' The connection of one data class to the program's database, %APPDATA%\bdpventres.sdf. A
''' restore left by frmRespaldo (bdpventresTmp.sdf) takes the database's place at the program's
''' start (its first connection), and a missing database is created from schema.sql beside the
''' program.
''' </summary>
Public Class clsConexion
    Private ReadOnly cnn As SqlCeConnection
    Private Shared iniciada As Boolean

    Public Sub New()
        Dim carpeta As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Dim base As String = carpeta & "\bdpventres.sdf"
        Dim restaurada As String = carpeta & "\bdpventresTmp.sdf"
        Dim cadena As String = "Data Source=" & base & "; Encrypt Database=True; File Mode=Read Write;Persist Security Info=False;   Password=<database-password>"
        If Not iniciada AndAlso My.Computer.FileSystem.FileExists(restaurada) Then
            My.Computer.FileSystem.MoveFile(restaurada, base, True)
        End If
        iniciada = True
        cnn = New SqlCeConnection(cadena)
        If Not My.Computer.FileSystem.FileExists(base) Then
            My.Computer.FileSystem.CreateDirectory(carpeta)
            Dim engine As New SqlCeEngine(cadena)
            engine.CreateDatabase()
            creaEsquema()
        End If
    End Sub

    Public ReadOnly Property _cnn() As SqlCeConnection
        Get
            Return cnn
        End Get
    End Property

    ''' <summary>
    ''' Runs schema.sql statement by statement; each statement ends with ";" at the end of a line.
    ''' </summary>
    Private Sub creaEsquema()
        Dim texto As String = File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "schema.sql"))
        cnn.Open()
        Try
            For Each sentencia As String In texto.Split(New String() {";" & vbLf, ";" & vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                If sentencia.Trim() <> "" Then
                    Dim cmd As New SqlCeCommand(sentencia, cnn)
                    cmd.ExecuteNonQuery()
                End If
            Next
        Finally
            cnn.Close()
        End Try
    End Sub
End Class
