// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: SqlCeParameter and
// SqlCeParameterCollection, the values a SqlCeCommand binds to its @name or positional ? markers.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeParameter : DbParameter
    {
        private string mstrName = string.Empty;
        private object mobjValue;

        public SqlCeParameter() { }

        public SqlCeParameter(string parameterName, SqlDbType dbType)
        {
            mstrName = parameterName ?? string.Empty;
            SqlDbType = dbType;
        }

        /// <summary>LINQ to SQL sets it to the mapped column's type. The value's own type decides how it is stored.</summary>
        public SqlDbType SqlDbType { get; set; } = SqlDbType.NVarChar;

        /// <summary>
        /// In this stub DbType and SqlDbType are two separate settings, and setting Value infers
        /// neither of them. In the library, setting one type property also sets the other, and a
        /// type never set is taken from Value.
        /// </summary>
        public override DbType DbType { get; set; } = DbType.String;

        internal bool IsGuid => SqlDbType == SqlDbType.UniqueIdentifier || DbType == DbType.Guid;

        internal bool IsDate => SqlDbType == SqlDbType.DateTime || DbType == DbType.DateTime || DbType == DbType.Date;

        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;

        public override bool IsNullable { get; set; }

        public override string ParameterName
        {
            get => mstrName;
            set => mstrName = value ?? string.Empty;
        }

        public override int Size { get; set; }

        public override string SourceColumn { get; set; } = string.Empty;

        public override bool SourceColumnNullMapping { get; set; }

        public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;

        public override byte Precision { get; set; }

        public override byte Scale { get; set; }

        public override object Value
        {
            get => mobjValue;
            set => mobjValue = value;
        }

        /// <summary>
        /// Here the two types go back to fixed NVarChar and String. The library's ResetDbType
        /// instead lets the type be taken from Value again.
        /// </summary>
        public override void ResetDbType()
        {
            SqlDbType = SqlDbType.NVarChar;
            DbType = DbType.String;
        }

        public override string ToString() => mstrName;
    }

    public sealed class SqlCeParameterCollection : DbParameterCollection
    {
        private readonly List<SqlCeParameter> mlstItems = new List<SqlCeParameter>();

        public SqlCeParameter Add(SqlCeParameter value)
        {
            if (value == null) throw new ArgumentNullException(nameof(value));
            mlstItems.Add(value);
            return value;
        }

        public SqlCeParameter Add(string parameterName, SqlDbType type)
        {
            return Add(new SqlCeParameter(parameterName, type));
        }

        public override int Add(object value)
        {
            Add(Cast(value));
            return mlstItems.Count - 1;
        }

        public override void AddRange(Array values)
        {
            foreach (object value in values) Add(value);
        }

        public new SqlCeParameter this[int index]
        {
            get => mlstItems[index];
            set => mlstItems[index] = value;
        }

        public new SqlCeParameter this[string parameterName]
        {
            get
            {
                int index = IndexOf(parameterName);
                if (index < 0) throw new IndexOutOfRangeException("No parameter named " + parameterName + ".");
                return mlstItems[index];
            }
            set
            {
                int index = IndexOf(parameterName);
                if (index < 0) Add(value); else mlstItems[index] = value;
            }
        }

        public override int Count => mlstItems.Count;

        public override object SyncRoot => ((ICollection)mlstItems).SyncRoot;

        public override void Clear() => mlstItems.Clear();

        public override bool Contains(object value) => value is SqlCeParameter p && mlstItems.Contains(p);

        public override bool Contains(string value) => IndexOf(value) >= 0;

        public override void CopyTo(Array array, int index) => ((ICollection)mlstItems).CopyTo(array, index);

        public override IEnumerator GetEnumerator() => mlstItems.GetEnumerator();

        public override int IndexOf(object value) => value is SqlCeParameter p ? mlstItems.IndexOf(p) : -1;

        /// <summary>Names match with or without their @ prefix, ignoring case.</summary>
        public override int IndexOf(string parameterName)
        {
            string strName = Bare(parameterName);
            for (int i = 0; i < mlstItems.Count; i++)
                if (string.Equals(Bare(mlstItems[i].ParameterName), strName, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }

        internal static string Bare(string name)
        {
            if (string.IsNullOrEmpty(name)) return string.Empty;
            return name[0] == '@' || name[0] == ':' || name[0] == '$' ? name.Substring(1) : name;
        }

        public override void Insert(int index, object value) => mlstItems.Insert(index, Cast(value));

        public override void Remove(object value) => mlstItems.Remove(Cast(value));

        public override void RemoveAt(int index) => mlstItems.RemoveAt(index);

        public override void RemoveAt(string parameterName)
        {
            int index = IndexOf(parameterName);
            if (index >= 0) mlstItems.RemoveAt(index);
        }

        protected override DbParameter GetParameter(int index) => mlstItems[index];

        protected override DbParameter GetParameter(string parameterName) => this[parameterName];

        protected override void SetParameter(int index, DbParameter value) => mlstItems[index] = Cast(value);

        protected override void SetParameter(string parameterName, DbParameter value) => this[parameterName] = Cast(value);

        private static SqlCeParameter Cast(object value)
        {
            if (value is SqlCeParameter p) return p;
            throw new InvalidCastException("The collection holds only SqlCeParameter objects.");
        }
    }
}
