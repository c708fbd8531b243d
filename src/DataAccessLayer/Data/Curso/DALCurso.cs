/*
 * Reads course data through OLE DB using the DataConnection application setting: the whole course
 * list as a DataSet, or one course's fee. Each public method opens a fresh connection into the
 * instance fields, runs one query and calls liberaTodosObjetos from finally, so nothing stays open
 * between calls. The fields hold only one call's objects at a time, so calls on one instance must
 * not overlap.
 */
namespace DataAccessLayer.Data.Curso {
	using System;
	using System.Data;
	using System.Data.OleDb;
	
	
	public class DALCurso {
		
		private string _conStr;
		
		private OleDbConnection _olecon;
		
		private OleDbCommand _olecom;
		
		private OleDbDataAdapter _oledap;
		
		private DataSet _dset;
		
		private double _fee;
		
		public DALCurso() {
			_conStr = DataAccessLayer.My.MySettingsProperty.Settings.DataConnection.ToString();
			_olecon = null;
			_olecom = null;
			_oledap = null;
			_dset = null;
			_fee = 0d;
		}
		
		public DataSet TodosCursos() {
			_dset = null;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "SELECT CID,CourseName FROM CourseMaster ORDER BY CID";
				_oledap = new OleDbDataAdapter(_olecom);
				_dset = new DataSet();
				// Fill copies the rows into the DataSet, so the result stays readable after the
				// connection is disposed in finally.
				_oledap.Fill(_dset);
			}
			catch (Exception) {
				_dset = null;
				throw;
			}
			finally {
				liberaTodosObjetos();
			}
			return _dset;
		}
		
		public double GetCourseFee(int CourseID) {
			_fee = 0d;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "SELECT CFees FROM CourseMaster WHERE CID =@CourseID";
				_olecom.Parameters.Add("@CourseID", OleDbType.Integer).Value = CourseID;
				_fee = Convert.ToDouble(_olecom.ExecuteScalar());
				_olecom.Parameters.Clear();
			}
			catch (Exception) {
				_fee = 0d;
				throw;
			}
			finally {
				liberaTodosObjetos();
			}
			return _fee;
		}
		
		private void liberaTodosObjetos() {
			if (_oledap != null) {
				_oledap.Dispose();
				_oledap = null;
			}
			if (_olecom != null) {
				_olecom.Cancel();
				_olecom.Dispose();
				_olecom = null;
			}
			if (_olecon != null) {
				if (_olecon.State == ConnectionState.Open) {
					_olecon.Close();
				}
				_olecon.Dispose();
				_olecon = null;
			}
		}
	}
}
