// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeDataReader, the
// rows of a query, with each column given back in the .NET type its declared SQL Server Compact
// type stands for (uniqueidentifier: Guid, datetime: DateTime, bit: Boolean, money/numeric:
// Decimal, image: Byte()).
using System.Collections;
using System.Data.Common;
using System.Globalization;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeDataReader : DbDataReader
    {
        private readonly SqliteDataReader mobjInner;
        private readonly SqliteCommand mobjInnerCommand;
        private readonly SqlCeCommand mobjCommand;
        private readonly CommandBehavior menmBehavior;
        private readonly string[] mastrDeclared;
        private bool mblnHasRow;

        internal SqlCeDataReader(SqliteDataReader inner, SqliteCommand innerCommand, SqlCeCommand command, CommandBehavior behavior)
        {
            mobjInner = inner;
            mobjInnerCommand = innerCommand;
            mobjCommand = command;
            menmBehavior = behavior;
            mastrDeclared = new string[inner.FieldCount];
            for (int i = 0; i < mastrDeclared.Length; i++)
                mastrDeclared[i] = inner.GetDataTypeName(i) ?? string.Empty;
        }

        public override int FieldCount => mobjInner.FieldCount;

        public override int VisibleFieldCount => mobjInner.FieldCount;

        public override bool HasRows => mobjInner.HasRows;

        public override bool IsClosed => mobjInner.IsClosed;

        public override int RecordsAffected => mobjInner.RecordsAffected;

        public override int Depth => 0;

        public override object this[int ordinal] => GetValue(ordinal);

        public override object this[string name] => GetValue(GetOrdinal(name));

        public override bool Read()
        {
            try { mblnHasRow = mobjInner.Read(); }
            catch (SqliteException ex) { throw SqlCeException.From(ex); }
            return mblnHasRow;
        }

        public override bool NextResult()
        {
            mblnHasRow = false;
            return mobjInner.NextResult();
        }

        public override void Close()
        {
            if (mobjInner.IsClosed) return;
            mobjInner.Close();
            mobjInnerCommand.Dispose();
            if ((menmBehavior & CommandBehavior.CloseConnection) != 0 && mobjCommand?.Connection != null)
                mobjCommand.Connection.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }

        public override string GetName(int ordinal) => mobjInner.GetName(ordinal);

        public override int GetOrdinal(string name) => mobjInner.GetOrdinal(name);

        /// <summary>The declared column type, e.g. "uniqueidentifier" or "nvarchar"; for a computed column, the type of its value.</summary>
        public override string GetDataTypeName(int ordinal)
        {
            string strDeclared = mastrDeclared[ordinal];
            if (strDeclared.Length > 0)
            {
                int intParen = strDeclared.IndexOf('(');
                string strName = (intParen > 0 ? strDeclared.Substring(0, intParen) : strDeclared).Trim();
                int intSpace = strName.IndexOf(' ');
                return (intSpace > 0 ? strName.Substring(0, intSpace) : strName).ToLowerInvariant();
            }
            return GetFieldType(ordinal).Name;
        }

        public override Type GetFieldType(int ordinal)
        {
            Type type = SqlCeValues.TypeOfDeclared(mastrDeclared[ordinal]);
            if (type != null) return type;
            // For a column whose declared type maps to no .NET type, the type comes from the
            // current row's value, so it is Object before the first Read, after the last row and
            // on a null; SQL Server Compact reports the column's type from its metadata whatever
            // the rows hold.
            if (mblnHasRow)
            {
                object value = GetValue(ordinal);
                if (value != DBNull.Value) return value.GetType();
            }
            return typeof(object);
        }

        public override bool IsDBNull(int ordinal) => mobjInner.IsDBNull(ordinal);

        public override object GetValue(int ordinal)
        {
            if (mobjInner.IsDBNull(ordinal)) return DBNull.Value;
            Type type = SqlCeValues.TypeOfDeclared(mastrDeclared[ordinal]);
            object raw;
            if (type == typeof(DateTime))
            {
                // Dates are stored as text in this layer's own form, which it reads itself.
                raw = mobjInner.GetString(ordinal);
            }
            else
            {
                try { raw = mobjInner.GetValue(ordinal); }
                catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException)
                {
                    raw = mobjInner.GetString(ordinal);
                }
            }
            return type == null ? SqlCeValues.Computed(raw) : SqlCeValues.FromStored(raw, type);
        }

        public override int GetValues(object[] values)
        {
            int intCount = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < intCount; i++) values[i] = GetValue(i);
            return intCount;
        }

        private T Get<T>(int ordinal)
        {
            object value = GetValue(ordinal);
            if (value == DBNull.Value)
                throw new System.Data.SqlTypes.SqlNullValueException("Data is Null. This method or property cannot be called on Null values.");
            return (T)SqlCeValues.ChangeType(value, typeof(T));
        }

        public override bool GetBoolean(int ordinal) => Get<bool>(ordinal);

        public override byte GetByte(int ordinal) => Get<byte>(ordinal);

        public override char GetChar(int ordinal) => Get<string>(ordinal)[0];

        public override DateTime GetDateTime(int ordinal) => Get<DateTime>(ordinal);

        public override decimal GetDecimal(int ordinal) => Get<decimal>(ordinal);

        public override double GetDouble(int ordinal) => Get<double>(ordinal);

        public override float GetFloat(int ordinal) => Get<float>(ordinal);

        public override Guid GetGuid(int ordinal) => Get<Guid>(ordinal);

        public override short GetInt16(int ordinal) => Get<short>(ordinal);

        public override int GetInt32(int ordinal) => Get<int>(ordinal);

        public override long GetInt64(int ordinal) => Get<long>(ordinal);

        public override string GetString(int ordinal) => Get<string>(ordinal);

        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length)
        {
            byte[] data = Get<byte[]>(ordinal);
            if (buffer == null) return data.Length;
            int intCount = (int)Math.Max(0, Math.Min(length, data.Length - dataOffset));
            Array.Copy(data, dataOffset, buffer, bufferOffset, intCount);
            return intCount;
        }

        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length)
        {
            string data = Get<string>(ordinal);
            if (buffer == null) return data.Length;
            int intCount = (int)Math.Max(0, Math.Min(length, data.Length - dataOffset));
            data.CopyTo((int)dataOffset, buffer, bufferOffset, intCount);
            return intCount;
        }

        public override IEnumerator GetEnumerator() => new DbEnumerator(this, (menmBehavior & CommandBehavior.CloseConnection) != 0);

        /// <summary>
        /// The engine's description of the columns, each declared column's DataType being the type
        /// this reader gives its values back in (money: Decimal, not the engine's Double), as
        /// DataTable.Load makes its columns from it.
        /// </summary>
        public override DataTable GetSchemaTable()
        {
            DataTable table = mobjInner.GetSchemaTable();
            foreach (DataRow row in table.Rows)
            {
                Type type = SqlCeValues.TypeOfDeclared(mastrDeclared[Convert.ToInt32(row[SchemaTableColumn.ColumnOrdinal], CultureInfo.InvariantCulture)]);
                if (type != null) row[SchemaTableColumn.DataType] = type;
            }
            return table;
        }
    }
}
