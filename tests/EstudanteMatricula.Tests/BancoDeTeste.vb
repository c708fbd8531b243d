Imports System.IO
Imports Microsoft.Data.Sqlite

' The tests change the working folder, so they do not run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A database of its own for each test, made from the shipped script in a new folder that becomes
''' the working folder, where the data layer looks for Database\StudentsReg.mdb.
''' </summary>
Public Class BancoDeTeste
    Implements IDisposable

    Private ReadOnly _pastaAnterior As String = Environment.CurrentDirectory
    Private ReadOnly _pasta As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New(Optional ByVal criaBanco As Boolean = True)
        Directory.CreateDirectory(Path.Combine(_pasta, "Database"))
        If criaBanco Then
            Using con As New SqliteConnection("Data Source=" & Path.Combine(_pasta, "Database", "StudentsReg.mdb"))
                con.Open()
                Using cmd As SqliteCommand = con.CreateCommand()
                    cmd.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", "StudentsReg.sql"))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
        Environment.CurrentDirectory = _pasta
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = _pastaAnterior
        SqliteConnection.ClearAllPools()
        Directory.Delete(_pasta, True)
    End Sub
End Class
