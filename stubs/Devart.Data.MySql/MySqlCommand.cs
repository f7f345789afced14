// Replacement for the dotConnect for MySQL command, written from its use through IDbCommand in
// 223 DatabaseManager (commands that 201 MySqlManager's connection creates). It hands each call on to
// a MySqlConnector command and turns MySqlConnector's errors into this library's MySqlException.
using System;
using System.Data;
using System.Data.Common;
using Inner = MySqlConnector;

namespace Devart.Data.MySql
{
    public class MySqlCommand : DbCommand
    {
        private readonly Inner.MySqlCommand _inner;
        private MySqlConnection _connection;

        public MySqlCommand()
        {
            _inner = new Inner.MySqlCommand();
        }

        internal MySqlCommand(MySqlConnection connection) : this()
        {
            DbConnection = connection;
        }

        public override string CommandText { get => _inner.CommandText; set => _inner.CommandText = value; }
        public override int CommandTimeout { get => _inner.CommandTimeout; set => _inner.CommandTimeout = value; }
        public override CommandType CommandType { get => _inner.CommandType; set => _inner.CommandType = value; }
        public override bool DesignTimeVisible { get => _inner.DesignTimeVisible; set => _inner.DesignTimeVisible = value; }
        public override UpdateRowSource UpdatedRowSource { get => _inner.UpdatedRowSource; set => _inner.UpdatedRowSource = value; }

        protected override DbConnection DbConnection
        {
            get => _connection;
            set
            {
                _connection = (MySqlConnection)value;
                _inner.Connection = _connection?.InnerConnection;
            }
        }

        protected override DbParameterCollection DbParameterCollection => _inner.Parameters;

        protected override DbTransaction DbTransaction
        {
            get => _inner.Transaction;
            set => _inner.Transaction = (Inner.MySqlTransaction)value;
        }

        public override void Cancel() => _inner.Cancel();
        public override void Prepare() => Run(() => { _inner.Prepare(); return 0; });
        protected override DbParameter CreateDbParameter() => _inner.CreateParameter();
        public override int ExecuteNonQuery() => Run(() => _inner.ExecuteNonQuery());
        public override object ExecuteScalar() => Run(() => _inner.ExecuteScalar());
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => Run(() => _inner.ExecuteReader(behavior));

        protected override void Dispose(bool disposing)
        {
            if (disposing) _inner.Dispose();
            base.Dispose(disposing);
        }

        private T Run<T>(Func<T> call)
        {
            if (_inner.Transaction?.Connection == null) _inner.Transaction = _connection?.ActiveTransaction;
            try
            {
                return call();
            }
            catch (Inner.MySqlException ex)
            {
                throw new MySqlException(ex, _inner.Connection);
            }
        }
    }
}
