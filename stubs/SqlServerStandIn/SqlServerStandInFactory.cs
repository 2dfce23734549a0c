// Stand-in for SQL Server over MariaDB: an ADO.NET provider registered in system.data/DbProviderFactories
// under the invariant name "SqlServerStandIn". Each command's T-SQL is rewritten by TSqlRewriter and run
// by MySqlConnector on MariaDB; parameters, readers and System.Transactions enlistment are MySqlConnector's.
using System;
using System.Collections.Concurrent;
using System.Data;
using System.Data.Common;
using MySqlConnector;

namespace SqlServerStandIn
{
    public sealed class SqlServerStandInFactory : DbProviderFactory
    {
        public static readonly SqlServerStandInFactory Instance = new SqlServerStandInFactory();
        public override DbConnection CreateConnection() => new StandInConnection();
        public override DbCommand CreateCommand() => new StandInCommand();
        /// <summary>
        /// Parameters are MySqlConnector's MySqlParameter, not SqlClient's SqlParameter, so code
        /// that casts a parameter to SqlParameter fails at run time.
        /// </summary>
        public override DbParameter CreateParameter() => new MySqlParameter();
    }

    public sealed class StandInConnection : DbConnection
    {
        string _connectionString = "";
        internal readonly MySqlConnection Inner = new MySqlConnection();

        // SQL Server style keywords that MySqlConnector knows (Data Source, Initial Catalog, User ID, Password, ...)
        // are passed on; others (Provider, Integrated Security, ...) are left out.
        public override string ConnectionString
        {
            // Gives back the string as it was set, password included, even after Open, while
            // SqlConnection leaves the password out once opened unless Persist Security Info is
            // true.
            get => _connectionString;
            set
            {
                _connectionString = value ?? "";
                var given = new DbConnectionStringBuilder { ConnectionString = _connectionString };
                var b = new MySqlConnectionStringBuilder();
                foreach (string key in given.Keys)
                    try { b[key] = given[key]; } catch (ArgumentException) { }
                b.AllowUserVariables = true;
                b.IgnoreCommandTransaction = true;
                Inner.ConnectionString = b.ConnectionString;
            }
        }

        public override string Database => Inner.Database;
        public override string DataSource => Inner.DataSource;
        public override string ServerVersion => Inner.ServerVersion;
        public override ConnectionState State => Inner.State;
        public override void ChangeDatabase(string databaseName) => Inner.ChangeDatabase(databaseName);
        public override void Open() => Inner.Open();
        public override void Close() => Inner.Close();
        public override void EnlistTransaction(System.Transactions.Transaction transaction) => Inner.EnlistTransaction(transaction);
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) => new StandInTransaction(this, Inner.BeginTransaction(isolationLevel));
        protected override DbCommand CreateDbCommand() => new StandInCommand { Connection = this };
        protected override void Dispose(bool disposing) { if (disposing) Inner.Dispose(); base.Dispose(disposing); }
    }

    public sealed class StandInTransaction : DbTransaction
    {
        readonly StandInConnection _connection;
        internal readonly MySqlTransaction Inner;
        internal StandInTransaction(StandInConnection connection, MySqlTransaction inner) { _connection = connection; Inner = inner; }
        protected override DbConnection DbConnection => _connection;
        public override IsolationLevel IsolationLevel => Inner.IsolationLevel;
        public override void Commit() => Inner.Commit();
        public override void Rollback() => Inner.Rollback();
        protected override void Dispose(bool disposing) { if (disposing) Inner.Dispose(); base.Dispose(disposing); }
    }

    public sealed class StandInCommand : DbCommand
    {
        readonly MySqlCommand _inner = new MySqlCommand();
        public override string CommandText { get; set; } = "";
        public override int CommandTimeout { get => _inner.CommandTimeout; set => _inner.CommandTimeout = value; }
        public override CommandType CommandType { get => _inner.CommandType; set => _inner.CommandType = value; }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        protected override DbConnection DbConnection { get; set; }
        protected override DbParameterCollection DbParameterCollection => _inner.Parameters;
        protected override DbTransaction DbTransaction { get; set; }
        public override void Cancel() => _inner.Cancel();
        /// <summary>
        /// Does nothing here, unlike SqlCommand.Prepare, which asks the server to prepare the
        /// statement.
        /// </summary>
        public override void Prepare() { }
        protected override DbParameter CreateDbParameter() => _inner.CreateParameter();

        MySqlCommand Ready()
        {
            _inner.Connection = ((StandInConnection)DbConnection)?.Inner;
            _inner.Transaction = (DbTransaction as StandInTransaction)?.Inner;
            _inner.CommandText = CommandType == CommandType.Text ? TSqlRewriter.Rewrite(CommandText, ParameterCount) : CommandText;
            return _inner;
        }

        // Number of parameters of a procedure of the connection's database, looked up once per name.
        static readonly ConcurrentDictionary<string, int> Arity = new ConcurrentDictionary<string, int>(StringComparer.OrdinalIgnoreCase);
        int ParameterCount(string procedure) => Arity.GetOrAdd(_inner.Connection.Database + "." + procedure, _ =>
        {
            using (var c = new MySqlCommand("SELECT COUNT(*) FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @p AND ROUTINE_TYPE = 'PROCEDURE'", _inner.Connection))
            {
                c.Parameters.AddWithValue("@p", procedure);
                return Convert.ToInt32(c.ExecuteScalar());
            }
        });

        public override int ExecuteNonQuery() => Ready().ExecuteNonQuery();
        public override object ExecuteScalar() => Ready().ExecuteScalar();
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => Ready().ExecuteReader(behavior);
        protected override void Dispose(bool disposing) { if (disposing) _inner.Dispose(); base.Dispose(disposing); }
    }
}
