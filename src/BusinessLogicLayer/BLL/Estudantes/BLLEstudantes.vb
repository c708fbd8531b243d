Imports System
Imports System.Collections
Imports DataAccessLayer
Namespace Estudantes
Public Class BLLEstudantes
#Region "Inicio/Finaliza instâncias"
    ''' <summary>
    ''' Each method assigns a new DALEstudantes here and sets it back to Nothing in Finally, so it
    ''' holds nothing between calls.
    ''' </summary>
    Private _obj As DataAccessLayer.DAL.Estudantes.DALEstudantes = Nothing
    Private _retvalor As Boolean = False
    Private _dset As DataSet = Nothing
    Private _dlinha As DataRow = Nothing
#End Region
#Region "Declaração de variáveis"
  ''' <summary>
  ''' Holds the raw value from the data layer in ProximoEstudanteID before it is turned into a
  ''' string.
  ''' </summary>
  Private _idvalor As Object = Nothing
  Private _estudanteid As String
  Private _cursoid As Int32
  Private _estudantenome As String
  Private _estudanteendereco As String
  Private _telefone As String
  Private _idade As Int32
  Private _estapago As Boolean
  Private _listaestudantes As System.Collections.Generic.List(Of BLLEstudantes)

  Public Property EstudanteID() As String
    ' Get property
    Get
      Return Me._estudanteid
    End Get
    ' Set property
    Set(ByVal value As String)
      Me._estudanteid = value
    End Set
  End Property

  Public Property CursoID() As Int32
    ' Get property
    Get
      Return Me._cursoid
    End Get
    ' Set property
    Set(ByVal value As Int32)
      Me._cursoid = value
    End Set
  End Property

  Public Property EstudanteNome() As String
    ' Get property
    Get
      Return Me._estudantenome
    End Get
    ' Set property
    Set(ByVal value As String)
      Me._estudantenome = value
    End Set
  End Property

  Public Property EstudanteEndereco() As String
    ' Get property
    Get
      Return Me._estudanteendereco
    End Get
    ' Set property
    Set(ByVal value As String)
      Me._estudanteendereco = value
    End Set
  End Property

  Public Property Telefone() As String
    ' Get property
    Get
      Return Me._telefone
    End Get
    ' Set property
    Set(ByVal value As String)
      Me._telefone = value
    End Set
  End Property

  Public Property Idade() As Int32
    ' Get property
    Get
      Return Me._idade
    End Get
    ' Set property
    Set(ByVal value As Int32)
      Me._idade = value
    End Set
  End Property

  Public Property EstaPago() As Boolean
    ' Get property
    Get
      Return Me._estapago
    End Get
    ' Set property
    Set(ByVal value As Boolean)
      Me._estapago = value
    End Set
  End Property

  Public ReadOnly Property ListaEstudantes() As System.Collections.Generic.List(Of BLLEstudantes)
    Get
      Return Me._listaestudantes
    End Get
  End Property
