// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeException, the
// error every call of this assembly throws when the SQLite engine refuses a statement or a file.
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    [Serializable]
    public class SqlCeException : DbException
    {
        public SqlCeException() { }

        public SqlCeException(string message) : base(message) { }

        public SqlCeException(string message, Exception innerException) : base(message, innerException) { }

        /// <summary>Wraps an engine error, keeping its text (e.g. "UNIQUE constraint failed: Accounts.AccountNumber").</summary>
        internal static SqlCeException From(Exception ex)
        {
            return new SqlCeException(ex.Message.Replace("\r\n", " ").Replace("\n", " ").Trim(), ex);
        }
    }
}
