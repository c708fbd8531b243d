/*
 * Runs the student register screen. On load it binds the course list to CboCourse, and three flags
 * (_create, _edit, _load) hold the current mode while each button handler sets which buttons are
 * enabled for that mode. Create fetches the next student ID from BLLEstudantes, and Search loads
 * one student's DataRow into the fields. Save checks the fields and then creates or updates
 * through a new BLLEstudantes filled from them, while Delete removes the student whose ID is in
 * TxtStudentID. A successful save or delete calls BtnReset_Click to return to the load state, and
 * the business objects stay in fields only while one handler runs, being set to null in finally
 * blocks.
 */
using BusinessLogicLayer.BLL.Cursos;
using BusinessLogicLayer.BLL.Estudantes;
using Microsoft.VisualBasic.CompilerServices;
using StudentRegister.My;
using System;
using System.Data;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace StudentRegister
{
    public partial class FrmMain
    {
        #region Events

        // ''' <summary>
        // ''' Load Event for Student MainForm
        // ''' </summary>
        private void FrmMain_Load(object sender, System.EventArgs e)
        {
            // Starts in browse mode, where only Create, Edit and searching are available; Save and
            // Delete stay off until a mode is chosen.
            _create = false;
            _edit = false;
            _load = true;
            BtnCreate.Enabled = true;
            BtnEdit.Enabled = true;
            BtnSave.Enabled = false;
            BtnDelete.Enabled = false;
            TxtSearch.Enabled = true;
            BtnSearch.Enabled = true;
            Cursor = Cursors.WaitCursor;

            try
            {
                _objc = new BLLCurso();
                // ValueMember and DisplayMember are set before DataSource so that the binding uses
                // the cursoID and cursoNome columns as soon as the table is attached. Attaching
                // the table can raise CboCourse_SelectedIndexChanged, which fills _courseid and
                // TxtFees.
                CboCourse.ValueMember = "cursoID";
                CboCourse.DisplayMember = "cursoNome";
                CboCourse.DataSource = _objc.TodosCursos().Tables[0];
                if (CboCourse.DataSource != null)
                    CboCourse.SelectedIndex = 0;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
                Application.ExitThread();
                Application.Exit();
            }
            finally
            {
                _objc = null;
            }

            Cursor = Cursors.Default;
        }

        // ''' <summary>
        // ''' Create Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnCreate_Click(object sender, System.EventArgs e)
        {
            // Create mode disables searching. Edit stays enabled, and switching to it clears the
            // new entry.
            _create = true;
            _edit = false;
            _load = false;
            clearFormControls();
            BtnCreate.Enabled = false;
            BtnEdit.Enabled = true;
            BtnSave.Enabled = true;
            BtnDelete.Enabled = false;
            TxtSearch.Enabled = false;
            BtnSearch.Enabled = false;
            
            try
            {
                // If this call fails, the message is shown and the form stays in create mode.
                TxtStudentID.Text = NextStudentID();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            TxtName.Focus();
        }

        // ''' <summary>
        // ''' Edit Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnEdit_Click(object sender, System.EventArgs e)
        {
            // Fields are cleared only when leaving create mode, so a student already loaded by
            // Search stays on screen for editing or deleting.
            if (_create)
                clearFormControls();
            _create = false;
            _edit = true;
            _load = false;
            BtnCreate.Enabled = true;
            BtnEdit.Enabled = false;
            BtnSave.Enabled = true;
            BtnDelete.Enabled = true;
            TxtSearch.Enabled = true;
            BtnSearch.Enabled = true;
        }

        // ''' <summary>
        // ''' Save Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnSave_Click(object sender, System.EventArgs e)
        {
            // Required fields are checked only in create or edit mode, and the handlers shown
            // enable Save only in those modes. Mobile and age are optional.
            if (_create || _edit)
            {
                if (TxtStudentID.Text.Trim().Length == 0)
                {
                    MessageBox.Show("Student ID cannot be empty.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    TxtStudentID.Focus();
                    return;
                }

                if (TxtName.Text.Trim().Length == 0)
                {
                    MessageBox.Show("Student Name cannot be empty.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    TxtName.Focus();
                    return;
                }

                if (TxtAddress.Text.Trim().Length == 0)
                {
                    MessageBox.Show("Student Address cannot be empty.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    TxtAddress.Focus();
                    return;
                }
            }

            Cursor = Cursors.WaitCursor;
            try
            {
                _retvalue = false;
                _objs = new BLLEstudantes();
                _objs.EstudanteNome = TxtName.Text.Trim();
                _objs.EstudanteEndereco = TxtAddress.Text.Trim();
                _objs.Telefone = TxtMobile.Text.Trim();
                // An empty age is stored as 0, which Search later shows as an empty box. A
                // non-numeric age such as "abc" makes Convert.ToInt32 throw, and the catch below
                // shows the message without saving.
                if (TxtAge.Text.Trim().Length == 0)
                    _objs.Idade = 0;
                else
                    _objs.Idade = Convert.ToInt32(TxtAge.Text.Trim());
                // _courseid is the value last set by CboCourse_SelectedIndexChanged; the combo is
                // not read here.
                _objs.CursoID = _courseid;
                _objs.EstaPago = ChkPaid.Checked;

                if (_create)
                {
                    // The ID is fetched again at save time, so the text in TxtStudentID only has
                    // to be non-empty. The stored ID is the one current now, even if it differs
                    // from what the box shows.
                    _objs.EstudanteID = NextStudentID();
                    _retvalue = _objs.CriaNovoEstudante();
                }
                else
                {
                    _objs.EstudanteID = TxtStudentID.Text.Trim();
                    _retvalue = _objs.AtualizaEstudante();
                }

                if (_retvalue)
                {
                    if (_create)
                        MessageBox.Show("New student created sucessfully.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    else
                        MessageBox.Show("Student data updated sucessfully.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    // A success resets the form to browse mode. On failure the fields stay as
                    // entered.
                    BtnReset_Click(sender, e);
                }
                else
                {
                    if (_create)
                        MessageBox.Show("Error in student creating process.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    else
                        MessageBox.Show("Error in student updating process.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {
                _objs = null;
            }
            Cursor = Cursors.Default;
        }

        // ''' <summary>
        // ''' Delete Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnDelete_Click(object sender, System.EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            try
            {
                _retvalue = false;
                _objs = new BLLEstudantes();
                // The ID comes from TxtStudentID, which holds the student last loaded or typed,
                // and not from TxtSearch. An ID typed into the search box without running the
                // search does not change what is deleted.
                _retvalue = _objs.ExcluiEstudante(TxtStudentID.Text.Trim());
                if (_retvalue)
                {
                    MessageBox.Show("Student data deleted sucessfully.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    BtnReset_Click(sender, e);
                }
                else
                    MessageBox.Show("Error in student deleting process.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {
                _objs = null;
            }
            Cursor = Cursors.Default;
        }

        // ''' <summary>
        // ''' Reset Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnReset_Click(object sender, System.EventArgs e)
        {
            // Returns to the same browse state as FrmMain_Load without reloading the courses.
            _create = false;
            _edit = false;
            _load = true;
            clearFormControls();
            BtnCreate.Enabled = true;
            BtnEdit.Enabled = true;
            BtnSave.Enabled = false;
            BtnDelete.Enabled = false;
            TxtSearch.Enabled = true;
            BtnSearch.Enabled = true;
            // When the index changes, this raises CboCourse_SelectedIndexChanged, which sets
            // _courseid and TxtFees for the first course. If the index was already 0, the fee kept
            // by clearFormControls stays.
            CboCourse.SelectedIndex = 0;
            ChkPaid.Checked = false;
            _objc = null;
            _objs = null;
            _dset = null;
            _drow = null;
            TxtStudentID.Focus();
        }

        // ''' <summary>
        // ''' View All Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnViewAll_Click(object sender, System.EventArgs e)
        {
            // MyProject.Forms returns the same FrmEstudantes instance until it is disposed and
            // then makes a new one. ShowDialog blocks this form until that one closes.
            MyProject.Forms.FrmEstudantes.ShowDialog();
        }

        // ''' <summary>
        // ''' Search Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnSearch_Click(object sender, System.EventArgs e)
        {
            // An empty search is rejected before any database call.
            if (TxtSearch.Text.Trim().Length == 0)
            {
                MessageBox.Show("Enter Valid Student ID to search.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            Cursor = Cursors.WaitCursor;
            try
            {
                _objs = new BLLEstudantes();
                // GetEstudante gives null when no row matches, and that case is reported as not
                // found rather than as an error.
                _drow = _objs.GetEstudante(TxtSearch.Text.Trim());
                if (_drow is null)
                    MessageBox.Show("Record(s) Not Found.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information);
                else
                {
                    TxtStudentID.Text = _drow["EstudanteID"].ToString();
                    TxtName.Text =  _drow["estudanteNome"].ToString();
                    TxtAddress.Text = _drow["estudanteEndereco"].ToString();
                    TxtMobile.Text = _drow["estudanteTelefone"].ToString();
                    // Age 0 is how Save stores an empty age, so it is shown as an empty box; a
                    // stored 21, for example, is shown as "21".
                    if ((_drow["estudanteIdade"].ToString().Trim()) != "0")
                        TxtAge.Text =  _drow["estudanteIdade"].ToString();
                    else
                        TxtAge.ResetText();
                    // When the index changes, setting SelectedValue raises
                    // CboCourse_SelectedIndexChanged, which sets _courseid and writes the course
                    // price. The next line then overwrites TxtFees with the row's cursoPreco in
                    // the "0.00" format, for example "850.50".
                    CboCourse.SelectedValue = Convert.ToInt32(_drow["cursoID"]);
                    TxtFees.Text = Convert.ToDouble(_drow["cursoPreco"]).ToString("0.00");
                    ChkPaid.Checked = Convert.ToBoolean(_drow["estudantePago"]);
                    TxtName.Focus();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {
                // The row is not kept once the fields are filled, because Save and Delete read the
                // text boxes instead.
                _drow = null;
                _objs = null;
            }
            Cursor = Cursors.Default;
        }

        // ''' <summary>
        // ''' Close Button Click Event for Student MainForm
        // ''' </summary>
        private void BtnClose_Click(object sender, System.EventArgs e)
        {
            Application.Exit();
        }

        // ''' <summary>
        // ''' Mobile TextBox Leave Event for Student MainForm
        // ''' </summary>
        private void TxtMobile_Leave(object sender, System.EventArgs e)
        {
            // An empty mobile number is allowed. A non-empty one must be exactly ten digits, so
            // "0123456789" passes and "012-3456789" fails, and Select then puts focus back in the
            // box.
            if (TxtMobile.Text.Trim().Length > 0)
            {
                if (!checkSpecialValues(TxtMobile.Text, @"^\d{10}$"))
                {
                    MessageBox.Show("Invalid Mobile No.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    TxtMobile.Select();
                }
            }
        }

        // ''' <summary>
        // ''' Student ID TextBox Enter Event for Student MainForm
        // ''' </summary>
        private void TxtStudentID_Enter(object sender, System.EventArgs e)
        {
            // Selecting all the text on entry lets typing replace the value; the other Enter
            // handlers below do the same for their own boxes.
            TxtStudentID.SelectAll();
        }

        // ''' <summary>
        // ''' Student Name TextBox Enter Event for Student MainForm
        // ''' </summary>
        private void TxtName_Enter(object sender, System.EventArgs e)
        {
            TxtName.SelectAll();
        }

        // ''' <summary>
        // ''' Student Address TextBox Enter Event for Student MainForm
        // ''' </summary>
        private void TxtAddress_Enter(object sender, System.EventArgs e)
        {
            TxtAddress.SelectAll();
        }

        // ''' <summary>
        // ''' Mobile TextBox Enter Event for Student MainForm
        // ''' </summary>
        private void TxtMobile_Enter(object sender, System.EventArgs e)
        {
            TxtMobile.SelectAll();
        }

        // ''' <summary>
        // ''' Student Age TextBox Enter Event for Student MainForm
        // ''' </summary>
        private void TxtAge_Enter(object sender, System.EventArgs e)
        {
            TxtAge.SelectAll();
        }

        // ''' <summary>
        // ''' Fees TextBox Enter Event for Student MainForm
        // ''' </summary>
        private void TxtFees_Enter(object sender, System.EventArgs e)
        {
            TxtFees.SelectAll();
        }

        // ''' <summary>
        // ''' Course ComboBox Selected Index Change Event for Student MainForm
        // ''' </summary>
        private void CboCourse_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Keeps _courseid for Save and shows the selected course's price from BLLCurso,
            // formatted with N2, which gives two decimals and the culture's group separator.
            _courseid = Conversions.ToInteger(CboCourse.SelectedValue);
            TxtFees.Text = BLLCurso.GetPrecoCurso(_courseid).ToString("N2");
        }

        #endregion

        #region Methods

        // ''' <summary>
        // ''' Method to clearFormControls All TextBoxes
        // ''' </summary>
        private void clearFormControls()
        {
            double fees = Convert.ToDouble(TxtFees.Text);

            // Only direct children of the form and of the two group boxes are visited, so text
            // boxes nested deeper are not cleared. Other controls such as CboCourse and ChkPaid
            // are left alone.
            foreach (System.Windows.Forms.Control ctrl in this.Controls)
            {
                if (ctrl is System.Windows.Forms.TextBox)
                    ctrl.ResetText();
            }

            foreach (System.Windows.Forms.Control ctrl in this.GroupPersonalInformations.Controls)
            {
                if (ctrl is System.Windows.Forms.TextBox)
                    ctrl.ResetText();
            }

            foreach (System.Windows.Forms.Control ctrl in this.GroupCourseDetails.Controls)
            {
                if (ctrl is System.Windows.Forms.TextBox)
                    ctrl.ResetText();
            }

            TxtFees.Text = fees.ToString("N2");
        }

        // ''' <summary>
        // ''' Method to checkSpecialValues
        // ''' </summary>
        private bool checkSpecialValues(string value, string pattern)
        {
            // Regex.IsMatch finds a match anywhere in the value unless the pattern is anchored,
            // which is why the mobile pattern uses ^ and $.
            return Regex.IsMatch(value, pattern);
        }

        // ''' <summary>
        // ''' Method to generate Student ID NextStudentID
        // ''' </summary>
        private string NextStudentID()
        {
            // The wait cursor covers the database call. With S0009 stored, the next ID returned is
            // S0010, as the tests check.
            Cursor = Cursors.WaitCursor;
            string sid = new BLLEstudantes().ProximoEstudanteID();
            Cursor = Cursors.Default;
            return sid;
        }
        #endregion
    }
}