#End Region
  ''' <summary>
  ''' Uses a local DAL variable instead of _obj; the returned ID is the data layer's value converted
  ''' with ToString.
  ''' </summary>
  Public Function ProximoEstudanteID() As String
    Me._idvalor = Nothing
    Dim dalObj As DataAccessLayer.DAL.Estudantes.DALEstudantes = Nothing
    Try
      dalObj = New DataAccessLayer.DAL.Estudantes.DALEstudantes()
      Me._idvalor = dalObj.ProximoEstudanteID()
    Catch ex As Exception
      Throw ex
    Finally
      dalObj = Nothing
    End Try
    Return Me._idvalor.ToString()
  End Function

  ''' <summary>
  ''' Sends the current values of all seven properties, so a caller sets them first, for example
  ''' EstudanteID from ProximoEstudanteID; the result is the data layer's Boolean.
  ''' </summary>
  Public Function CriaNovoEstudante() As Boolean
    Me._retvalor = False
    Try
      Me._obj = New DataAccessLayer.DAL.Estudantes.DALEstudantes()
      Me._retvalor = Me._obj.CriaNovoEstudante(Me.EstudanteID, Me.CursoID, Me.EstudanteNome, Me.EstudanteEndereco, Me.Telefone, Me.Idade, Me.EstaPago)
    Catch ex As Exception
      ' Re-throw para o nivel mais acima
      Throw ex
    Finally
      Me._obj = Nothing
    End Try
    Return Me._retvalor
  End Function

  ''' <summary>
  ''' Passes the same seven values in the same order as CriaNovoEstudante, but to the data layer's
  ''' update call.
  ''' </summary>
  Public Function AtualizaEstudante() As Boolean
    Me._retvalor = False
    Try
      Me._obj = New DataAccessLayer.DAL.Estudantes.DALEstudantes()
      Me._retvalor = Me._obj.AtualizaEstudante(Me.EstudanteID, Me.CursoID, Me.EstudanteNome, Me.EstudanteEndereco, Me.Telefone, Me.Idade, Me.EstaPago)
    Catch ex As Exception
      ' Re-throw para o nivel mais acima
      Throw ex
    Finally
      Me._obj = Nothing
    End Try
    Return Me._retvalor
  End Function

  ''' <summary>
  ''' Acts on the ID argument, not on the EstudanteID property, so this object's own fields are not
  ''' read.
  ''' </summary>
  Public Function ExcluiEstudante(ByVal EstudanteID As String) As Boolean
    Me._retvalor = False
    Try
      Me._obj = New DataAccessLayer.DAL.Estudantes.DALEstudantes()
      Me._retvalor = Me._obj.ExcluiEstudante(EstudanteID)
    Catch ex As Exception
      ' Re-throw para o nivel mais acima
      Throw ex
    Finally
      Me._obj = Nothing
    End Try
    Return Me._retvalor
  End Function

  ''' <summary>
  ''' Returns the row as the data layer gives it, without copying its values into this object's
  ''' properties.
  ''' </summary>
  Public Function GetEstudante(ByVal EstudanteID As String) As DataRow
    Me._dlinha = Nothing
    Try
      Me._obj = New DataAccessLayer.DAL.Estudantes.DALEstudantes()
      Me._dlinha = Me._obj.GetEstudante(EstudanteID)
    Catch ex As Exception
      ' Re-throw para o nivel mais acima
      Throw ex
    Finally
      Me._obj = Nothing
    End Try
    Return Me._dlinha
  End Function
  ''' <summary>
  ''' Returns nothing; the results are read afterward through ListaEstudantes.
  ''' </summary>
  Public Sub TodosEstudantes()
    Me._dset = Nothing
    Try
      Me._obj = New DataAccessLayer.DAL.Estudantes.DALEstudantes()
      Me._dset = Me._obj.TodosEstudantes()

            Dim EstudanteObj As BLLEstudantes = Nothing
      Dim nLinha As Integer
      Me._listaestudantes = New System.Collections.Generic.List(Of BLLEstudantes)()
      ' Reads only the first table; with zero rows the loop body never runs, and the list stays
      ' empty but not Nothing.
      For nLinha = 0 To Me._dset.Tables(0).Rows.Count - 1
        EstudanteObj = New BLLEstudantes()
        ' Columns are read by position: 0 to EstudanteID, 1 to EstudanteNome and 2 to Telefone.
        ' The other properties keep their defaults, for example CursoID 0 and EstaPago False.
        EstudanteObj.EstudanteID = Me._dset.Tables(0).Rows(nLinha).Item(0).ToString()
        EstudanteObj.EstudanteNome = Me._dset.Tables(0).Rows(nLinha).Item(1).ToString()
        EstudanteObj.Telefone = Me._dset.Tables(0).Rows(nLinha).Item(2).ToString()
        Me._listaestudantes.Add(EstudanteObj)
        EstudanteObj = Nothing
      Next
    Catch ex As System.Exception
      ' Re-throw para o nivel mais acima
      Throw ex
    Finally
      Me._obj = Nothing
    End Try
  End Sub
End Class
End Namespace
