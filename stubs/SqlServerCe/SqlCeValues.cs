// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: how values are stored
// in the SQLite file and given back. GUIDs are stored as lowercase text, dates as text
// "yyyy/MM/dd" (midnight) or "yyyy/MM/dd HH:mm:ss[.fff]", which sorts and compares in time order
// and matches the date strings the project's SQL writes; booleans as 1/0.
using System.Globalization;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeValues
    {
        internal const string DateFormat = "yyyy/MM/dd";
        internal const string DateTimeFormat = "yyyy/MM/dd HH:mm:ss";
        internal const string DateTimeMillisecondsFormat = "yyyy/MM/dd HH:mm:ss.fff";

        private static readonly string[] mastrDateFormats = { DateFormat, DateTimeFormat, "yyyy/MM/dd HH:mm:ss.FFFFFFF" };

        /// <summary>The stored text of a date: the time is left out at midnight, milliseconds only when there are some.</summary>
        internal static string FormatDate(DateTime value)
        {
            if (value.TimeOfDay == TimeSpan.Zero) return value.ToString(DateFormat, CultureInfo.InvariantCulture);
            if (value.Millisecond == 0) return value.ToString(DateTimeFormat, CultureInfo.InvariantCulture);
            return value.ToString(DateTimeMillisecondsFormat, CultureInfo.InvariantCulture);
        }

        internal static bool TryParseDate(string text, out DateTime value)
        {
            return DateTime.TryParseExact(text.Trim(), mastrDateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, out value);
        }

        /// <summary>The stored text of a GUID.</summary>
        internal static string FormatGuid(Guid value) => value.ToString("D");

        /// <summary>The .NET type a declared column type stands for, or Nothing for a computed column.</summary>
        internal static Type TypeOfDeclared(string declared)
        {
            if (string.IsNullOrEmpty(declared)) return null;
            string strName = declared;
            int intParen = strName.IndexOf('(');
            if (intParen >= 0) strName = strName.Substring(0, intParen);
            // The first word is the SQL Server Compact type ("MONEY REAL" is MONEY with REAL storage).
            strName = strName.Trim();
            int intSpace = strName.IndexOf(' ');
            if (intSpace > 0) strName = strName.Substring(0, intSpace);
            switch (strName.ToLowerInvariant())
            {
                case "uniqueidentifier": return typeof(Guid);
                case "datetime": return typeof(DateTime);
                case "bit": return typeof(bool);
                case "money": case "numeric": return typeof(decimal);
                case "int": case "integer": return typeof(int);
                case "nvarchar": case "ntext": return typeof(string);
                case "image": return typeof(byte[]);
                default: return null;
            }
        }

        /// <summary>A stored value given back as the declared type's .NET type.</summary>
        internal static object FromStored(object raw, Type type)
        {
            if (raw == null || raw == DBNull.Value) return DBNull.Value;
            return ChangeType(raw, type);
        }

        /// <summary>A computed column's value: whole numbers that fit come back as Int32, as SQL Server Compact's COUNT does.</summary>
        internal static object Computed(object raw)
        {
            if (raw is long lng && lng >= int.MinValue && lng <= int.MaxValue) return (int)lng;
            return raw;
        }

        /// <summary>Converts a value read or computed to the type a typed getter asks for.</summary>
        internal static object ChangeType(object value, Type type)
        {
            if (type.IsInstanceOfType(value)) return value;
            if (type == typeof(Guid))
            {
                if (value is string s) return new Guid(s);
                if (value is byte[] b && b.Length == 16) return new Guid(b);
            }
            else if (type == typeof(DateTime))
            {
                if (value is string s)
                {
                    if (TryParseDate(s, out DateTime d)) return d;
                    return DateTime.Parse(s, CultureInfo.InvariantCulture);
                }
            }
            else if (type == typeof(string))
            {
                if (value is Guid g) return FormatGuid(g);
                if (value is DateTime d) return FormatDate(d);
                if (value is byte[]) throw new InvalidCastException("A binary value cannot be read as a string.");
                return Convert.ToString(value, CultureInfo.InvariantCulture);
            }
            else if (type == typeof(bool))
            {
                if (value is string s) return s == "1" || string.Equals(s, "true", StringComparison.OrdinalIgnoreCase);
            }
            else if (type == typeof(byte[]))
            {
                if (value is string s) return System.Text.Encoding.UTF8.GetBytes(s);
            }
            else if (type == typeof(decimal) && value is double dbl)
            {
                return Convert.ToDecimal(dbl);
            }
            return Convert.ChangeType(value, type, CultureInfo.InvariantCulture);
        }

        /// <summary>A parameter's value as it is bound to SQLite; text given for a GUID or date parameter takes the stored form.</summary>
        internal static object ToStored(object value, bool isGuid, bool isDate)
        {
            if (value == null || value == DBNull.Value) return DBNull.Value;
            switch (value)
            {
                case Guid g: return FormatGuid(g);
                case DateTime d: return FormatDate(d);
                case bool b: return b ? 1L : 0L;
                case decimal m: return (double)m;
                case char c: return c.ToString();
                case Enum e: return Convert.ToInt64(e, CultureInfo.InvariantCulture);
                case string str:
                    if (isGuid && Guid.TryParse(str, out Guid g2)) return FormatGuid(g2);
                    if (isDate && TryParseDate(str, out DateTime d2)) return FormatDate(d2);
                    return str;
                default: return value;
            }
        }
    }
}
