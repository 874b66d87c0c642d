using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;

namespace MivaDex
{
    public static class PredicateExtensions
    {
        /// <summary>
        /// Returns TRUE if the obj is not *NULL* and the provided Predicate matches
        /// </summary>
        /// <typeparam name="T">You'll never guess</typeparam>
        /// <param name="obj">The object to check</param>
        /// <param name="func">A lambda Predicate which performs the desired operation</param>
        /// <returns>TRUE if the obj is not *NULL* and the provided Predicate matches</returns>
        public static bool IsNotNullAnd<T>(this T obj, Predicate<T> func) where T : class
        {
            return obj != null && func(obj);
        }

        /// <summary>
        /// Unlike IsNotNullAnd, obj may be of any type; the predicate runs only when obj is a T, so
        /// a wrong type yields false, not an exception.
        /// </summary>
        public static bool IsOfTypeAnd<T>(this object obj, Predicate<T> func) where T : class
        {
            T typedObj = obj as T;
            return typedObj != null && func(typedObj);            
        }
    }

    public static class IEnumerableExtensions
    {
        /// <summary>
        /// Returns an empty collection if the given collection is *NULL* otherwise simply returns the collection.
        /// </summary>
        /// <typeparam name="T">You'll never guess</typeparam>
        /// <param name="lst">A collection of items</param>
        public static IEnumerable<T> EmptyIfNull<T>(this IEnumerable<T> lst)
        {
            // Lets callers run foreach or LINQ over a possibly null collection without a null
            // check.
            return lst ?? Enumerable.Empty<T>();
        }
    }

    public static class StringExtensions
    {
        public static int AsInteger(this string str)
        {
            // Null and empty both map to 0, so callers can't tell a missing value from a real
            // zero.
            if (string.IsNullOrEmpty(str)) return 0;
            // Invariant culture keeps parsing the same on every machine; non-numeric or
            // out-of-range text still throws FormatException or OverflowException.
            return Convert.ToInt32(str, CultureInfo.InvariantCulture);
        }
    }
}
