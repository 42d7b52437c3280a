// Stand-in for Enterprise Library Data (Microsoft.Practices.EnterpriseLibrary.Data): Database and
// DatabaseFactory, handing on to ADO.NET (DbProviderFactory) for the connection string named in
// the application configuration.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Reflection;
using System.Transactions;

namespace Microsoft.Practices.EnterpriseLibrary.Data
{
    public abstract class Database
    {
        private readonly string _connectionString;
        private readonly DbProviderFactory _factory;

        protected Database(string connectionString, DbProviderFactory dbProviderFactory)
        {
            _connectionString = connectionString;
            _factory = dbProviderFactory;
        }

        public string ConnectionString { get { return _connectionString; } }

        public virtual DbConnection CreateConnection()
        {
            DbConnection c = _factory.CreateConnection();
            c.ConnectionString = _connectionString;
            return c;
        }

        /// <summary>Name of a parameter as the provider writes it in SQL text.</summary>
        public virtual string BuildParameterName(string name) { return name; }

        public DbCommand GetSqlStringCommand(string query)
        {
            DbCommand cmd = _factory.CreateCommand();
            cmd.CommandType = CommandType.Text;
            cmd.CommandText = query;
            return cmd;
        }

        public void AddInParameter(DbCommand command, string name, DbType dbType, object value)
        {
            DbParameter p = _factory.CreateParameter();
            p.ParameterName = BuildParameterName(name);
            p.DbType = dbType;
            p.Direction = ParameterDirection.Input;
            p.Value = value ?? DBNull.Value;
            command.Parameters.Add(p);
        }

        /// <summary>
        /// Connections opened inside a TransactionScope: one per transaction and connection
        /// string, kept open until the transaction completes so that it can commit.
        /// </summary>
        private static readonly Dictionary<Transaction, Dictionary<string, DbConnection>> TransactionConnections = new Dictionary<Transaction, Dictionary<string, DbConnection>>();

        /// <summary>An open connection for the command; owned when the caller must close it.</summary>
        private DbConnection OpenFor(DbCommand command, out bool owned)
        {
            Transaction tx = Transaction.Current;
            DbConnection c;
            if (tx == null)
            {
                c = CreateConnection();
                c.Open();
                owned = true;
            }
            else
            {
                lock (TransactionConnections)
                {
                    Dictionary<string, DbConnection> map;
                    if (!TransactionConnections.TryGetValue(tx, out map))
                    {
                        map = new Dictionary<string, DbConnection>();
                        TransactionConnections[tx] = map;
                        tx.TransactionCompleted += (s, e) =>
                        {
                            lock (TransactionConnections) TransactionConnections.Remove(tx);
                            foreach (DbConnection open in map.Values) open.Dispose();
                        };
                    }
                    if (!map.TryGetValue(_connectionString, out c))
                    {
                        c = CreateConnection();
                        c.Open();
                        map[_connectionString] = c;
                    }
                }
                owned = false;
            }
            command.Connection = c;
            return c;
        }

        /// <summary>The reader closes its own connection when it is closed (outside a transaction).</summary>
        public virtual IDataReader ExecuteReader(DbCommand command)
        {
            bool owned;
            DbConnection c = OpenFor(command, out owned);
            try
            {
                return command.ExecuteReader(owned ? CommandBehavior.CloseConnection : CommandBehavior.Default);
            }
            catch
            {
                if (owned) c.Close();
                throw;
            }
        }

        public IDataReader ExecuteReader(CommandType commandType, string commandText)
        {
            DbCommand cmd = GetSqlStringCommand(commandText);
            cmd.CommandType = commandType;
            return ExecuteReader(cmd);
        }

        public virtual int ExecuteNonQuery(DbCommand command)
        {
            bool owned;
            DbConnection c = OpenFor(command, out owned);
            try
            {
                return command.ExecuteNonQuery();
            }
            finally
            {
                if (owned) c.Dispose();
            }
        }

        public int ExecuteNonQuery(CommandType commandType, string commandText)
        {
            DbCommand cmd = GetSqlStringCommand(commandText);
            cmd.CommandType = commandType;
            return ExecuteNonQuery(cmd);
        }

        public virtual object ExecuteScalar(DbCommand command)
        {
            bool owned;
            DbConnection c = OpenFor(command, out owned);
            try
            {
                return command.ExecuteScalar();
            }
            finally
            {
                if (owned) c.Dispose();
            }
        }

        public object ExecuteScalar(CommandType commandType, string commandText)
        {
            DbCommand cmd = GetSqlStringCommand(commandText);
            cmd.CommandType = commandType;
            return ExecuteScalar(cmd);
        }
    }

    /// <summary>A database reached through any ADO.NET provider.</summary>
    public class GenericDatabase : Database
    {
        public GenericDatabase(string connectionString, DbProviderFactory dbProviderFactory)
            : base(connectionString, dbProviderFactory) { }
    }

    public static class DatabaseFactory
    {
        /// <summary>
        /// The database of the connection string with this name. Its providerName picks the
        /// ADO.NET provider: a registered one, or else the assembly of that name holding a
        /// DbProviderFactory. System.Data.SqlClient (or no provider) gives a SqlDatabase.
        /// </summary>
        public static Database CreateDatabase(string name)
        {
            ConnectionStringSettings cs = ConfigurationManager.ConnectionStrings[name];
            if (cs == null)
                throw new InvalidOperationException(string.Format("The connection string \"{0}\" is not in the configuration", name));
            string provider = string.IsNullOrEmpty(cs.ProviderName) ? "System.Data.SqlClient" : cs.ProviderName;
            if (provider == "System.Data.SqlClient")
                return new Sql.SqlDatabase(cs.ConnectionString);
            return new GenericDatabase(cs.ConnectionString, GetFactory(provider));
        }

        private static DbProviderFactory GetFactory(string provider)
        {
            try
            {
                return DbProviderFactories.GetFactory(provider);
            }
            catch (ArgumentException)
            {
                Assembly asm = Assembly.Load(provider);
                Type t = asm.GetTypes().FirstOrDefault(x => typeof(DbProviderFactory).IsAssignableFrom(x) && !x.IsAbstract);
                if (t == null) throw;
                FieldInfo instance = t.GetField("Instance", BindingFlags.Public | BindingFlags.Static);
                return (DbProviderFactory)(instance != null ? instance.GetValue(null) : Activator.CreateInstance(t));
            }
        }
    }
}

namespace Microsoft.Practices.EnterpriseLibrary.Data.Sql
{
    /// <summary>SQL Server: parameters are written with a leading '@'.</summary>
    public class SqlDatabase : Database
    {
        public SqlDatabase(string connectionString)
            : base(connectionString, System.Data.SqlClient.SqlClientFactory.Instance) { }

        public override string BuildParameterName(string name)
        {
            if (string.IsNullOrEmpty(name) || name[0] == '@') return name;
            return "@" + name;
        }
    }
}
