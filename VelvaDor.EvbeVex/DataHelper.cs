/*
 * Static helpers for an OLE DB database: a shared connection string, a two-adapter fill into a
 * DataSet, and reader, non-query and scalar shortcuts. Load2DataSets builds a fresh instance of
 * the given DataSet type, fills it through Fill2DataSets, then clears and merges it into the
 * caller's set. Errors are shown in a message box instead of thrown, except in Fill2DataSets,
 * which passes them up to Load2DataSets.
 */
using Microsoft.VisualBasic;
using System.Data.OleDb;
using System.Data;
using System;
using System.Windows.Forms;

namespace VelvaDor
{
	namespace EvbeVex
	{
		public class DataHelper
		{
			private static string _connString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database Locking Mode=1;Data Source=\"VelvaDor.mdb\";Mode=Share Deny None;Jet OLEDB:Engine Type=5;Provider=\"Microsoft.Jet.OLEDB.4.0\";Jet OLEDB:System database=;Jet OLEDB:SFP=False;persist security info=False;Extended Properties=;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;User ID=Admin;Jet OLEDB:Global Bulk Transactions=1";
			public static string ConnString {
				get { return _connString; }
				set { _connString = value; }
			}
			public static void Load2DataSets(System.Type dsType, DataSet ds, OleDbConnection oConn, OleDbDataAdapter da1, OleDbDataAdapter da2, string PKey1, string PKeyName1, string PrimaryTableName, string PKeyName2)
			{
				// The fill goes into a separate new instance, so ds is untouched until the merge.
				System.Type T = System.Type.GetType(dsType.FullName);
				DataSet myDataSet = (DataSet )Activator.CreateInstance(T);
				try {
					Fill2DataSets(myDataSet, oConn, da1, da2, PKey1, PKeyName1, PrimaryTableName, PKeyName2);
				} catch (Exception ex) {
					Interaction.MsgBox(ex.ToString());
				}
				// Runs even if the fill failed, so ds may end up with partly filled data.
				try {
					ds.Clear();
					ds.Merge(myDataSet);
				} catch (Exception ex) {
					Interaction.MsgBox(ex.ToString());
				}
			}
			public static void Fill2DataSets(DataSet ds, OleDbConnection oConn, OleDbDataAdapter da1, OleDbDataAdapter da2, string PKey1, string PKeyName1, string PrimaryTableName, string PKeyName2)
			{
				// Constraints stay off while the two fills load related rows separately;
				// re-enabling them in finally checks every row at once.
				ds.EnforceConstraints = false;
				try {
					oConn.Open();
					da1.SelectCommand.Parameters[PKeyName1].Value = PKey1;
					da1.Fill(ds);
					// AddWithKey adds key information for tables the set lacks, so rows can be
					// matched by key.
					da2.MissingSchemaAction = MissingSchemaAction.AddWithKey;
					da2.Fill(ds);
				} catch (Exception ex) {
					throw ex;
				} finally {
					oConn.Close();
					ds.EnforceConstraints = true;
				}
			}
			public static OleDbDataReader executeQuery(string QueryString, OleDbConnection oConn)
			{
				try {
					OleDbCommand oComm = new OleDbCommand(QueryString, oConn);
					if (oComm.Connection.State == ConnectionState.Closed)
						oComm.Connection.Open();
					// The connection stays open for the reader, and the caller must close it.
					return oComm.ExecuteReader();
				} catch (Exception ex) {
					Interaction.MsgBox(ex.ToString());
				}
				return null;
			}
			public static bool executeNonQuery(string QueryString, OleDbConnection oConn)
			{
				try {
					OleDbCommand oComm = new OleDbCommand(QueryString, oConn);
					if (oComm.Connection.State == ConnectionState.Closed)
						oComm.Connection.Open();
					// Zero affected rows and errors both give false.
					if (oComm.ExecuteNonQuery() > 0)
						return true;
				} catch (Exception ex) {
					Interaction.MsgBox(ex.ToString());
				}
				return false;
			}

			public static int GetLastID(OleDbConnection oConn, string TableName, string PKeyName)
			{
				try {
					// Keys 3, 7, 5 give 7; an empty table gives a null scalar, which converts to
					// 0.
					OleDbCommand oComm = new OleDbCommand("Select Top 1 " + PKeyName + " from " + TableName + " Order By " + PKeyName + " desc", oConn);
					if (oComm.Connection.State == ConnectionState.Closed)
						oComm.Connection.Open();
					return Convert.ToInt32(oComm.ExecuteScalar());
				} catch (Exception ex) {
					Interaction.MsgBox(ex.ToString());
				} finally {
					if (oConn.State == ConnectionState.Open)
						oConn.Close();
				}
				return 0;
			}
		}
	}
}
