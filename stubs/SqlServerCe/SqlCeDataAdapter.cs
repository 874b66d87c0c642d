// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeDataAdapter, which
// fills a DataSet from a SqlCeCommand through the System.Data.Common adapter.
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeDataAdapter : DbDataAdapter
    {
        public SqlCeDataAdapter(SqlCeCommand selectCommand)
        {
            SelectCommand = selectCommand;
        }
    }
}
