' Reads the course table over OLE DB using the connection string held in application settings.
' Each public method opens its own connection, builds its command in shared instance fields and
' runs it. It then hands those fields to liberaTodosObjetos in its Finally block, so nothing stays
' open between calls. Because the connection, command and adapter are fields rather than locals,
' one call on an instance must finish before another begins. Errors are rethrown to the caller
' after cleanup.
Imports System.Data.OleDb

Namespace DataAccessLayer.DAL.Curso

    Public Class DALCurso

        Private _conStr As String = My.Settings.DataConnection.ToString()
        Private _olecon As OleDbConnection = Nothing
        Private _olecom As OleDbCommand = Nothing
        Private _oledap As OleDbDataAdapter = Nothing
        Private _dset As DataSet = Nothing
        Private _preco As Double = Nothing

        ''' <summary>
        ''' Returns every course's ID and name in one table ordered by ID. The adapter fills from
        ''' the connection already opened here, and liberaTodosObjetos closes that connection
        ''' afterwards.
        ''' </summary>
        Public Function TodosCursos() As DataSet
            Me._dset = Nothing
            Try
                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()

                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    .CommandText = "SELECT cursoID,cursoNome FROM Cursos ORDER BY cursoID"
                End With

                Me._oledap = New OleDbDataAdapter(Me._olecom)
                Me._dset = New DataSet()

                Me._oledap.Fill(Me._dset)

            Catch ex As Exception
                Me._dset = Nothing
                Throw ex
            Finally
                Me.liberaTodosObjetos()
            End Try

            Return Me._dset
        End Function

        ''' <summary>
        ''' Looks up one course's price by its ID. When no row matches, ExecuteScalar returns
        ''' Nothing, which becomes 0 when assigned to the Double, so an unknown course reads as
        ''' price 0.
        ''' </summary>
        Public Function getCursoPreco(ByVal CursoID As Integer) As Double
            Me._preco = Nothing

            Try

                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()

                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    .CommandText = "SELECT cursoPreco FROM Cursos WHERE cursoID =@CursoID"
                    .Parameters.Add("@CursoID", OleDbType.Integer).Value = CursoID
                    Me._preco = .ExecuteScalar
                End With

                Me._olecom.Parameters.Clear()

            Catch ex As Exception
                Me._preco = Nothing
                Throw ex
            Finally
                Me.liberaTodosObjetos()
            End Try

            Return Me._preco
        End Function

        ''' <summary>
        ''' Disposes the adapter, then the command, then the connection, closing the connection only
        ''' if it is still open. Each field is reset to Nothing so the next call starts clean and a
        ''' repeated release does nothing.
        ''' </summary>
        Private Sub liberaTodosObjetos()
            If Not (Me._oledap Is Nothing) Then
                Me._oledap.Dispose()
                Me._oledap = Nothing
            End If

            If Not (Me._olecom Is Nothing) Then
                Me._olecom.Cancel()
                Me._olecom.Dispose()
                Me._olecom = Nothing
            End If

            If Not (Me._olecon Is Nothing) Then

                If Me._olecon.State = ConnectionState.Open Then
                    Me._olecon.Close()
                End If
                Me._olecon.Dispose()
                Me._olecon = Nothing
            End If
        End Sub
    End Class

End Namespace
