/*
 * Drives FrmMain through its buttons with xUnit against a real SQLite file. Each test gets its own
 * instance: the constructor builds Database/StudentsReg.mdb in a random temp folder from the SQL
 * script under the test run's base directory and makes that folder the working folder, and Dispose
 * undoes both steps. Students are seeded directly through BLLEstudantes before the form is shown,
 * so FrmMain_Load, which runs on Show, already finds them along with the course list.
 */
using System;
using System.IO;
using System.Windows.Forms;
using BusinessLogicLayer.BLL.Estudantes;
using Microsoft.Data.Sqlite;
using Xunit;

// The tests change the working folder, so they do not run side by side.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace StudentRegister.Tests
{
    // ''' <summary>
    // ''' FrmMain over a database of its own, made from the shipped script in a new working folder,
    // ''' where a MessageBox that a click opens is closed by CliqueComMensagem.
    // ''' </summary>
    public class FrmMainTests : IDisposable
    {
        /// <summary>
        /// Kept so that Dispose can restore the working folder for the next test.
        /// </summary>
        private readonly string _pastaAnterior = Environment.CurrentDirectory;
        private readonly string _pasta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        /// <summary>
        /// Field initializers run before the constructor body, so the form exists before the
        /// database does. This works because its Load handler runs only when a test calls Show.
        /// </summary>
        private readonly FrmMain _frm = new FrmMain();

        public FrmMainTests()
        {
            Directory.CreateDirectory(Path.Combine(_pasta, "Database"));
            // The whole script is read from the test run's base directory and executed as one
            // command against a new file named StudentsReg.mdb.
            using (var con = new SqliteConnection("Data Source=" + Path.Combine(_pasta, "Database", "StudentsReg.mdb")))
            {
                con.Open();
                var cmd = con.CreateCommand();
                cmd.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", "StudentsReg.sql"));
                cmd.ExecuteNonQuery();
            }
            Environment.CurrentDirectory = _pasta;
        }

        public void Dispose()
        {
            _frm.Dispose();
            Environment.CurrentDirectory = _pastaAnterior;
            // Pooled SQLite connections can keep the file open, so the pools are cleared before
            // the folder is deleted.
            SqliteConnection.ClearAllPools();
            Directory.Delete(_pasta, true);
        }

        private T Controle<T>(string nome) where T : Control
        {
            // Find searches nested controls too, so boxes inside the group boxes can be reached. A
            // wrong name throws at [0].
            return (T)_frm.Controls.Find(nome, true)[0];
        }

        private void CriaEstudante(string id, int idade = 21)
        {
            // Course 3 is the one the tests expect at combo index 2, with the fee 850.50.
            var estudante = new BLLEstudantes { EstudanteID = id, CursoID = 3, EstudanteNome = "Maria Silva", EstudanteEndereco = "Rua A 10", Telefone = "0123456789", Idade = idade, EstaPago = true };
            Assert.True(estudante.CriaNovoEstudante());
        }

        // Clicks a button whose handler ends in a MessageBox, and closes that MessageBox.
        private void CliqueComMensagem(string botao)
        {
            // A WinForms Timer ticks through the UI thread's message loop, which keeps running
            // while the click handler waits in a modal dialog. Each tick closes the first open
            // form other than _frm and then stops the timer.
            var fecha = new Timer { Interval = 200 };
            fecha.Tick += (s, e) => { foreach (Form f in Application.OpenForms) if (f != _frm) { fecha.Stop(); f.Close(); break; } };
            fecha.Start();
            Controle<Button>(botao).PerformClick();
            fecha.Dispose();
        }

        [Fact]
        public void LoadFillsTheCoursesAndAnotherCourseShowsItsPrice()
        {
            _frm.Show();
            var curso = Controle<ComboBox>("CboCourse");
            Assert.Equal(4, curso.Items.Count);
            Assert.Equal("Informática Básica", curso.Text);
            // The first course is selected on load and its price is shown. Picking index 2 then
            // goes through CboCourse_SelectedIndexChanged.
            Assert.Equal("450.00", Controle<TextBox>("TxtFees").Text);
            curso.SelectedIndex = 2;
            Assert.Equal("850.50", Controle<TextBox>("TxtFees").Text);
        }

        [Fact]
        public void CreatePutsTheNextStudentID()
        {
            CriaEstudante("S0009");
            _frm.Show();
            Controle<Button>("BtnCreate").PerformClick();
            // With S0009 stored the next ID is S0010, and create mode disables the search box.
            Assert.Equal("S0010", Controle<TextBox>("TxtStudentID").Text);
            Assert.False(Controle<TextBox>("TxtSearch").Enabled);
        }

        [Fact]
        public void SearchFillsEveryFieldAndResetEmptiesThem()
        {
            CriaEstudante("S0001");
            _frm.Show();
            Controle<TextBox>("TxtSearch").Text = "S0001";
            Controle<Button>("BtnSearch").PerformClick();
            Assert.Equal("S0001", Controle<TextBox>("TxtStudentID").Text);
            Assert.Equal("Maria Silva", Controle<TextBox>("TxtName").Text);
            Assert.Equal("Rua A 10", Controle<TextBox>("TxtAddress").Text);
            Assert.Equal("0123456789", Controle<TextBox>("TxtMobile").Text);
            Assert.Equal("21", Controle<TextBox>("TxtAge").Text);
            Assert.Equal(3, Controle<ComboBox>("CboCourse").SelectedValue);
            Assert.Equal("850.50", Controle<TextBox>("TxtFees").Text);
            Assert.True(Controle<CheckBox>("ChkPaid").Checked);

            CriaEstudante("S0002", 0);
            Controle<TextBox>("TxtSearch").Text = "S0002";
            Controle<Button>("BtnSearch").PerformClick();
            // A stored age of 0 is shown as an empty box.
            Assert.Equal("", Controle<TextBox>("TxtAge").Text);

            Controle<Button>("BtnReset").PerformClick();
            Assert.Equal("", Controle<TextBox>("TxtName").Text);
            Assert.Equal(0, Controle<ComboBox>("CboCourse").SelectedIndex);
            Assert.False(Controle<CheckBox>("ChkPaid").Checked);
            Assert.False(Controle<Button>("BtnSave").Enabled);
        }

        [Fact]
        public void DeleteRemovesTheStudentOnScreen()
        {
            CriaEstudante("S0001");
            CriaEstudante("S0002");
            _frm.Show();
            // Edit mode enables BtnDelete, and the search that follows puts S0001 in TxtStudentID.
            Controle<Button>("BtnEdit").PerformClick();
            Controle<TextBox>("TxtSearch").Text = "S0001";
            Controle<Button>("BtnSearch").PerformClick();
            Controle<TextBox>("TxtSearch").Text = "S0002";
            // TxtSearch now holds S0002, but Delete uses TxtStudentID, so S0001 is removed and
            // S0002 stays.
            CliqueComMensagem("BtnDelete");
            Assert.Null(new BLLEstudantes().GetEstudante("S0001"));
            Assert.NotNull(new BLLEstudantes().GetEstudante("S0002"));
        }
    }
}
