// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeCommand, one SQL
// Server Compact statement, carried over to SQLite's dialect by SqlCeDialect and run on the
// connection's SQLite connection.
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeCommand : DbCommand
    {
        private string mstrCommandText = string.Empty;
        private SqlCeConnection mobjConnection;
        private SqlCeTransaction mobjTransaction;
        private readonly SqlCeParameterCollection mobjParameters = new SqlCeParameterCollection();

        public SqlCeCommand(string commandText, SqlCeConnection connection)
        {
            CommandText = commandText;
            mobjConnection = connection;
        }

        public SqlCeCommand(string commandText, SqlCeConnection connection, SqlCeTransaction transaction) : this(commandText, connection)
        {
            mobjTransaction = transaction;
        }

        public override string CommandText
        {
            get => mstrCommandText;
            set => mstrCommandText = value ?? string.Empty;
        }

        public override int CommandTimeout { get; set; }

        public override CommandType CommandType { get; set; } = CommandType.Text;

        public new SqlCeConnection Connection
        {
            get => mobjConnection;
            set => mobjConnection = value;
        }

        protected override DbConnection DbConnection
        {
            get => mobjConnection;
            set => mobjConnection = (SqlCeConnection)value;
        }

        public new SqlCeParameterCollection Parameters => mobjParameters;

        protected override DbParameterCollection DbParameterCollection => mobjParameters;

        public new SqlCeTransaction Transaction
        {
            get => mobjTransaction;
            set => mobjTransaction = value;
        }

        protected override DbTransaction DbTransaction
        {
            get => mobjTransaction;
            set => mobjTransaction = (SqlCeTransaction)value;
        }

        public override bool DesignTimeVisible { get; set; }

        public override UpdateRowSource UpdatedRowSource { get; set; } = UpdateRowSource.None;

        public override void Cancel() { }

        /// <summary>
        /// Prepare does nothing in this stub, so every execution translates and builds the SQLite
        /// command again; SQL Server Compact's Prepare compiles the command once on the data
        /// source.
        /// </summary>
        public override void Prepare() { }

        public new SqlCeParameter CreateParameter() => new SqlCeParameter();

        protected override DbParameter CreateDbParameter() => CreateParameter();

        /// <summary>Rows changed, or -1 for a statement that changes none, such as CREATE TABLE.</summary>
        public override int ExecuteNonQuery()
        {
            SqlCeDialect.Statement statement = Translate();
            try
            {
                if (statement.Special != null)
                {
                    statement.Special(this);
                    return -1;
                }
                using (SqliteCommand inner = BuildInner(statement))
                {
                    int intRows = inner.ExecuteNonQuery();
                    return statement.ChangesNoRows ? -1 : intRows;
                }
            }
            catch (SqliteException ex)
            {
                throw SqlCeException.From(ex);
            }
        }

        public new SqlCeDataReader ExecuteReader() => ExecuteReader(CommandBehavior.Default);

        public new SqlCeDataReader ExecuteReader(CommandBehavior behavior)
        {
            SqlCeDialect.Statement statement = Translate();
            if (statement.Special != null)
                throw new SqlCeException("The statement returns no rows: " + CommandText);
            SqliteCommand inner = BuildInner(statement);
            try
            {
                SqliteDataReader reader = inner.ExecuteReader(behavior & ~CommandBehavior.CloseConnection);
                return new SqlCeDataReader(reader, inner, this, behavior);
            }
            catch (SqliteException ex)
            {
                inner.Dispose();
                throw SqlCeException.From(ex);
            }
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => ExecuteReader(behavior);

        public override object ExecuteScalar()
        {
            using (SqlCeDataReader reader = ExecuteReader())
            {
                return reader.Read() ? reader.GetValue(0) : null;
            }
        }

        #region Statements run directly on SQLite, for the translation layer's DDL work

        internal object InnerScalar(string sql, params object[] values)
        {
            using (SqliteCommand inner = NewInner(sql, values)) return inner.ExecuteScalar();
        }

        /// <summary>The first row's values, or Nothing when there is no row.</summary>
        internal object[] InnerRow(string sql, params object[] values)
        {
            using (SqliteCommand inner = NewInner(sql, values))
            using (SqliteDataReader reader = inner.ExecuteReader())
            {
                if (!reader.Read()) return null;
                var row = new object[reader.FieldCount];
                reader.GetValues(row);
                return row;
            }
        }

        internal int InnerNonQuery(string sql, params object[] values)
        {
            using (SqliteCommand inner = NewInner(sql, values)) return inner.ExecuteNonQuery();
        }

        /// <summary>Binds the values, in order, to the @names as they first appear in the text.</summary>
        private SqliteCommand NewInner(string sql, object[] values)
        {
            var inner = new SqliteCommand(sql, mobjConnection.Inner);
            SqlCeTransaction transaction = mobjTransaction ?? mobjConnection.CurrentTransaction;
            if (transaction != null && transaction.Inner != null) inner.Transaction = transaction.Inner;
            int intValue = 0;
            foreach (System.Text.RegularExpressions.Match match in System.Text.RegularExpressions.Regex.Matches(sql, @"@\w+"))
            {
                if (inner.Parameters.Contains(match.Value) || intValue >= values.Length) continue;
                inner.Parameters.Add(new SqliteParameter(match.Value, values[intValue++]));
            }
            return inner;
        }

        #endregion

        private SqlCeDialect.Statement Translate()
        {
            if (mobjConnection == null)
                throw new InvalidOperationException("The command has no connection.");
            // Only CommandType.Text runs here, and any other type throws NotSupportedException;
            // SQL Server Compact also runs CommandType.TableDirect, which opens a table by name.
            if (CommandType != CommandType.Text)
                throw new NotSupportedException("Only text commands are supported.");
            return SqlCeDialect.Translate(mstrCommandText);
        }

        /// <summary>
        /// A SQLite command for the translated text. A positional ? takes the parameter at its
        /// position in the collection; an @name takes the parameter of that name.
        /// </summary>
        private SqliteCommand BuildInner(SqlCeDialect.Statement statement)
        {
            SqliteConnection conn = mobjConnection.Inner;
            var inner = new SqliteCommand(statement.Sql, conn);
            SqlCeTransaction transaction = mobjTransaction ?? mobjConnection.CurrentTransaction;
            if (transaction != null && transaction.Inner != null) inner.Transaction = transaction.Inner;
            int intPositional = 0;
            var hstBound = new System.Collections.Generic.HashSet<string>(StringComparer.OrdinalIgnoreCase);
            foreach (SqlCeDialect.Placeholder placeholder in statement.Placeholders)
            {
                SqlCeParameter parameter;
                if (placeholder.Positional)
                {
                    if (intPositional >= mobjParameters.Count)
                        throw new SqlCeException("A parameter is missing. [ Parameter ordinal = " + (intPositional + 1) + " ]");
                    parameter = mobjParameters[intPositional++];
                }
                else
                {
                    int intIndex = mobjParameters.IndexOf(placeholder.Name);
                    if (intIndex < 0)
                        throw new SqlCeException("A parameter is missing. [ Parameter name = " + placeholder.Name + " ]");
                    parameter = mobjParameters[intIndex];
                }
                if (!hstBound.Add(placeholder.BoundName)) continue;
                inner.Parameters.Add(new SqliteParameter(placeholder.BoundName,
                    SqlCeValues.ToStored(parameter.Value, parameter.IsGuid, parameter.IsDate)));
            }
            return inner;
        }
    }
}
