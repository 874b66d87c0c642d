// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeDataAdapter, which
// fills a DataSet from a SqlCeCommand through the System.Data.Common adapter.
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeDataAdapter : DbDataAdapter
    {
        public SqlCeDataAdapter() { }

        public SqlCeDataAdapter(SqlCeCommand selectCommand)
        {
            SelectCommand = selectCommand;
        }

        public SqlCeDataAdapter(string selectCommandText, SqlCeConnection selectConnection)
            : this(new SqlCeCommand(selectCommandText, selectConnection)) { }

        public SqlCeDataAdapter(string selectCommandText, string selectConnectionString)
            : this(selectCommandText, new SqlCeConnection(selectConnectionString)) { }

        public new SqlCeCommand SelectCommand
        {
            get => (SqlCeCommand)base.SelectCommand;
            set => base.SelectCommand = value;
        }

        public new SqlCeCommand InsertCommand
        {
            get => (SqlCeCommand)base.InsertCommand;
            set => base.InsertCommand = value;
        }

        public new SqlCeCommand UpdateCommand
        {
            get => (SqlCeCommand)base.UpdateCommand;
            set => base.UpdateCommand = value;
        }

        public new SqlCeCommand DeleteCommand
        {
            get => (SqlCeCommand)base.DeleteCommand;
            set => base.DeleteCommand = value;
        }
    }
}
