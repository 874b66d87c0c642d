// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeTransaction, a
// transaction on the SQLite connection behind a SqlCeConnection.
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeTransaction : DbTransaction
    {
        private readonly SqlCeConnection mobjConnection;
        private SqliteTransaction mobjInner;
        private readonly IsolationLevel menmIsolationLevel;

        internal SqlCeTransaction(SqlCeConnection connection, SqliteTransaction inner, IsolationLevel isolationLevel)
        {
            mobjConnection = connection;
            mobjInner = inner;
            menmIsolationLevel = isolationLevel;
        }

        internal SqliteTransaction Inner => mobjInner;

        public new SqlCeConnection Connection => mobjConnection;

        protected override DbConnection DbConnection => mobjConnection;

        public override IsolationLevel IsolationLevel => menmIsolationLevel;

        public override void Commit()
        {
            Finish().Commit();
        }

        public override void Rollback()
        {
            Finish().Rollback();
        }

        /// <summary>Hands out the live transaction once; a finished one can neither commit nor roll back.</summary>
        private SqliteTransaction Finish()
        {
            if (mobjInner == null)
                throw new InvalidOperationException("This SqlCeTransaction has completed; it is no longer usable.");
            var inner = mobjInner;
            mobjInner = null;
            mobjConnection.TransactionEnded(this);
            return inner;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && mobjInner != null)
            {
                // Work neither committed nor rolled back is undone.
                try { Finish().Rollback(); }
                catch (SqliteException) { }
            }
            base.Dispose(disposing);
        }
    }
}
