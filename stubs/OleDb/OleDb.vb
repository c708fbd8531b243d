' Stand-in for the Jet OLE DB provider (Provider=Microsoft.Jet.OLEDB.4.0), which Mono does not have:
' its System.Data.OleDb throws "OleDb is not implemented". App.vbproj compiles this file where the
' build is not on Windows, and these types then take the place of System.Data's. They hold only the
' members that the data layer calls, and hand the work on to SQLite (Microsoft.Data.Sqlite).
Imports System.Data.Common
Imports Microsoft.Data.Sqlite

Namespace System.Data.OleDb

    ' Each type is the SQLite type its values are bound as; Parameters.Add takes it as a SqliteType.
    Friend Enum OleDbType
        [Boolean] = SqliteType.Integer
        [Date] = SqliteType.Text
        [Integer] = SqliteType.Integer
        VarChar = SqliteType.Text
    End Enum

    Friend Class OleDbConnection
        Inherits SqliteConnection

        Public Sub New(ByVal connectionString As String)
            MyBase.New(ConexaoSqlite(connectionString))
        End Sub

        ' The file that Data Source names, with backslashes read as folder separators. Like Jet, a
        ' missing database is not created.
        Private Shared Function ConexaoSqlite(ByVal connectionString As String) As String
            Dim jet As New DbConnectionStringBuilder()
            jet.ConnectionString = connectionString
            Dim sqlite As New SqliteConnectionStringBuilder()
            sqlite.DataSource = jet("Data Source").ToString().Replace("\"c, IO.Path.DirectorySeparatorChar)
            sqlite.Mode = SqliteOpenMode.ReadWrite
            Return sqlite.ToString()
        End Function

        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return New OleDbTransaction(MyBase.BeginTransaction(isolationLevel))
        End Function
    End Class

    Friend Class OleDbTransaction
        Implements IDisposable

        Friend ReadOnly Transacao As SqliteTransaction

        Friend Sub New(ByVal transacao As SqliteTransaction)
            Me.Transacao = transacao
        End Sub

        Public Sub Commit()
            Transacao.Commit()
        End Sub

        Public Sub Rollback()
            Transacao.Rollback()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Transacao.Dispose()
        End Sub
    End Class

    Friend Class OleDbCommand
        Inherits SqliteCommand

        Private _transacao As OleDbTransaction = Nothing

        Public Shadows Property Transaction() As OleDbTransaction
            Get
                Return _transacao
            End Get
            Set(ByVal value As OleDbTransaction)
                _transacao = value
                MyBase.Transaction = value.Transacao
            End Set
        End Property
    End Class

    Friend Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        ' SQLite reads INTEGER columns as Int64, where Jet gives a Long Integer column as Int32: the
        ' table is laid out from the declared column types before the rows are filled in.
        Protected Overrides Function Fill(ByVal dataSet As DataSet, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal srcTable As String, ByVal command As IDbCommand, ByVal behavior As CommandBehavior) As Integer
            Dim tabela As DataTable = dataSet.Tables.Add(srcTable)
            Using leitor As IDataReader = command.ExecuteReader(CommandBehavior.SchemaOnly)
                For i As Integer = 0 To leitor.FieldCount - 1
                    tabela.Columns.Add(leitor.GetName(i), If(leitor.GetDataTypeName(i) = "INTEGER", GetType(Integer), leitor.GetFieldType(i)))
                Next
            End Using
            Return MyBase.Fill(dataSet, startRecord, maxRecords, srcTable, command, behavior)
        End Function
    End Class
End Namespace
