using System;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Linq;
using WCFNet;
using WCFNet.Data;

namespace ZalvaNo.Core
{
    /// <summary>
    /// SQL helpers over a named connection: INSERT/UPDATE text for a column list (values go in as
    /// parameters named @column) and its execution with those values.
    /// </summary>
    public static class Database
    {
        /// <summary>The kind of database behind "DBConnect", from its provider name.</summary>
        public static DataBaseType DataBaseType
        {
            get
            {
                ConnectionStringSettings cs = ConfigurationManager.ConnectionStrings["DBConnect"];
                string provider = cs == null ? string.Empty : (cs.ProviderName ?? string.Empty);
                if (provider.IndexOf("SQLite", StringComparison.OrdinalIgnoreCase) >= 0) return DataBaseType.SQLite;
                if (provider.IndexOf("Oracle", StringComparison.OrdinalIgnoreCase) >= 0) return DataBaseType.Oracle;
                if (provider.IndexOf("OleDb", StringComparison.OrdinalIgnoreCase) >= 0) return DataBaseType.Access;
                return DataBaseType.Sql;
            }
        }

        /// <summary>INSERT INTO table (a,b) VALUES (@a,@b)</summary>
        public static string GetInsertSQLString(string tableName, string[] columns)
        {
            return string.Format("INSERT INTO {0} ({1}) VALUES ({2})", tableName,
                string.Join(",", columns), string.Join(",", columns.Select(c => "@" + c)));
        }

        /// <summary>
        /// UPDATE table SET b=@b WHERE a=@a, where a is the key column; the key's value is the
        /// parameter of that column, so the key column must be one of the columns.
        /// </summary>
        public static string GetUpdateSQLString(string tableName, string[] columns, string keyColumn, string keyValue)
        {
            if (!columns.Contains(keyColumn))
                throw new ArgumentException("The key column must be one of the columns", "keyColumn");
            return string.Format("UPDATE {0} SET {1} WHERE {2}=@{2}", tableName,
                string.Join(",", columns.Where(c => c != keyColumn).Select(c => c + "=@" + c)), keyColumn);
        }

        /// <summary>Runs the statement on the named connection with @name = value parameters.</summary>
        public static int ExecuteNonQuery(string connectionName, string sql, string[] names, object[] values)
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase(connectionName);
            DbCommand cmd = db.GetSqlStringCommand(sql);
            for (int i = 0; i < names.Length; i++)
            {
                object v = i < values.Length ? values[i] : null;
                if (v is SmartDate) v = ((SmartDate)v).IsEmpty ? null : (object)((SmartDate)v).Date;
                if (v is Enum) v = Convert.ToInt32(v);
                db.AddInParameter(cmd, "@" + names[i], DbTypeOf(v), v);
            }
            return db.ExecuteNonQuery(cmd);
        }

        private static DbType DbTypeOf(object v)
        {
            if (v is int) return DbType.Int32;
            if (v is long) return DbType.Int64;
            if (v is bool) return DbType.Boolean;
            if (v is DateTime) return DbType.DateTime;
            if (v is double) return DbType.Double;
            if (v is decimal) return DbType.Decimal;
            if (v is byte[]) return DbType.Binary;
            return DbType.String;
        }
    }
}
