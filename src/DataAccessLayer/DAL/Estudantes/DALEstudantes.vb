' Manages student records over OLE DB: it generates the next student code, inserts, updates and
' deletes students, fetches one student with its course price, and lists all students. Each public
' method opens a fresh connection from the settings string and keeps the connection, command,
' adapter and, for writes, a transaction in shared instance fields. Every method ends in
' liberaTodosObjetos, which disposes them, so calls on one instance must not overlap. The three
' writes run inside a ReadCommitted transaction that commits on success and rolls back before
' rethrowing on failure. ProximoEstudanteID yields codes in the letter-plus-four-digits form that
' the insert's five-character ID parameter holds.
Imports System.Data.OleDb

Namespace DataAccessLayer.DAL.Estudantes

    Public Class DALEstudantes

        Private _conStr As String = My.Settings.DataConnection.ToString()
        Private _olecon As OleDbConnection = Nothing
        Private _olecom As OleDbCommand = Nothing
        Private _oledap As OleDbDataAdapter = Nothing
        Private _dset As DataSet = Nothing
        Private _dlinha As DataRow = Nothing
        Private _transacao As OleDbTransaction = Nothing
        ''' <summary>
        ''' Holds the raw scalar from the MAX query, then the formatted code that ProximoEstudanteID
        ''' returns.
        ''' </summary>
        Private _idvalor As Object = Nothing
        ''' <summary>
        ''' Outcome of the last write; it stays False unless the commit was reached.
        ''' </summary>
        Private _retvalor As Boolean = Nothing

        ''' <summary>
        ''' Derives the next code from the highest existing one. MAX compares the codes as text,
        ''' which orders them numerically only because codes from this generator are zero-padded to
        ''' the same width.
        ''' </summary>
        Public Function ProximoEstudanteID() As String
            Me._idvalor = Nothing

            Try

                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()

                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    .CommandText = "SELECT MAX(EstudanteID) AS EstudanteID FROM Estudantes"
                    Me._idvalor = .ExecuteScalar()

                End With

                ' An empty table makes MAX return DBNull, so the first code handed out is S0001.
                If Me._idvalor Is Nothing Or Me._idvalor.Equals(DBNull.Value) Then
                    Me._idvalor = "S0001"
                Else
                    Dim ID As Integer = 0
                    ' Drops the leading letter and adds one. For a maximum of S0042, the digits
                    ' 0042 parse to 42, giving 43, which the branches below pad back to S0043.
                    ID = CDbl(Me._idvalor.ToString().Substring(1, Me._idvalor.ToString().Length - 1)) + 1
                    ' Each range pads the number with enough zeros to make one letter plus four
                    ' digits; the ranges do not overlap, so at most one branch applies.
                    If ID >= 0 And ID <= 9 Then
                        Me._idvalor = "S000" + ID.ToString
                    End If
                    If ID >= 10 And ID <= 99 Then
                        Me._idvalor = "S00" + ID.ToString
                    End If
                    If ID >= 100 And ID <= 999 Then
                        Me._idvalor = "S0" + ID.ToString
                    End If
                    If ID >= 1000 And ID <= 9999 Then
                        Me._idvalor = "S" + ID.ToString
                    End If
                    ' Past S9999 the five-character code has no room left: fail rather than hand back the
                    ' highest code, which is already taken.
                    If ID > 9999 Then
                        Throw New OverflowException("No student ID left after S9999.")
                    End If
                End If


            Catch ex As Exception
                Me._idvalor = Nothing
                Throw ex
            Finally
                Me.liberaTodosObjetos()
            End Try

            Return Me._idvalor.ToString

        End Function

        ''' <summary>
        ''' Inserts one student inside a transaction and returns True only after the commit;
        ''' failures surface as exceptions, not as False. Text values are trimmed, and the
        ''' registration date is taken from the current date.
        ''' </summary>
        Public Function CriaNovoEstudante(ByVal EstudanteID As String, ByVal CursoID As Integer, ByVal EstudanteNome As String, ByVal EstudanteEndereco As String, ByVal Telefone As String, ByVal Idade As Integer, ByVal EstaPago As Boolean) As Boolean
            Me._retvalor = False
            Try

                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()
                Me._transacao = Me._olecon.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    ' OLE DB binds these placeholders by position, not by name, so the
                    ' Parameters.Add calls below must stay in the same order as the VALUES list.
                    .CommandText = "INSERT INTO Estudantes (EstudanteID,cursoID,estudanteNome,estudanteEndereco,estudanteTelefone,estudanteIdade,estudantePago,estudanteDataRegistro) VALUES (@EstudanteID,@cursoID,@estudanteNome,@estudanteEndereco,@estudanteTelefone,@estudanteIdade,@estudantePago,@estudanteDataRegistro)"
                    .Parameters.Add("@EstudanteID", OleDbType.VarChar, 5).Value = EstudanteID.Trim
                    .Parameters.Add("@cursoID", OleDbType.Integer).Value = CursoID
                    .Parameters.Add("@estudanteNome", OleDbType.VarChar, 100).Value = EstudanteNome.Trim
                    .Parameters.Add("@estudanteEndereco", OleDbType.VarChar, 100).Value = EstudanteEndereco.Trim
                    .Parameters.Add("@estudanteTelefone", OleDbType.VarChar, 10).Value = Telefone.Trim
                    .Parameters.Add("@estudanteIdade", OleDbType.Integer).Value = Idade
                    .Parameters.Add("@estudantePago", OleDbType.Boolean).Value = EstaPago
                    .Parameters.Add("@estudanteDataRegistro", OleDbType.Date).Value = Now.ToString("dd/MMM/yyyy")
                    ' The command must be enlisted in the transaction begun on its connection, or
                    ' execution fails while that transaction is pending.
                    .Transaction = Me._transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

                Me._transacao.Commit()
                Me._retvalor = True

            Catch ex As Exception
                ' If Open or BeginTransaction failed, no transaction exists yet, so only one that
                ' was started is rolled back.
                If Not (Me._transacao Is Nothing) Then
                    Me._transacao.Rollback()
                End If
                Throw ex
            Finally
                Me.liberaTodosObjetos()
            End Try

            Return Me._retvalor
        End Function

        ''' <summary>
        ''' Overwrites every editable column of the student whose code matches, leaving the code and
        ''' registration date unchanged. A code that matches no row updates nothing and still
        ''' commits and returns True.
        ''' </summary>
        Public Function AtualizaEstudante(ByVal EstudanteID As String, ByVal CursoID As Integer, ByVal EstudanteNome As String, ByVal EstudanteEndereco As String, ByVal Telefone As String, ByVal Idade As Integer, ByVal EstaPago As Boolean) As Boolean
            Me._retvalor = False
            Try

                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()

                Me._transacao = Me._olecon.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    .CommandText = "UPDATE Estudantes SET cursoID =@cursoID,estudanteNome =@estudanteNome,estudanteEndereco =@estudanteEndereco,estudanteTelefone =@estudanteTelefone,estudanteIdade = @estudanteIdade,estudantePago = @estudantePago WHERE EstudanteID=@EstudanteID"
                    .Parameters.Add("@cursoID", OleDbType.Integer).Value = CursoID
                    .Parameters.Add("@estudanteNome", OleDbType.VarChar, 100).Value = EstudanteNome.Trim
                    .Parameters.Add("@estudanteEndereco", OleDbType.VarChar, 100).Value = EstudanteEndereco.Trim
                    .Parameters.Add("@estudanteTelefone", OleDbType.VarChar, 10).Value = Telefone.Trim
                    .Parameters.Add("@estudanteIdade", OleDbType.Integer).Value = Idade
                    .Parameters.Add("@estudantePago", OleDbType.Boolean).Value = EstaPago
                    ' The code is added last because positional binding must follow the statement,
                    ' where the WHERE placeholder comes after the whole SET list.
                    .Parameters.Add("@EstudanteID", OleDbType.VarChar, 5).Value = EstudanteID.Trim
                    .Transaction = Me._transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()

                End With

                Me._transacao.Commit()
                Me._retvalor = True

            Catch ex As Exception
                If Not (Me._transacao Is Nothing) Then
                    Me._transacao.Rollback()
                End If
                Throw ex
            Finally
                Me.liberaTodosObjetos()
            End Try

            Return Me._retvalor

        End Function

        ''' <summary>
        ''' Deletes the student with the given code in its own transaction. As with the update, a
        ''' code that matches no row still commits and returns True.
        ''' </summary>
        Public Function ExcluiEstudante(ByVal EstudanteID As String) As Boolean
            Me._retvalor = False

            Try

                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()

                Me._transacao = Me._olecon.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    .CommandText = "DELETE FROM Estudantes WHERE EstudanteID=@EstudanteID"
                    .Parameters.Add("@EstudanteID", OleDbType.VarChar, 5).Value = EstudanteID.Trim
                    .Transaction = Me._transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()

                End With

                Me._transacao.Commit()
                Me._retvalor = True

            Catch ex As Exception
                If Not (Me._transacao Is Nothing) Then
                    Me._transacao.Rollback()
                End If
                Throw ex
            Finally
                Me.liberaTodosObjetos()
            End Try

            Return Me._retvalor
        End Function

        ''' <summary>
        ''' Fetches one student with the price of the enrolled course. The inner join drops a
        ''' student whose course ID has no row in Cursos, so that student comes back as Nothing, the
        ''' same as an unknown code. The returned row belongs to the filled DataSet and stays
        ''' readable after the connection is released.
        ''' </summary>
        Public Function GetEstudante(ByVal EstudanteID As String) As DataRow
            _dlinha = Nothing

            Try
                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()

                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    .CommandText = "SELECT Estudantes.EstudanteID, Estudantes.estudanteNome, " & _
                    "Estudantes.estudanteEndereco, Estudantes.estudanteTelefone, " & _
                    "Estudantes.estudanteIdade, Estudantes.cursoID, Cursos.cursoPreco, " & _
                    "Estudantes.estudantePago FROM Cursos INNER JOIN Estudantes ON " & _
                    "Cursos.cursoID = Estudantes.cursoID WHERE Estudantes.EstudanteID =@EstudanteID"
                    .Parameters.Add("@EstudanteID", OleDbType.VarChar, 5).Value = EstudanteID.Trim
                End With

                Me._oledap = New OleDbDataAdapter(Me._olecom)
                Me._dset = New DataSet()

                Me._oledap.Fill(Me._dset)

                If Me._dset.Tables(0).Rows.Count > 0 Then
                    Me._dlinha = Me._dset.Tables(0).Rows(0)
                Else
                    Me._dlinha = Nothing
                End If

                Me._olecom.Parameters.Clear()

            Catch ex As Exception
                Me._dlinha = Nothing
                Throw ex
            Finally
                Me.liberaTodosObjetos()
            End Try

            Return Me._dlinha
        End Function

        ''' <summary>
        ''' Lists the code, name and phone of every student, sorted by name, in one table.
        ''' </summary>
        Public Function TodosEstudantes() As DataSet
            Me._dset = Nothing

            Try
                Me._olecon = New OleDbConnection(Me._conStr)
                Me._olecon.Open()

                Me._olecom = New OleDbCommand()

                With Me._olecom
                    .Connection = Me._olecon
                    .CommandType = CommandType.Text
                    .CommandText = "SELECT EstudanteID,estudanteNome,estudanteTelefone FROM Estudantes ORDER BY estudanteNome"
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
        ''' Releases the transaction, adapter and command first, then the connection, which is
        ''' closed only if it is open. Each field is reset to Nothing so that the next call's catch
        ''' block sees no transaction left over from an earlier call and rolls back only one it
        ''' began itself.
        ''' </summary>
        Private Sub liberaTodosObjetos()

            If Not (Me._transacao Is Nothing) Then
                Me._transacao.Dispose()
                Me._transacao = Nothing
            End If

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
