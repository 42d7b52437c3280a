// Stand-in for System.Data.SQLite's SQLiteConnection: hands on to Mono.Data.Sqlite.
// There is no cipher here: a password set before Open is kept and not applied, so a plain
// database opens as it is.
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SQLite
{
    public class SQLiteConnection : DbConnection
    {
        internal readonly SqliteConnection Inner = new SqliteConnection();
        private string connectionString = "";
        private string password;

        public SQLiteConnection() { }

        public SQLiteConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get { return connectionString; }
            set
            {
                connectionString = value ?? "";
                Inner.ConnectionString = ToLocal(connectionString);
            }
        }

        /// <summary>Kept only: the database files are plain SQLite files.</summary>
        public void SetPassword(string password) { this.password = password; }

        public override void Open() { Inner.Open(); }
        public override void Close() { Inner.Close(); }
        public override ConnectionState State { get { return Inner.State; } }
        public override string Database { get { return Inner.Database; } }
        public override string DataSource { get { return Inner.DataSource; } }
        public override string ServerVersion { get { return Inner.ServerVersion; } }
        public override void ChangeDatabase(string databaseName) { Inner.ChangeDatabase(databaseName); }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            return Inner.BeginTransaction(isolationLevel);
        }

        protected override DbCommand CreateDbCommand() { return new SQLiteCommand(null, this); }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Inner.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>
        /// The code names its files with Windows paths (folder\file); on this system the folder
        /// separator is '/'. A password key is left out: no cipher is applied.
        /// </summary>
        internal static string ToLocal(string connectionString)
        {
            var b = new DbConnectionStringBuilder { ConnectionString = connectionString };
            b.Remove("Password");
            object source;
            if (Path.DirectorySeparatorChar != '\\' && b.TryGetValue("Data Source", out source))
                b["Data Source"] = source.ToString().Replace('\\', Path.DirectorySeparatorChar);
            return b.ConnectionString;
        }
    }
}
