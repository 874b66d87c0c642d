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

        /// <summary>Wraps an engine error, keeping its text and the engine's error code.</summary>
        internal static SqlCeException From(Exception ex)
        {
            var result = new SqlCeException(ex.Message.Replace("\r\n", " ").Trim(), ex);
            if (ex is Mono.Data.Sqlite.SqliteException sqlite) result.NativeError = (int)sqlite.ErrorCode;
            return result;
        }

        /// <summary>The SQLite result code behind the error (19 for a failed constraint), or 0.</summary>
        public int NativeError { get; private set; }
    }
}
