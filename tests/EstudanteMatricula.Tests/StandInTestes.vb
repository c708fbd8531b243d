Imports BusinessLogicLayer.BLL.Cursos

Public Class StandInTestes

    ' Like Jet, the stand-in opens the database that is there and never makes a new one.
    <Fact>
    Public Sub UmBancoQueFaltaNaoECriado()
        Using New BancoDeTeste(criaBanco:=False)
            Assert.ThrowsAny(Of Exception)(Function() New BLLCurso().TodosCursos())
            Assert.False(IO.File.Exists(IO.Path.Combine("Database", "StudentsReg.mdb")))
        End Using
    End Sub
End Class
