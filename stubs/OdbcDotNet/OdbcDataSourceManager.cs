// Stand-in for OdbcDotNet's OdbcDataSourceManager, which lists the ODBC data sources of the machine.
// It asks the ODBC driver manager (odbc32.dll on Windows, unixODBC's libodbc under Mono) for the
// user and system data sources; where no driver manager is installed there are none.
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Text;

namespace OdbcDotNet
{
    public class OdbcDataSourceManager
    {
        const short SQL_HANDLE_ENV = 1, SQL_ATTR_ODBC_VERSION = 200, SQL_FETCH_NEXT = 1, SQL_FETCH_FIRST = 2, SQL_NO_DATA = 100;
        const int SQL_OV_ODBC3 = 3;

        [DllImport("odbc32.dll")]
        static extern short SQLAllocHandle(short handleType, IntPtr inputHandle, out IntPtr outputHandle);

        [DllImport("odbc32.dll")]
        static extern short SQLSetEnvAttr(IntPtr env, int attribute, IntPtr value, int length);

        [DllImport("odbc32.dll")]
        static extern short SQLFreeHandle(short handleType, IntPtr handle);

        [DllImport("odbc32.dll", CharSet = CharSet.Ansi)]
        static extern short SQLDataSources(IntPtr env, short direction, StringBuilder serverName, short bufferLength1, out short nameLength,
            StringBuilder description, short bufferLength2, out short descriptionLength);

        /// <summary>The data sources, by name, each with the description of its driver.</summary>
        public SortedList GetAllDataSourceNames()
        {
            SortedList sources = new SortedList(StringComparer.OrdinalIgnoreCase);
            IntPtr env;
            try
            {
                if (SQLAllocHandle(SQL_HANDLE_ENV, IntPtr.Zero, out env) < 0) return sources;
            }
            catch (DllNotFoundException) { return sources; }
            try
            {
                SQLSetEnvAttr(env, SQL_ATTR_ODBC_VERSION, new IntPtr(SQL_OV_ODBC3), 0);
                StringBuilder name = new StringBuilder(256), driver = new StringBuilder(256);
                short nameLength, driverLength;
                short direction = SQL_FETCH_FIRST;
                while (true)
                {
                    short rc = SQLDataSources(env, direction, name, (short)name.Capacity, out nameLength, driver, (short)driver.Capacity, out driverLength);
                    if (rc == SQL_NO_DATA || rc < 0) break;
                    sources[name.ToString()] = driver.ToString();
                    direction = SQL_FETCH_NEXT;
                }
            }
            finally { SQLFreeHandle(SQL_HANDLE_ENV, env); }
            return sources;
        }
    }
}
