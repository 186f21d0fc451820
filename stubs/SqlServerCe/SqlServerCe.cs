// A plain stand-in for SQL Server Compact (System.Data.SqlServerCe) so that the program's code can
// run: the members DBCenter and DBCompany call, handed on to SQLite through Mono.Data.Sqlite.
// Where SQL Server Compact accepts what SQLite does not, it does SQL Server Compact's part: an
// "int not null identity(1,1)" column becomes an autoincrement key, a parameter named without its
// "@" gets one, ALTER TABLE adds a list of columns one by one, and opening a missing file fails.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public enum ResultSetOptions { None = 0, Scrollable = 2 }

    public class SqlCeException : DbException
    {
        public SqlCeException(string message, Exception inner) : base(message, inner) { }

        internal static T Run<T>(Func<T> f)
        {
            try { return f(); }
            catch (SqliteException ex) { throw new SqlCeException(ex.Message, ex); }
        }
    }

    public class SqlCeConnection
    {
        internal SqliteConnection Inner;

        public SqlCeConnection(string connectionString)
        {
            Inner = new SqliteConnection(ToSqlite(connectionString));
        }

        // SQL Server Compact's "DataSource" key becomes SQLite's "Data Source"; FailIfMissing makes
        // Open fail on a missing file, as SQL Server Compact does.
        internal static string ToSqlite(string connectionString)
        {
            DbConnectionStringBuilder s = new DbConnectionStringBuilder();
            s["Data Source"] = PathOf(connectionString);
            s["FailIfMissing"] = "True";
            return s.ConnectionString;
        }

        internal static string PathOf(string connectionString)
        {
            DbConnectionStringBuilder b = new DbConnectionStringBuilder();
            b.ConnectionString = connectionString;
            object path;
            if (!b.TryGetValue("DataSource", out path)) b.TryGetValue("Data Source", out path);
            return (string)path;
        }

        public ConnectionState State { get { return Inner.State; } }
        public void Open() { SqlCeException.Run(() => { Inner.Open(); return 0; }); }
        public void Close() { Inner.Close(); }

        public SqlCeCommand CreateCommand()
        {
            return new SqlCeCommand(null, this);
        }
    }

    public class SqlCeEngine
    {
        private string path;

        public SqlCeEngine(string connectionString)
        {
            path = SqlCeConnection.PathOf(connectionString);
        }

        public void CreateDatabase()
        {
            if (System.IO.File.Exists(path))
                throw new SqlCeException("File already exists. Try using a different database name. [ File name = " + path + " ]", null);
            SqliteConnection.CreateFile(path);
        }
    }

    public class SqlCeParameter
    {
        public string ParameterName;
        public object Value;

        public SqlCeParameter(string parameterName, object value)
        {
            ParameterName = parameterName;
            Value = value;
        }
    }

    public class SqlCeParameterCollection : List<SqlCeParameter>
    {
        public new SqlCeParameter Add(SqlCeParameter p)
        {
            base.Add(p);
            return p;
        }
    }

    public class SqlCeCommand
    {
        public string CommandText;
        public CommandType CommandType = CommandType.Text;
        public SqlCeConnection Connection;
        public SqlCeParameterCollection Parameters = new SqlCeParameterCollection();

        public SqlCeCommand() { }

        public SqlCeCommand(string commandText, SqlCeConnection connection)
        {
            CommandText = commandText;
            Connection = connection;
        }

        private static readonly Regex Identity = new Regex(@"(\w+)\s+int\s+not\s+null\s+identity\s*\(\s*1\s*,\s*1\s*\)", RegexOptions.IgnoreCase);

        // A SQLite column of type integer that is the table's primary key takes the next id by
        // itself; autoincrement keeps ids of deleted rows from coming back, like identity.
        internal static string ToSqlite(string sql)
        {
            Match m = Identity.Match(sql);
            if (!m.Success)
                return sql;
            string col = m.Groups[1].Value;
            sql = Identity.Replace(sql, col + " integer not null", 1);
            return Regex.Replace(sql, @"primary\s+key\s*\(\s*" + Regex.Escape(col) + @"\s*\)", "primary key (" + col + " autoincrement)", RegexOptions.IgnoreCase);
        }

        private static readonly Regex AlterAdd = new Regex(@"^\s*alter\s+table\s+(\S+)\s+add\s+(.*)$", RegexOptions.IgnoreCase | RegexOptions.Singleline);

        internal SqliteCommand ToSqliteCommand(string sql)
        {
            SqliteCommand c = new SqliteCommand(ToSqlite(sql), Connection.Inner);
            foreach (SqlCeParameter p in Parameters)
            {
                string name = p.ParameterName.StartsWith("@") ? p.ParameterName : "@" + p.ParameterName;
                c.Parameters.Add(new SqliteParameter(name, p.Value ?? DBNull.Value));
            }
            return c;
        }

        // SQLite's ALTER TABLE adds one column at a time, so a list of columns is added one by one.
        public int ExecuteNonQuery()
        {
            Match m = AlterAdd.Match(CommandText);
            if (!m.Success)
                return SqlCeException.Run(() => ToSqliteCommand(CommandText).ExecuteNonQuery());
            foreach (string column in Regex.Split(m.Groups[2].Value, @",(?![^(]*\))"))
                SqlCeException.Run(() => ToSqliteCommand("alter table " + m.Groups[1].Value + " add " + column).ExecuteNonQuery());
            return 0;
        }

        public SqlCeResultSet ExecuteResultSet(ResultSetOptions options)
        {
            return SqlCeException.Run(() =>
            {
                using (SqliteDataReader r = ToSqliteCommand(CommandText).ExecuteReader())
                    return new SqlCeResultSet(r);
            });
        }
    }

    public class ResultSetView
    {
        public string[] Columns;
    }

    /// <summary>
    /// The whole result is read when the command runs, so the result set can be scrolled and
    /// leaves no reader open on the connection.
    /// </summary>
    public class SqlCeResultSet
    {
        private List<object[]> rows = new List<object[]>();
        private int pos = -1;
        public ResultSetView ResultSetView = new ResultSetView();

        internal SqlCeResultSet(SqliteDataReader r)
        {
            ResultSetView.Columns = new string[r.FieldCount];
            for (int i = 0; i < r.FieldCount; i++)
                ResultSetView.Columns[i] = r.GetName(i);
            while (r.Read())
            {
                object[] row = new object[r.FieldCount];
                r.GetValues(row);
                rows.Add(row);
            }
        }

        public bool HasRows { get { return rows.Count > 0; } }
        public bool ReadFirst() { pos = 0; return HasRows; }
        public int GetOrdinal(string name)
        {
            int i = Array.FindIndex(ResultSetView.Columns, c => string.Equals(c, name, StringComparison.OrdinalIgnoreCase));
            if (i < 0) throw new IndexOutOfRangeException(name);
            return i;
        }
        public string GetString(int i) { return (string)rows[pos][i]; }
        public int GetInt32(int i) { return Convert.ToInt32(rows[pos][i]); }
        public void Close() { }
    }

    public class SqlCeDataAdapter : IDisposable
    {
        private SqliteDataAdapter inner;

        public SqlCeDataAdapter(string selectCommandText, SqlCeConnection connection)
        {
            inner = new SqliteDataAdapter(new SqlCeCommand(selectCommandText, connection).ToSqliteCommand(selectCommandText));
        }

        public int Fill(DataTable dataTable)
        {
            return SqlCeException.Run(() => inner.Fill(dataTable));
        }

        public void Dispose() { inner.Dispose(); }
    }
}
