using System;
using System.Data;
using System.Data.Common;
using System.Data.OleDb;
using System.Data.SqlClient;

namespace NorveRia
{
	/// <summary>
	/// Runs SQL over a connection string: ExecuteDataset over OLE DB, ExecuteSQLDataset over
	/// SqlClient, ExecuteNonQuery over whichever of the two the string names. A user and
	/// password, when given, are added to the string.
	/// </summary>
	public class DataHelper
	{
		private string m_Conn;

		public DataHelper(string conn, string uid, string pwd)
		{
			m_Conn = conn;
			if (uid != null && uid != "")
			{
				DbConnectionStringBuilder builder = new DbConnectionStringBuilder();
				builder.ConnectionString = conn;
				builder["User ID"] = uid;
				builder["Password"] = pwd;
				m_Conn = builder.ConnectionString;
			}
		}

		public object ExecuteDataset(string sql)
		{
			return Fill(new OleDbConnection(m_Conn), sql);
		}

		public object ExecuteSQLDataset(string sql)
		{
			return Fill(new SqlConnection(m_Conn), sql);
		}

		public int ExecuteNonQuery(string sql)
		{
			using (DbConnection cn = IsOleDb() ? (DbConnection)new OleDbConnection(m_Conn) : new SqlConnection(m_Conn))
			{
				DbCommand cmd = cn.CreateCommand();
				cmd.CommandText = sql;
				cn.Open();
				return cmd.ExecuteNonQuery();
			}
		}

		private bool IsOleDb()
		{
			return m_Conn.IndexOf("Provider=", StringComparison.OrdinalIgnoreCase) >= 0;
		}

		private static DataSet Fill(DbConnection cn, string sql)
		{
			using (cn)
			{
				DbCommand cmd = cn.CreateCommand();
				cmd.CommandText = sql;
				DataSet ds = new DataSet();
				DbDataAdapter adapter = cn is OleDbConnection ? (DbDataAdapter)new OleDbDataAdapter() : new SqlDataAdapter();
				adapter.SelectCommand = cmd;
				adapter.Fill(ds);
				return ds;
			}
		}
	}
}
