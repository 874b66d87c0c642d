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
                SqliteFunction.RegisterFunction(typeof(DateDiffFunction));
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
                case "quarter": case "qq": case "q": return "quarter";
                case "month": case "mm": case "m": return "month";
                case "dayofyear": case "dy": case "y": return "dayofyear";
                case "day": case "dd": case "d": return "day";
                case "week": case "wk": case "ww": return "week";
                case "weekday": case "dw": return "weekday";
                case "hour": case "hh": return "hour";
                case "minute": case "mi": case "n": return "minute";
                case "second": case "ss": case "s": return "second";
                case "millisecond": case "ms": return "millisecond";
                default: throw new SqlCeException("The date part " + part + " is not supported.");
            }
        }

        internal static bool IsNull(object value) => value == null || value == DBNull.Value;

        /// <summary>Week of the year with weeks starting on Sunday and 1 January in week 1.</summary>
        internal static int Week(DateTime date)
        {
            int intOffset = (int)new DateTime(date.Year, 1, 1).DayOfWeek;
            return (date.DayOfYear - 1 + intOffset) / 7 + 1;
        }
    }

    /// <summary>sqlce_datepart(part, date): DATEPART, YEAR, MONTH and DAY.</summary>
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
                case "quarter": return (long)((date.Month + 2) / 3);
                case "month": return (long)date.Month;
                case "dayofyear": return (long)date.DayOfYear;
                case "day": return (long)date.Day;
                case "week": return (long)SqlCeFunctions.Week(date);
                case "weekday": return (long)date.DayOfWeek + 1;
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
                case "quarter": date = date.AddMonths(intNumber * 3); break;
                case "month": date = date.AddMonths(intNumber); break;
                case "week": date = date.AddDays(intNumber * 7.0); break;
                case "dayofyear": case "day": case "weekday": date = date.AddDays(intNumber); break;
                case "hour": date = date.AddHours(intNumber); break;
                case "minute": date = date.AddMinutes(intNumber); break;
                case "second": date = date.AddSeconds(intNumber); break;
                default: date = date.AddMilliseconds(intNumber); break;
            }
            return SqlCeValues.FormatDate(date);
        }
    }

    /// <summary>sqlce_datediff(part, start, end): DATEDIFF, the number of part boundaries crossed.</summary>
    [SqliteFunction(Name = "sqlce_datediff", Arguments = 3, FuncType = FunctionType.Scalar)]
    internal sealed class DateDiffFunction : SqliteFunction
    {
        public override object Invoke(object[] args)
        {
            if (SqlCeFunctions.IsNull(args[1]) || SqlCeFunctions.IsNull(args[2])) return DBNull.Value;
            DateTime start = SqlCeFunctions.ToDate(args[1]);
            DateTime finish = SqlCeFunctions.ToDate(args[2]);
            switch (SqlCeFunctions.Part(args[0]))
            {
                case "year": return (long)(finish.Year - start.Year);
                case "quarter": return (long)((finish.Year - start.Year) * 4 + (finish.Month - 1) / 3 - (start.Month - 1) / 3);
                case "month": return (long)((finish.Year - start.Year) * 12 + finish.Month - start.Month);
                case "week":
                    return (long)((finish.Date.AddDays(-(int)finish.DayOfWeek) - start.Date.AddDays(-(int)start.DayOfWeek)).Days / 7);
                case "dayofyear": case "day": case "weekday": return (long)(finish.Date - start.Date).Days;
                case "hour": return Ticks(start, finish, TimeSpan.TicksPerHour);
                case "minute": return Ticks(start, finish, TimeSpan.TicksPerMinute);
                case "second": return Ticks(start, finish, TimeSpan.TicksPerSecond);
                default: return Ticks(start, finish, TimeSpan.TicksPerMillisecond);
            }
        }

        private static long Ticks(DateTime start, DateTime finish, long unit)
        {
            return finish.Ticks / unit - start.Ticks / unit;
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
