// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeConnection, one
// SQLite connection to the data file named by the SQL Server Compact connection string.
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeConnection : DbConnection
    {
        private string mstrConnectionString = string.Empty;
        private SqliteConnection mobjInner;
        private SqlCeTransaction mobjTransaction;

        public SqlCeConnection(string connectionString)
        {
            mstrConnectionString = connectionString ?? string.Empty;
        }

        public override string ConnectionString
        {
            get => mstrConnectionString;
            set
            {
                if (State != ConnectionState.Closed)
                    throw new InvalidOperationException("The connection string cannot be changed while the connection is open.");
                mstrConnectionString = value ?? string.Empty;
            }
        }

        public override string Database => DataSource;

        /// <summary>The file path given as "Data Source" in the connection string.</summary>
        public override string DataSource => GetDataSource(mstrConnectionString);

        /// <summary>
        /// A fixed prefix joined to the SQLite library's version, where SQL Server Compact reports
        /// the version of its own engine.
        /// </summary>
        public override string ServerVersion => "3.5.0 (SQLite " + SqliteConnection.SQLiteVersion + ")";

        public override ConnectionState State => mobjInner == null ? ConnectionState.Closed : mobjInner.State;

        public override int ConnectionTimeout => 0;

        internal SqliteConnection Inner
        {
            get
            {
                if (mobjInner == null || mobjInner.State != ConnectionState.Open)
                    throw new InvalidOperationException("The connection is not open.");
                return mobjInner;
            }
        }

        /// <summary>The transaction begun on this connection and not yet finished, if any.</summary>
        internal SqlCeTransaction CurrentTransaction => mobjTransaction;

        /// <summary>
        /// Opens an existing data file; like SQL Server Compact it never creates one (SqlCeEngine.CreateDatabase does).
        /// </summary>
        public override void Open()
        {
            if (State != ConnectionState.Closed)
                throw new InvalidOperationException("The connection is already open.");
            string strPath = DataSource;
            if (string.IsNullOrEmpty(strPath) || !File.Exists(strPath))
                throw new SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " + strPath + " ]");
            SqlCeFunctions.Register();
            var conn = new SqliteConnection(InnerConnectionString(strPath));
            try
            {
                conn.Open();
                SqlCeDialect.Prepare(conn);
            }
            catch (SqliteException ex)
            {
                conn.Dispose();
                throw SqlCeException.From(ex);
            }
            mobjInner = conn;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open));
        }

        public override void Close()
        {
            if (mobjInner == null) return;
            if (mobjTransaction != null) mobjTransaction.Dispose();
            mobjTransaction = null;
            // Readers the program left open are finalized first, not on the finalizer thread while SQLite closes.
            GC.Collect();
            GC.WaitForPendingFinalizers();
            mobjInner.Dispose();
            mobjInner = null;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed));
        }

        public override void ChangeDatabase(string databaseName)
        {
            throw new NotSupportedException("ChangeDatabase is not supported by SQL Server Compact.");
        }

        public new SqlCeTransaction BeginTransaction()
        {
            return BeginTransaction(IsolationLevel.ReadCommitted);
        }

        public new SqlCeTransaction BeginTransaction(IsolationLevel isolationLevel)
        {
            SqliteTransaction inner;
            // The isolationLevel argument is not passed to SQLite, which begins the transaction at
            // its own default level; SQL Server Compact runs the transaction at the level
            // requested.
            try { inner = Inner.BeginTransaction(); }
            catch (SqliteException ex) { throw SqlCeException.From(ex); }
            mobjTransaction = new SqlCeTransaction(this, inner, isolationLevel);
            return mobjTransaction;
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            return BeginTransaction(isolationLevel);
        }

        internal void TransactionEnded(SqlCeTransaction transaction)
        {
            if (ReferenceEquals(mobjTransaction, transaction)) mobjTransaction = null;
        }

        public new SqlCeCommand CreateCommand()
        {
            return new SqlCeCommand(string.Empty, this);
        }

        protected override DbCommand CreateDbCommand()
        {
            return CreateCommand();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }

        /// <summary>The value of "Data Source" (or "DataSource") in a connection string such as "Flush Interval=1;Data Source=C:\x.sdf".</summary>
        internal static string GetDataSource(string connectionString)
        {
            var builder = new DbConnectionStringBuilder();
            builder.ConnectionString = connectionString ?? string.Empty;
            object value;
            if (builder.TryGetValue("Data Source", out value) || builder.TryGetValue("DataSource", out value))
                return Convert.ToString(value);
            return string.Empty;
        }

        internal static string InnerConnectionString(string path)
        {
            var builder = new DbConnectionStringBuilder();
            builder["Data Source"] = path;
            builder["Version"] = "3";
            return builder.ConnectionString;
        }
    }
}
