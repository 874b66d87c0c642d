// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: the SQL Server Compact
// functions SQLite lacks, written in .NET and registered with every connection. The translation
// layer (SqlCeDialect) calls them under their sqlce_ names. SUM adds in Decimal, so money totals
// come out exact, as SQL Server Compact's money type gives them.
using System.Globalization;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeFunctions
    {
        private static readonly object mobjLock = new object();
        private static bool mblnRegistered;

        /// <summary>Registers the functions once, before the first connection opens.</summary>
        internal static void Register()
        {
            lock (mobjLock)
            {
                if (mblnRegistered) return;
                SqliteFunction.RegisterFunction(typeof(DatePartFunction));
                SqliteFunction.RegisterFunction(typeof(DateAddFunction));
                SqliteFunction.RegisterFunction(typeof(DecimalSumFunction));
                mblnRegistered = true;
            }
        }

        internal static DateTime ToDate(object value)
        {
            return (DateTime)SqlCeValues.ChangeType(value, typeof(DateTime));
        }

        /// <summary>The date part names SQL Server accepts, with their abbreviations, reduced to one name.</summary>
        internal static string Part(object part)
        {
            switch (Convert.ToString(part, CultureInfo.InvariantCulture).Trim().ToLowerInvariant())
            {
                case "year": case "yy": case "yyyy": return "year";
                case "month": case "mm": case "m": return "month";
                case "day": case "dd": case "d": return "day";
                case "hour": case "hh": return "hour";
                case "minute": case "mi": case "n": return "minute";
                case "second": case "ss": case "s": return "second";
                case "millisecond": case "ms": return "millisecond";
                default: throw new SqlCeException("The date part " + part + " is not supported.");
            }
        }

        internal static bool IsNull(object value) => value == null || value == DBNull.Value;
    }

    /// <summary>sqlce_datepart(part, date): DATEPART.</summary>
    [SqliteFunction(Name = "sqlce_datepart", Arguments = 2, FuncType = FunctionType.Scalar)]
    internal sealed class DatePartFunction : SqliteFunction
    {
        public override object Invoke(object[] args)
        {
            if (SqlCeFunctions.IsNull(args[1])) return DBNull.Value;
            DateTime date = SqlCeFunctions.ToDate(args[1]);
            switch (SqlCeFunctions.Part(args[0]))
            {
                case "year": return (long)date.Year;
                case "month": return (long)date.Month;
                case "day": return (long)date.Day;
                case "hour": return (long)date.Hour;
                case "minute": return (long)date.Minute;
                case "second": return (long)date.Second;
                default: return (long)date.Millisecond;
            }
        }
    }

    /// <summary>sqlce_dateadd(part, number, date): DATEADD; the result is a date in its stored form.</summary>
    [SqliteFunction(Name = "sqlce_dateadd", Arguments = 3, FuncType = FunctionType.Scalar)]
    internal sealed class DateAddFunction : SqliteFunction
    {
        public override object Invoke(object[] args)
        {
            if (SqlCeFunctions.IsNull(args[1]) || SqlCeFunctions.IsNull(args[2])) return DBNull.Value;
            DateTime date = SqlCeFunctions.ToDate(args[2]);
            // SQL Server takes the whole part of the number.
            int intNumber = (int)Math.Truncate(Convert.ToDouble(args[1], CultureInfo.InvariantCulture));
            switch (SqlCeFunctions.Part(args[0]))
            {
                case "year": date = date.AddYears(intNumber); break;
                case "month": date = date.AddMonths(intNumber); break;
                case "day": date = date.AddDays(intNumber); break;
                case "hour": date = date.AddHours(intNumber); break;
                case "minute": date = date.AddMinutes(intNumber); break;
                case "second": date = date.AddSeconds(intNumber); break;
                default: date = date.AddMilliseconds(intNumber); break;
            }
            return SqlCeValues.FormatDate(date);
        }
    }

    /// <summary>
    /// SUM in Decimal: whole numbers give a whole number, anything else the exact decimal total
    /// (each stored value taken at its 15 significant digits), and no rows or only NULLs give NULL.
    /// </summary>
    [SqliteFunction(Name = "sum", Arguments = 1, FuncType = FunctionType.Aggregate)]
    internal sealed class DecimalSumFunction : SqliteFunction
    {
        private sealed class Total
        {
            public decimal Sum;
            public bool Fractional;
        }

        public override void Step(object[] args, int stepNumber, ref object contextData)
        {
            object value = args[0];
            if (SqlCeFunctions.IsNull(value)) return;
            var total = contextData as Total;
            if (total == null) contextData = total = new Total();
            switch (value)
            {
                case long lng:
                    total.Sum += lng;
                    break;
                case double dbl:
                    total.Sum += Convert.ToDecimal(dbl);
                    total.Fractional = true;
                    break;
                default:
                    decimal.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, out decimal parsed);
                    total.Sum += parsed;
                    total.Fractional = true;
                    break;
            }
        }

        public override object Final(object contextData)
        {
            var total = contextData as Total;
            if (total == null) return DBNull.Value;
            if (!total.Fractional && total.Sum >= long.MinValue && total.Sum <= long.MaxValue) return (long)total.Sum;
            return (double)total.Sum;
        }
    }
}
