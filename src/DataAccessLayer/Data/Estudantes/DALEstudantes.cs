/*
 * Manages StudentMaster rows: it works out the next student ID, inserts, updates and deletes one
 * student, reads one student with the course fee, and lists all students. Each public method
 * resets its result field, opens a fresh connection into the instance fields, runs a single
 * command, and disposes everything through liberaTodosObjetos in finally. The three writing
 * methods run their command in a ReadCommitted transaction. They commit on success, or roll back
 * and rethrow on any exception, so callers get either true or an exception, never false. The
 * fields carry one call's objects at a time, so calls on one instance must not overlap.
 */
namespace DataAccessLayer.Data.Estudantes {
	using System;
	using System.Data;
	using System.Data.OleDb;
	
	
	public class DALEstudantes {
		
		private string _conStr;
		
		private OleDbConnection _olecon;
		
		private OleDbCommand _olecom;
		
		private OleDbDataAdapter _oledap;
		
		private DataSet _dset;
		
		private DataRow _drow;
		
		private OleDbTransaction _trn;
		
		private object _idvalue;
		
		private bool _retvalue;
		
		public DALEstudantes() {
			_conStr = DataAccessLayer.My.MySettingsProperty.Settings.DataConnection.ToString();
			_olecon = null;
			_olecom = null;
			_oledap = null;
			_dset = null;
			_drow = null;
			_trn = null;
			_idvalue = null;
			_retvalue = false;
		}
		
		public string ProximoEstudanteID() {
			_idvalue = null;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "SELECT MAX(StudentID) AS StudentID FROM StudentMaster";
				_idvalue = _olecom.ExecuteScalar();
				// MAX over an empty table returns DBNull, so numbering starts at S0001.
				if (_idvalue == null || _idvalue.Equals(DBNull.Value)) {
					_idvalue = "S0001";
				}
				else {
					string ultimo = _idvalue.ToString();
					int proximo = checked((int)Math.Round(Convert.ToDouble(ultimo.Substring(1, ultimo.Length - 1)) + 1d));
					// Pads the number to four digits: 43 falls in the 10 to 99 range and becomes
					// S0043, while 1000 becomes S1000.
					if (proximo >= 0 && proximo <= 9) {
						_idvalue = "S000" + proximo.ToString();
					}
					if (proximo >= 10 && proximo <= 99) {
						_idvalue = "S00" + proximo.ToString();
					}
					if (proximo >= 100 && proximo <= 999) {
						_idvalue = "S0" + proximo.ToString();
					}
					if (proximo >= 1000 && proximo <= 9999) {
						_idvalue = "S" + proximo.ToString();
					}
					if (proximo > 9999) {
						// The catch below clears _idvalue and rethrows, so the caller gets this
						// exception and no ID.
						throw new OverflowException("No student ID left after S9999.");
					}
				}
			}
			catch (Exception) {
				_idvalue = null;
				throw;
			}
			finally {
				liberaTodosObjetos();
			}
			// Reached only when no exception was thrown, so _idvalue has been set by this point.
			return _idvalue.ToString();
		}
		
