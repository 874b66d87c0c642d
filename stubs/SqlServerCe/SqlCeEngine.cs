// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeEngine, which
// creates a new, empty data file and compacts an existing one.
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeEngine : IDisposable
    {
        public SqlCeEngine(string connectionString)
        {
            LocalConnectionString = connectionString;
        }

        public string LocalConnectionString { get; }

        /// <summary>Creates the data file named by the connection string; an existing file is refused.</summary>
        public void CreateDatabase()
        {
            string strPath = SqlCeConnection.GetDataSource(LocalConnectionString);
            if (string.IsNullOrEmpty(strPath))
                throw new ArgumentException("The connection string names no Data Source.");
            if (File.Exists(strPath))
                throw new SqlCeException("The database file already exists. [ Data Source = " + strPath + " ]");
            try
            {
                // SQLite writes the file's header with its first change.
                using (var conn = new SqliteConnection(SqlCeConnection.InnerConnectionString(strPath)))
                {
                    conn.Open();
                    using (var cmd = new SqliteCommand("PRAGMA user_version = 1", conn)) cmd.ExecuteNonQuery();
                }
            }
            catch (SqliteException ex)
            {
                throw SqlCeException.From(ex);
            }
        }

        /// <summary>
        /// Rewrites the file without its free space. With no destination, or the source's own file as
        /// the destination, the file is compacted in place; otherwise into the new destination file.
        /// </summary>
        public void Compact(string destConnectionString)
        {
            string strSource = SqlCeConnection.GetDataSource(LocalConnectionString);
            string strDestination = string.IsNullOrEmpty(destConnectionString) ? string.Empty : SqlCeConnection.GetDataSource(destConnectionString);
            if (!File.Exists(strSource))
                throw new SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " + strSource + " ]");
            bool blnInPlace = strDestination.Length == 0 ||
                string.Equals(Path.GetFullPath(strDestination), Path.GetFullPath(strSource), StringComparison.Ordinal);
            if (!blnInPlace && File.Exists(strDestination))
                throw new SqlCeException("The database file already exists. [ Data Source = " + strDestination + " ]");
            try
            {
                using (var conn = new SqliteConnection(SqlCeConnection.InnerConnectionString(strSource)))
                {
                    conn.Open();
                    string strSql = blnInPlace ? "VACUUM" : "VACUUM INTO @d";
                    using (var cmd = new SqliteCommand(strSql, conn))
                    {
                        if (!blnInPlace) cmd.Parameters.Add(new SqliteParameter("@d", strDestination));
                        cmd.ExecuteNonQuery();
                    }
                }
            }
            catch (SqliteException ex)
            {
                throw SqlCeException.From(ex);
            }
        }

        public void Dispose() { }
    }
}
