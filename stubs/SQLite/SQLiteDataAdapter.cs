// Stand-in for System.Data.SQLite's SQLiteDataAdapter: fills through SQLiteCommand (Mono.Data.Sqlite).
using System.Data.Common;

namespace System.Data.SQLite
{
    public class SQLiteDataAdapter : DbDataAdapter
    {
        public SQLiteDataAdapter(string commandText, SQLiteConnection connection)
        {
            SelectCommand = new SQLiteCommand(commandText, connection);
        }
    }
}
