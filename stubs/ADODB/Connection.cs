// Stand-in for ADODB.Connection over Jet: there is no Jet engine here, so the data file named by
// "Data Source" in the connection string is opened as an SQLite file (Mono.Data.Sqlite). The few
// Jet-only forms of the SQL the code sends are put into SQLite's form; the database password is
// not applied (the files are plain SQLite files).
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace ADODB
{
    public class Connection
    {
        internal SqliteConnection Db;

        public string ConnectionString { get; set; } = "";
        public CursorLocationEnum CursorLocation { get; set; } = CursorLocationEnum.adUseServer;

        /// <summary>0 closed, 1 open (ObjectStateEnum).</summary>
        public int State { get { return Db == null ? 0 : 1; } }

        public void Open(string ConnectionString = "", string UserID = "", string Password = "", int Options = -1)
        {
            if (!string.IsNullOrEmpty(ConnectionString)) this.ConnectionString = ConnectionString;
            if (Db != null) throw new InvalidOperationException("The connection is already open.");
            string file = DataSource(this.ConnectionString);
            if (!File.Exists(file)) throw new FileNotFoundException("Data file not found: " + file, file);
            var db = new SqliteConnection("Data Source=" + file);
            db.Open();
            Db = db;
        }

        public void Close()
        {
            if (Db == null) throw new InvalidOperationException("The connection is not open.");
            Db.Dispose();
            Db = null;
        }

        /// <summary>
        /// Runs one statement. A statement that returns rows comes back as an open Recordset; any
        /// other gives a closed one, with the number of changed rows in RecordsAffected.
        /// </summary>
        public Recordset Execute(string CommandText, [Optional] ref object RecordsAffected, int Options = -1)
        {
            string sql = ToSqlite(CommandText);
            var rs = new Recordset();
            if (Regex.IsMatch(sql, @"^\s*select\b", RegexOptions.IgnoreCase))
            {
                rs.Open(sql, this);
                RecordsAffected = 0;
                return rs;
            }
            using (var cmd = new SqliteCommand(sql, OpenDb()))
                RecordsAffected = cmd.ExecuteNonQuery();
            return rs;
        }

        internal SqliteConnection OpenDb()
        {
            if (Db == null) throw new InvalidOperationException("The connection is not open.");
            return Db;
        }

        /// <summary>The file named by "Data Source", with Windows folder separators made local.</summary>
        internal static string DataSource(string connectionString)
        {
            foreach (string part in connectionString.Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq > 0 && part.Substring(0, eq).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase))
                    return part.Substring(eq + 1).Trim().Trim('"').Replace('\\', Path.DirectorySeparatorChar);
            }
            throw new ArgumentException("The connection string names no Data Source.");
        }

        /// <summary>Jet's "DELETE * FROM" and "counter" columns in SQLite's form.</summary>
        internal static string ToSqlite(string sql)
        {
            sql = Regex.Replace(sql, @"^\s*delete\s+\*\s+from\b", "DELETE FROM", RegexOptions.IgnoreCase);
            return Regex.Replace(sql, @"\bcounter\s*(\(\s*\d+\s*,\s*\d+\s*\))?(\s+not\s+null)?",
                "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase);
        }
    }
}
