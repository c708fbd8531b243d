Imports BusinessLogicLayer.BLL.Cursos
Imports BusinessLogicLayer.BLL.Estudantes

Public Class BLLTestes
    Implements IDisposable

    Private ReadOnly _banco As New BancoDeTeste()

    Public Sub Dispose() Implements IDisposable.Dispose
        _banco.Dispose()
    End Sub

    Private Shared Function NovoEstudante(ByVal id As String, ByVal nome As String) As BLLEstudantes
        Dim estudante As New BLLEstudantes()
        estudante.EstudanteID = id
        estudante.CursoID = 3
        estudante.EstudanteNome = nome
        estudante.EstudanteEndereco = "Rua A 10"
        estudante.Telefone = "0123456789"
        estudante.Idade = 21
        estudante.EstaPago = True
        ' A False result fails the test here, at the insert, rather than later at a read that
        ' finds nothing.
        Assert.True(estudante.CriaNovoEstudante())
        Return estudante
    End Function

    <Fact>
    Public Sub CursosVemPorCursoIDComSeusPrecos()
        Dim cursos As DataTable = New BLLCurso().TodosCursos().Tables(0)
        Assert.Equal(New Object() {1, 2, 3, 4}, cursos.Rows.Cast(Of DataRow)().Select(Function(linha) linha("cursoID")).ToArray())
        Assert.Equal("Contabilidade", cursos.Rows(2)("cursoNome"))
        Assert.Equal(850.5, BLLCurso.GetPrecoCurso(3))
        ' An unknown course ID gives 0.0, not an error.
        Assert.Equal(0.0, BLLCurso.GetPrecoCurso(99))
    End Sub

    <Fact>
    Public Sub ProximoEstudanteIDComecaEmS0001ESobeComOsDigitos()
        Assert.Equal("S0001", New BLLEstudantes().ProximoEstudanteID())
        ' MAX now returns "S0009", and 9 + 1 = 10 falls in the two-digit branch, giving "S00" +
        ' "10" = "S0010".
        NovoEstudante("S0009", "Ana")
        Assert.Equal("S0010", New BLLEstudantes().ProximoEstudanteID())
    End Sub

    <Fact>
    Public Sub CriaNovoEstudanteGuardaTodosOsCampos()
        NovoEstudante("S0001", "Maria Silva")
        Dim linha As DataRow = New BLLEstudantes().GetEstudante("S0001")
        Assert.Equal("S0001", linha("EstudanteID"))
        Assert.Equal("Maria Silva", linha("estudanteNome"))
        Assert.Equal("Rua A 10", linha("estudanteEndereco"))
        Assert.Equal("0123456789", linha("estudanteTelefone"))
        Assert.Equal(21, linha("estudanteIdade"))
        Assert.Equal(3, linha("cursoID"))
        Assert.Equal(850.5, CDbl(linha("cursoPreco")))
        Assert.True(CBool(linha("estudantePago")))
    End Sub

    <Fact>
    Public Sub GetEstudanteDeUmIDDesconhecidoDevolveNothing()
        Assert.Null(New BLLEstudantes().GetEstudante("S0042"))
    End Sub

    <Fact>
    Public Sub AtualizaEstudanteMudaALinhaGuardada()
        Dim estudante As BLLEstudantes = NovoEstudante("S0001", "Maria Silva")
        estudante.EstudanteEndereco = "Av Central 99"
        estudante.CursoID = 2
        estudante.EstaPago = False
        ' True only means the statement committed, so the read-back below is what proves the row
        ' changed.
        Assert.True(estudante.AtualizaEstudante())
        Dim linha As DataRow = New BLLEstudantes().GetEstudante("S0001")
        Assert.Equal("Av Central 99", linha("estudanteEndereco"))
        Assert.Equal(2, linha("cursoID"))
        Assert.False(CBool(linha("estudantePago")))
    End Sub

    <Fact>
    Public Sub ExcluiEstudanteRemoveALinha()
        NovoEstudante("S0001", "Maria Silva")
        Assert.True(New BLLEstudantes().ExcluiEstudante("S0001"))
        ' Nothing means the row is gone, because GetEstudante returns Nothing when no row matches.
        Assert.Null(New BLLEstudantes().GetEstudante("S0001"))
    End Sub

    <Fact>
    Public Sub TodosEstudantesVemPorNome()
        NovoEstudante("S0001", "Paulo")
        NovoEstudante("S0002", "Ana")
        Dim lista As New BLLEstudantes()
        lista.TodosEstudantes()
        ' ORDER BY estudanteNome puts Ana first even though she was inserted second.
        Assert.Equal(New String() {"Ana", "Paulo"}, lista.ListaEstudantes.Select(Function(e) e.EstudanteNome).ToArray())
        Assert.Equal("S0002", lista.ListaEstudantes(0).EstudanteID)
    End Sub

    <Fact>
    Public Sub FrmEstudantesMostraTodosOsEstudantes()
        NovoEstudante("S0001", "Paulo")
        NovoEstudante("S0002", "Ana")
        Using lista As New FrmEstudantes()
            lista.Show()
            ' Show raises Load, which fills the grid. There is no blank new row, so the count
            ' equals the two inserted students.
            Assert.Equal(2, CType(lista.Controls.Find("GridViewEstudantes", True)(0), DataGridView).Rows.Count)
            Assert.Equal("Registro(s) Encontrado(s). 02", lista.Controls.Find("LblContador", True)(0).Text)
        End Using
    End Sub
End Class
