Imports System
Imports DataAccessLayer
Namespace Cursos
Public Class BLLCurso
#Region "Inicio/Finaliza instâncias"
	Private _obj As DataAccessLayer.DAL.Curso.DALCurso = Nothing
    Private _dset As DataSet = Nothing
#End Region

    Public Function TodosCursos() As DataSet
        Me._dset = Nothing
        Try
            Me._obj = New DataAccessLayer.DAL.Curso.DALCurso()
            Me._dset = Me._obj.TodosCursos()
        Catch ex As System.Exception
            ' Re-throw para o nivel mais acima
            Throw ex
        Finally
            Me._obj = Nothing
        End Try
        Return Me._dset
    End Function

    ''' <summary>
    ''' Shared, so it uses a local DAL variable instead of the instance fields. The 0.0 start value
    ''' is never returned on failure, because a failure throws instead.
    ''' </summary>
    Public Shared Function GetPrecoCurso(ByVal CursoID As Integer) As Double
        Dim Preco As Double = 0.0
        Dim dalObj As DataAccessLayer.DAL.Curso.DALCurso = Nothing
        Try
            dalObj = New DataAccessLayer.DAL.Curso.DALCurso()
            Preco = dalObj.getCursoPreco(CursoID)
        Catch ex As Exception
            Throw ex
        Finally
            dalObj = Nothing
        End Try
        Return Preco
    End Function
End Class
End Namespace
