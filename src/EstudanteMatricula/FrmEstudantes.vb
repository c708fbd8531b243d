' Shows a read-only grid of students loaded through BLLEstudantes, and doubles as a picker for the
' main form's search box. ShowDialog records whether that box was enabled before the dialog opens.
' A double-click on a row then writes the row's ID into the box and closes the form, but only if
' the box was enabled. Load builds three fixed columns through FormataGrid before binding, and a
' cell click appends the clicked row's name to the counter label.
Imports System.Windows.Forms.DataGridView
Imports System.ComponentModel
Imports BusinessLogicLayer.BLL.Estudantes

Public Class FrmEstudantes

    ''' <summary>
    ''' Lives only during Load: Finally sets it back to Nothing whether loading worked or failed.
    ''' The grid keeps the list through its DataSource.
    ''' </summary>
    Private _objs As BLLEstudantes = Nothing
    ''' <summary>
    ''' Set only by the shadowing ShowDialog. Opening the form with Show, or calling ShowDialog
    ''' through a Form reference, leaves it False, so double-click does nothing.
    ''' </summary>
    Private _procurarHabilitado As Boolean = False

    ' FrmMain's Procurar box, reached at run time: FrmMain's part references this one.
    Private ReadOnly Property txtProcurar() As Control
        Get
            Return Application.OpenForms("FrmMain").Controls("TxtSearch")
        End Get
    End Property

    ' Mono disables the other open forms before the dialog loads, so the box's state is taken first.
    Public Shadows Function ShowDialog() As DialogResult
        _procurarHabilitado = txtProcurar.Enabled
        Return MyBase.ShowDialog()
    End Function

    Private Sub FrmEstudantes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try

            _objs = New BLLEstudantes
            ' Must run before DataSource is set. It turns off AutoGenerateColumns, so binding
            ' fills only the three declared columns, matched by DataPropertyName.
            FormataGrid()
            'Carrega os dados para GRID 
            _objs.TodosEstudantes()
            GridViewEstudantes.DataSource = _objs.ListaEstudantes
            ' The "00" format pads to two digits: 7 rows gives "07", and 120 stays "120".
            LblContador.Text = "Registro(s) Encontrado(s). " & GridViewEstudantes.Rows.Count.ToString("00")

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Finally
            _objs = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GridViewEstudantes_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridViewEstudantes.CellClick
        ' An index of -1 marks a header cell, which holds no student.
        If Not e.ColumnIndex = -1 And Not e.RowIndex = -1 Then
            LblContador.Text = "Registro(s) encontrado(s). " & GridViewEstudantes.Rows.Count.ToString("00")
            'Procura pela linha do DataGridView que está na linha selecionada
            'e no final do label, coloca o nome do estudante
            LblContador.Text &= " [ " & GridViewEstudantes.Rows(e.RowIndex).Cells(1).Value.ToString & " ]"
        End If
    End Sub

    Private Sub GridViewEstudantes_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridViewEstudantes.CellMouseDoubleClick
        If _procurarHabilitado Then            '   Se habilitado então o campo está esperando receber informação
            ' Cells(0) is the hidden EstudanteID column; hidden columns still carry their bound
            ' value.
            txtProcurar.Text = GridViewEstudantes.Rows(e.RowIndex).Cells(0).Value.ToString
            txtProcurar.Refresh()
            Me.Close()
        End If
    End Sub

    Private Sub FormataGrid()
        ' Limpa GridView
        With GridViewEstudantes
            .AutoGenerateColumns = False
            .Columns.Clear()
            '   Formata Grid
            Dim colEstudanteID As New DataGridViewTextBoxColumn
            With colEstudanteID
                .DataPropertyName = "EstudanteID"
                .HeaderText = "EstudanteID"
                .Width = 5
                .Frozen = False
                .ReadOnly = True
                .FillWeight = 100
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .MaxInputLength = 5
                .Visible = False
            End With
            Dim colEstudanteNome As New DataGridViewTextBoxColumn
            With colEstudanteNome
                .DataPropertyName = "EstudanteNome"
                .HeaderText = "Nome"
                .Width = 306
                .Frozen = False
                .ReadOnly = True
                .FillWeight = 100
                ' Fill makes this column take the width the others leave, so the Width set above
                ' is only a starting value.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .MaxInputLength = 100
                .Visible = True
            End With
            Dim colTelefone As New DataGridViewTextBoxColumn
            With colTelefone
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DataPropertyName = "Telefone"
                .HeaderText = "Telefone #"
                .Width = 90
                .Frozen = False
                .ReadOnly = True
                .FillWeight = 100
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .MaxInputLength = 10
                .Visible = True
            End With
            .Columns.Add(colEstudanteID)
            .Columns.Add(colEstudanteNome)
            .Columns.Add(colTelefone)
            ' Leaves the grid unbound with empty columns; Load binds the list right after.
            .DataSource = Nothing
            .Refresh()
        End With
    End Sub

End Class