		public bool CriaNovoEstudante(string StudentID, int CourseID, string StudentName, string StudentAddress, string MobileNo, int Age, bool IsPaid) {
			_retvalue = false;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				// The command must be enlisted in this transaction before ExecuteNonQuery, because
				// a connection with a pending local transaction rejects commands that are not part
				// of it.
				_trn = _olecon.BeginTransaction(IsolationLevel.ReadCommitted);
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "INSERT INTO StudentMaster (StudentID,CID,SName,SAddress,SMobile,SAge,SPaid,SRegDate) VALUES (@StudentID,@CID,@SName,@SAddress,@SMobile,@SAge,@SPaid,@SRegDate)";
				// OLE DB text commands bind parameters by position, not by name, so these Add
				// calls must stay in the same order as the placeholders in the VALUES list.
				_olecom.Parameters.Add("@StudentID", OleDbType.VarChar, 5).Value = StudentID.Trim();
				_olecom.Parameters.Add("@CID", OleDbType.Integer).Value = CourseID;
				_olecom.Parameters.Add("@SName", OleDbType.VarChar, 100).Value = StudentName.Trim();
				_olecom.Parameters.Add("@SAddress", OleDbType.VarChar, 100).Value = StudentAddress.Trim();
				_olecom.Parameters.Add("@SMobile", OleDbType.VarChar, 10).Value = MobileNo.Trim();
				_olecom.Parameters.Add("@SAge", OleDbType.Integer).Value = Age;
				_olecom.Parameters.Add("@SPaid", OleDbType.Boolean).Value = IsPaid;
				_olecom.Parameters.Add("@SRegDate", OleDbType.Date).Value = DateTime.Now.ToString("dd/MMM/yyyy");
				_olecom.Transaction = _trn;
				_olecom.ExecuteNonQuery();
				_olecom.Parameters.Clear();
				_trn.Commit();
				_retvalue = true;
			}
			catch (Exception) {
				// _trn is still null if Open or BeginTransaction failed, and in that case there is
				// nothing to roll back.
				if (_trn != null) {
					_trn.Rollback();
				}
				throw;
			}
			finally {
				liberaTodosObjetos();
			}
			return _retvalue;
		}
		
		public bool AtualizaEstudante(string StudentID, int CourseID, string StudentName, string StudentAddress, string MobileNo, int Age, bool IsPaid) {
			_retvalue = false;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				_trn = _olecon.BeginTransaction(IsolationLevel.ReadCommitted);
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "UPDATE StudentMaster SET CID =@CID,SName =@SName,SAddress =@SAddress,SMobile =@SMobile,SAge = @SAge,SPaid = @SPaid WHERE StudentID=@StudentID";
				_olecom.Parameters.Add("@CID", OleDbType.Integer).Value = CourseID;
				_olecom.Parameters.Add("@SName", OleDbType.VarChar, 100).Value = StudentName.Trim();
				_olecom.Parameters.Add("@SAddress", OleDbType.VarChar, 100).Value = StudentAddress.Trim();
				_olecom.Parameters.Add("@SMobile", OleDbType.VarChar, 10).Value = MobileNo.Trim();
				_olecom.Parameters.Add("@SAge", OleDbType.Integer).Value = Age;
				_olecom.Parameters.Add("@SPaid", OleDbType.Boolean).Value = IsPaid;
				// StudentID is added last because its placeholder comes last, in the WHERE clause.
				// With positional binding, adding it first would bind the ID to CID.
				_olecom.Parameters.Add("@StudentID", OleDbType.VarChar, 5).Value = StudentID.Trim();
				_olecom.Transaction = _trn;
				// The count of changed rows is ignored, so an ID that matches no row still commits
				// and returns true.
				_olecom.ExecuteNonQuery();
				_olecom.Parameters.Clear();
				_trn.Commit();
				_retvalue = true;
			}
			catch (Exception) {
				if (_trn != null) {
					_trn.Rollback();
				}
				throw;
			}
			finally {
				liberaTodosObjetos();
			}
			return _retvalue;
		}
		
		public bool ExcluiEstudante(string StudentID) {
			_retvalue = false;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				_trn = _olecon.BeginTransaction(IsolationLevel.ReadCommitted);
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "DELETE FROM StudentMaster WHERE StudentID=@StudentID";
				_olecom.Parameters.Add("@StudentID", OleDbType.VarChar, 5).Value = StudentID.Trim();
				_olecom.Transaction = _trn;
				// As in the update, an ID that matches no row still commits and returns true.
				_olecom.ExecuteNonQuery();
				_olecom.Parameters.Clear();
				_trn.Commit();
				_retvalue = true;
			}
			catch (Exception) {
				if (_trn != null) {
					_trn.Rollback();
				}
				throw;
			}
			finally {
				liberaTodosObjetos();
			}
			return _retvalue;
		}
		
		public DataRow GetEstudante(string StudentID) {
			_drow = null;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "SELECT StudentMaster.StudentID, StudentMaster.SName, StudentMaster.SAddress, StudentMaster.SMobile, StudentMaster.SAge, StudentMaster.CID, CourseMaster.CFees, StudentMaster.SPaid FROM CourseMaster INNER JOIN StudentMaster ON CourseMaster.CID = StudentMaster.CID WHERE StudentMaster.StudentID =@StudentID";
				_olecom.Parameters.Add("@StudentID", OleDbType.VarChar, 5).Value = StudentID.Trim();
				_oledap = new OleDbDataAdapter(_olecom);
				_dset = new DataSet();
				_oledap.Fill(_dset);
				// The INNER JOIN drops any student whose CID has no CourseMaster row, so such a
				// student returns null, just as an unknown ID does. The returned row stays
				// attached to the filled table.
				if (_dset.Tables[0].Rows.Count > 0) {
					_drow = _dset.Tables[0].Rows[0];
				}
				else {
					_drow = null;
				}
				_olecom.Parameters.Clear();
			}
			catch (Exception) {
				_drow = null;
				throw;
			}
			finally {
				liberaTodosObjetos();
			}
			return _drow;
		}
		
		public DataSet TodosEstudantes() {
			_dset = null;
			try {
				_olecon = new OleDbConnection(_conStr);
				_olecon.Open();
				_olecom = new OleDbCommand();
				_olecom.Connection = _olecon;
				_olecom.CommandType = CommandType.Text;
				_olecom.CommandText = "SELECT StudentID,SName,SMobile FROM StudentMaster ORDER BY SName";
				_oledap = new OleDbDataAdapter(_olecom);
				_dset = new DataSet();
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
		
		private void liberaTodosObjetos() {
			// Disposes the transaction first, before the connection it belongs to is closed.
			if (_trn != null) {
				_trn.Dispose();
				_trn = null;
			}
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
