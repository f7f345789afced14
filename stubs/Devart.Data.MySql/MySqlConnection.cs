// Replacement for the dotConnect for MySQL connection classes, written from their caller
// (201 MySqlManager). The work is handed on to MySqlConnector's MySqlConnection: this class wraps one,
// translates the connection string and turns MySqlConnector's errors into this library's MySqlException.
using System;
using System.Data;
using System.Data.Common;
using Inner = MySqlConnector;

namespace Devart.Data.MySql
{
    public class MySqlConnection : DbConnection
    {
        private string _connectionString = string.Empty;
        private Inner.MySqlTransaction _transaction;

        internal Inner.MySqlConnection InnerConnection { get; } = new Inner.MySqlConnection();

        public MySqlConnection()
        {
        }

        public MySqlConnection(string connectionString)
        {
            ConnectionString = connectionString;
        }

        public override string ConnectionString
        {
            get { return _connectionString; }
            set
            {
                _connectionString = value ?? string.Empty;
                InnerConnection.ConnectionString = Translate(_connectionString);
            }
        }

        /// <summary>Kept as set: MySqlConnector always sends and receives text as UTF-8 (utf8mb4).</summary>
        public bool Unicode { get; set; }

        /// <summary>Kept as set; MySqlConnector has no such mode and reconnects are left to the caller.</summary>
        public bool LocalFailover { get; set; }

        public string Host => new MySqlConnectionStringBuilder(_connectionString).Host;

        public override string Database => InnerConnection.Database;
        public override string DataSource => InnerConnection.DataSource;
        public override string ServerVersion => InnerConnection.ServerVersion;
        public override ConnectionState State => InnerConnection.State;

        public override void Open()
        {
            try
            {
                InnerConnection.Open();
            }
            catch (Inner.MySqlException ex)
            {
                throw new MySqlException(ex, InnerConnection);
            }
        }

        public override void Close() => InnerConnection.Close();

        public override void ChangeDatabase(string databaseName) => InnerConnection.ChangeDatabase(databaseName);

        public bool Ping() => InnerConnection.Ping();

        public static void ClearPool(MySqlConnection connection) => Inner.MySqlConnection.ClearPool(connection.InnerConnection);

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            _transaction = InnerConnection.BeginTransaction(isolationLevel);
            return _transaction;
        }

        /// <summary>
        /// The transaction under way on this connection, or null. Commands run in it without being
        /// given it (the callers never set a command's transaction; MySqlConnector needs it set).
        /// </summary>
        internal Inner.MySqlTransaction ActiveTransaction => _transaction?.Connection != null ? _transaction : null;

        protected override DbCommand CreateDbCommand() => new MySqlCommand(this);

        protected override void Dispose(bool disposing)
        {
            if (disposing) InnerConnection.Dispose();
            base.Dispose(disposing);
        }

        // Keys that MySqlConnector does not know (such as "Validate Connection") are left out.
        private static string Translate(string connectionString)
        {
            var source = new DbConnectionStringBuilder { ConnectionString = connectionString };
            var target = new Inner.MySqlConnectionStringBuilder();
            foreach (string key in source.Keys)
            {
                try
                {
                    target[key] = source[key];
                }
                catch (ArgumentException)
                {
                }
            }
            return target.ConnectionString;
        }
    }

    public class MySqlConnectionStringBuilder : DbConnectionStringBuilder
    {
        public MySqlConnectionStringBuilder()
        {
        }

        public MySqlConnectionStringBuilder(string connectionString)
        {
            ConnectionString = connectionString;
        }

        public string Host
        {
            get { return Read("Host", "Server", "Data Source", "DataSource"); }
            set { this["Host"] = value; }
        }

        public int ConnectionLifetime
        {
            get { return Convert.ToInt32(Read("Connection Lifetime", "ConnectionLifetime") ?? "0"); }
            set { this["Connection Lifetime"] = value; }
        }

        public bool ValidateConnection
        {
            get { return Convert.ToBoolean(Read("Validate Connection", "ValidateConnection") ?? "false"); }
            set { this["Validate Connection"] = value; }
        }

        private string Read(params string[] keys)
        {
            foreach (string key in keys)
            {
                if (TryGetValue(key, out object value)) return Convert.ToString(value);
            }
            return null;
        }
    }

    [Serializable]
    public class MySqlException : DbException
    {
        // Client error "Lost connection to MySQL server during query".
        private const int LostConnection = 2013;

        public MySqlException(string message, int code) : base(message)
        {
            Code = code;
        }

        internal MySqlException(Inner.MySqlException inner, Inner.MySqlConnection connection)
            : base(inner.Message, inner)
        {
            // MySqlConnector reports a connection that broke during a statement as a fatal error
            // without a server number; it shows as a closed connection.
            Code = inner.Number == 0 && connection.State != ConnectionState.Open ? LostConnection : inner.Number;
        }

        /// <summary>The MySQL error number.</summary>
        public int Code { get; }
    }
}
