using System.Data;
using System.Data.Common;
using System.Data.Odbc;

namespace NorveRia
{
	/// <summary>
	/// Runs the server's SQL. The server gives SQL Server connection strings: the OLE DB ("sqloledb")
	/// one for ExecuteDataset and ExecuteNonQuery, the SqlClient one for ExecuteSQLDataset. Here
	/// SQL Server's stand-in is reached through ODBC, as the rest of the program reaches it, by one
	/// rule: every string opens the ODBC data source that its "Data Source" (or "server") names, with
	/// its "User ID" and "Password" (a user and password given here take their place).
	/// </summary>
	public class DataHelper
	{
		private string m_Conn;

		public DataHelper(string conn, string uid, string pwd)
		{
			DbConnectionStringBuilder given = new DbConnectionStringBuilder();
			given.ConnectionString = conn;
			OdbcConnectionStringBuilder odbc = new OdbcConnectionStringBuilder();
			odbc.Dsn = Value(given, "Data Source", "server");
			odbc["UID"] = uid != null && uid != "" ? uid : Value(given, "User ID");
			odbc["PWD"] = uid != null && uid != "" ? pwd : Value(given, "Password");
			m_Conn = odbc.ConnectionString;
		}

		public object ExecuteDataset(string sql)
		{
			return ExecuteSQLDataset(sql);
		}

		public object ExecuteSQLDataset(string sql)
		{
			using (OdbcDataAdapter adapter = new OdbcDataAdapter(sql, m_Conn))
			{
				DataSet ds = new DataSet();
				adapter.Fill(ds);
				return ds;
			}
		}

		public int ExecuteNonQuery(string sql)
		{
			using (OdbcConnection cn = new OdbcConnection(m_Conn))
			{
				OdbcCommand cmd = new OdbcCommand(sql, cn);
				cn.Open();
				return cmd.ExecuteNonQuery();
			}
		}

		private static string Value(DbConnectionStringBuilder builder, params string[] keys)
		{
			object value;
			foreach (string key in keys)
			{
				if (builder.TryGetValue(key, out value))
				{
					return value.ToString().Trim();
				}
			}
			return "";
		}
	}
}
