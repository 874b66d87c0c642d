// A replacement of the ActiveReports section-report engine: reading the records of a report's
// DataSource (lists and arrays of objects, IEnumerable, DataTable, DataView, DataSet with
// DataMember) and the value of a field by name. Written from the program's calls only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Reflection;

namespace GrapeCity.ActiveReports
{
    /// <summary>
    /// Gathers a report's records into one list: a DataSet gives its named table or else its first,
    /// a DataTable its rows not marked Deleted, a DataView its rows, any other non-string
    /// IEnumerable its items, and any other object one record. Field values are read through
    /// getters made once per row type and field name and cached, misses included: a DataRow column,
    /// else a public instance property or field matched ignoring case. A dotted name falls back to
    /// the part after its last dot, and Column caches each field's values for all rows.
    /// </summary>
    internal sealed class DataRows
    {
        private readonly List<object> mlstRows = new List<object>();
        private readonly Type mtypElement;
        private readonly DataTable mtbl;
        private readonly Dictionary<(Type, string), Func<object, object>> mdicGetters = new Dictionary<(Type, string), Func<object, object>>();

        internal int Count => mlstRows.Count;

        private DataRows(Type element, DataTable table)
        {
            mtypElement = element; mtbl = table;
        }

        /// <summary>The records of a data source; Nothing gives Nothing (a report with no data).</summary>
        internal static DataRows From(object source, string member)
        {
            if (source == null) return null;
            if (source is DataSet ds)
                source = !string.IsNullOrEmpty(member) && ds.Tables.Contains(member) ? ds.Tables[member] : ds.Tables[0];
            if (source is DataTable tbl)
            {
                var rows = new DataRows(null, tbl);
                foreach (DataRow r in tbl.Rows)
                    if (r.RowState != DataRowState.Deleted) rows.mlstRows.Add(r);
                return rows;
            }
            if (source is DataView dv)
            {
                var rows = new DataRows(null, dv.Table);
                foreach (DataRowView r in dv) rows.mlstRows.Add(r.Row);
                return rows;
            }
            if (source is IEnumerable en && !(source is string))
            {
                var rows = new DataRows(ElementType(source.GetType()), null);
                foreach (var o in en) rows.mlstRows.Add(o is DataRowView v ? v.Row : o);
                return rows;
            }
            var one = new DataRows(source.GetType(), null);
            one.mlstRows.Add(source);
            return one;
        }

        private static Type ElementType(Type t)
        {
            if (t.IsArray) return t.GetElementType();
            foreach (var i in t.GetInterfaces())
                if (i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IEnumerable<>)) return i.GetGenericArguments()[0];
            return typeof(object);
        }

        /// <summary>The field names the records offer (columns, or public properties and fields).</summary>
        internal IEnumerable<string> FieldNames()
        {
            if (mtbl != null)
            {
                foreach (DataColumn c in mtbl.Columns) yield return c.ColumnName;
                yield break;
            }
            var t = mtypElement;
            if ((t == null || t == typeof(object) || t.IsInterface) && mlstRows.Count > 0 && mlstRows[0] != null) t = mlstRows[0].GetType();
            if (t == null || t == typeof(object)) yield break;
            foreach (var p in t.GetProperties(BindingFlags.Public | BindingFlags.Instance))
                if (p.GetIndexParameters().Length == 0) yield return p.Name;
            foreach (var f in t.GetFields(BindingFlags.Public | BindingFlags.Instance)) yield return f.Name;
        }

        private readonly Dictionary<string, object[]> mdicColumns = new Dictionary<string, object[]>(StringComparer.OrdinalIgnoreCase);

        /// <summary>The field's values for every row, read once (totals go over them many times).</summary>
        internal object[] Column(string field)
        {
            if (mdicColumns.TryGetValue(field, out var col)) return col;
            col = new object[mlstRows.Count];
            for (int i = 0; i < col.Length; i++) col[i] = Get(i, field);
            mdicColumns[field] = col;
            return col;
        }

        internal bool Has(string field) => Getter(RowType(), field) != null;

        private Type RowType()
        {
            if (mtbl != null) return typeof(DataRow);
            if (mlstRows.Count > 0 && mlstRows[0] != null) return mlstRows[0].GetType();
            return mtypElement;
        }

        /// <summary>The raw value of the field in the row (DBNull stays DBNull); Nothing when the
        /// row has no such field.</summary>
        internal object Get(int row, string field)
        {
            if (row < 0 || row >= mlstRows.Count || string.IsNullOrEmpty(field)) return null;
            var o = mlstRows[row];
            if (o == null) return null;
            var g = Getter(o.GetType(), field);
            return g?.Invoke(o);
        }

        private Func<object, object> Getter(Type t, string field)
        {
            if (t == null || string.IsNullOrEmpty(field)) return null;
            if (mdicGetters.TryGetValue((t, field), out var g)) return g;
            g = MakeGetter(t, field);
            // A dotted name ("tmpGJ.TransactionDate") names a column of a joined table.
            if (g == null && field.Contains(".")) g = MakeGetter(t, field.Substring(field.LastIndexOf('.') + 1));
            mdicGetters[(t, field)] = g;
            return g;
        }

        private Func<object, object> MakeGetter(Type t, string field)
        {
            if (typeof(DataRow).IsAssignableFrom(t))
            {
                var tbl = mtbl;
                if (tbl != null && !tbl.Columns.Contains(field)) return null;
                return o => { var r = (DataRow)o; return r.Table.Columns.Contains(field) ? r[field] : null; };
            }
            const BindingFlags bf = BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase;
            PropertyInfo p = null;
            try { p = t.GetProperty(field, bf); }
            catch (AmbiguousMatchException) { p = t.GetProperty(field, BindingFlags.Public | BindingFlags.Instance); }
            if (p != null && p.GetIndexParameters().Length == 0 && p.CanRead) return o => p.GetValue(o, null);
            var f = t.GetField(field, bf);
            if (f != null) return o => f.GetValue(o);
            return null;
        }
    }
}
