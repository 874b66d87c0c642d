// A replacement of the ActiveReports section-report engine: reading the controls' CSS-like style
// strings ("font-size: 9pt; text-align: right"), formatting values through OutputFormat, and the
// plain text of RTF. Written from the program's calls only.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Text;
using GrapeCity.ActiveReports.Document.Section;

namespace GrapeCity.ActiveReports
{
    /// <summary>
    /// Reads CSS-like style strings for the report's drawing code: Parse splits the text on ';' and
    /// then at the first ':', keys names case-insensitively, lets a later declaration of the same
    /// name win, and skips parts with no name. The other readers take one or a few names from that
    /// map and fall back to Arial 10pt regular, left and top alignment, black text or a transparent
    /// background. Lengths are read only in pt, px (0.75 points each) or in (72 points each). Any
    /// other unit, a zero value or a negative value gives the caller's default. FormatValue gives
    /// empty text for null or DBNull. RtfText keeps the visible text of RTF and drops groups such
    /// as the font and colour tables.
    /// </summary>
    internal static class ReportStyle
    {
        internal const string DefaultFamily = "Arial";
        internal const float DefaultSize = 10f;

        /// <summary>The style's declarations by lower-case name; later ones win.</summary>
        internal static Dictionary<string, string> Parse(string style)
        {
            var dic = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            if (string.IsNullOrEmpty(style)) return dic;
            foreach (var part in style.Split(';'))
            {
                int i = part.IndexOf(':');
                if (i <= 0) continue;
                dic[part.Substring(0, i).Trim().ToLowerInvariant()] = part.Substring(i + 1).Trim();
            }
            return dic;
        }

        private static string Get(string style, string name)
            => Parse(style).TryGetValue(name, out var v) ? v : null;

        internal static Font FontOf(string style)
        {
            var d = Parse(style);
            string family = DefaultFamily;
            if (d.TryGetValue("font-family", out var fam) && fam != "inherit" && fam.Length > 0)
                family = fam.Split(',')[0].Trim().Trim('"', '\'');
            float size = DefaultSize;
            if (d.TryGetValue("font-size", out var sz)) size = ParsePoints(sz, DefaultSize);
            var fs = FontStyle.Regular;
            if (d.TryGetValue("font-weight", out var w) && (w == "bold" || w == "bolder" || (int.TryParse(w, out var n) && n >= 600))) fs |= FontStyle.Bold;
            if (d.TryGetValue("font-style", out var st) && (st == "italic" || st == "oblique")) fs |= FontStyle.Italic;
            if (d.TryGetValue("text-decoration", out var td))
            {
                if (td.Contains("underline")) fs |= FontStyle.Underline;
                if (td.Contains("line-through")) fs |= FontStyle.Strikeout;
            }
            return new Font(family, size, fs, GraphicsUnit.Point);
        }

        /// <summary>A CSS length ("9pt", "12px", "0.2in") in points.</summary>
        internal static float ParsePoints(string s, float dflt)
        {
            s = s.Trim().ToLowerInvariant();
            float k = 1f;
            if (s.EndsWith("pt")) s = s.Substring(0, s.Length - 2);
            else if (s.EndsWith("px")) { s = s.Substring(0, s.Length - 2); k = 0.75f; }
            else if (s.EndsWith("in")) { s = s.Substring(0, s.Length - 2); k = 72f; }
            return float.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, out var v) && v > 0 ? v * k : dflt;
        }

        internal static TextAlignment AlignmentOf(string style)
        {
            switch (Get(style, "text-align"))
            {
                case "center": return TextAlignment.Center;
                case "right": return TextAlignment.Right;
                default: return TextAlignment.Left;
            }
        }

        internal static StringAlignment VerticalOf(string style)
        {
            switch (Get(style, "vertical-align"))
            {
                case "middle": return StringAlignment.Center;
                case "bottom": return StringAlignment.Far;
                default: return StringAlignment.Near;
            }
        }

        internal static bool NoWrap(string style) => Get(style, "white-space") == "nowrap";

        internal static Color ColorOf(string style) => ParseColor(Get(style, "color"), Color.Black);
        internal static Color BackColorOf(string style) => ParseColor(Get(style, "background-color"), Color.Transparent);

        internal static Color ParseColor(string s, Color dflt)
        {
            if (string.IsNullOrEmpty(s)) return dflt;
            s = s.Trim();
            try
            {
                if (s.StartsWith("#")) return ColorTranslator.FromHtml(s);
                if (s.StartsWith("rgb", StringComparison.OrdinalIgnoreCase))
                {
                    var parts = s.Substring(s.IndexOf('(') + 1).TrimEnd(')').Split(',');
                    return Color.FromArgb(int.Parse(parts[0].Trim()), int.Parse(parts[1].Trim()), int.Parse(parts[2].Trim()));
                }
                var c = Color.FromName(s);
                return c.IsKnownColor ? c : dflt;
            }
            catch (Exception) { return dflt; }
        }

        /// <summary>The text of a value: OutputFormat applied to values that take a format, empty
        /// for no value.</summary>
        internal static string FormatValue(object value, string format)
        {
            if (value == null || value is DBNull) return string.Empty;
            if (!string.IsNullOrEmpty(format) && value is IFormattable f)
                return f.ToString(format, CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        /// <summary>The plain text of an RTF string (paragraphs as new lines).</summary>
        internal static string RtfText(string rtf)
        {
            if (string.IsNullOrEmpty(rtf)) return string.Empty;
            if (!rtf.TrimStart().StartsWith("{\\rtf")) return rtf;
            var sb = new StringBuilder();
            var skip = new Stack<bool>();
            bool skipping = false;
            int ucSkip = 0;
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') { skip.Push(skipping); continue; }
                if (c == '}') { skipping = skip.Count > 0 && skip.Pop(); continue; }
                if (c == '\r' || c == '\n') continue;
                if (c != '\\')
                {
                    if (ucSkip > 0) { ucSkip--; continue; }
                    if (!skipping) sb.Append(c);
                    continue;
                }
                if (i + 1 >= rtf.Length) break;
                char n = rtf[i + 1];
                if (n == '\\' || n == '{' || n == '}') { if (!skipping) sb.Append(n); i++; continue; }
                if (n == '*') { skipping = true; i++; continue; }
                if (n == '\'')
                {
                    if (i + 3 < rtf.Length && !skipping)
                        sb.Append(Encoding.GetEncoding(1252).GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) }));
                    i += 3;
                    continue;
                }
                int j = i + 1;
                while (j < rtf.Length && char.IsLetter(rtf[j])) j++;
                string word = rtf.Substring(i + 1, j - i - 1);
                int k = j;
                if (k < rtf.Length && (rtf[k] == '-' || char.IsDigit(rtf[k]))) { k++; while (k < rtf.Length && char.IsDigit(rtf[k])) k++; }
                string arg = rtf.Substring(j, k - j);
                if (k < rtf.Length && rtf[k] == ' ') k++;
                i = k - 1;
                if (word.Length == 0) { continue; }
                switch (word)
                {
                    case "fonttbl": case "colortbl": case "stylesheet": case "info": case "pict":
                    case "header": case "footer": case "listtable": case "listoverridetable": case "generator":
                        skipping = true; break;
                    case "par": case "line": if (!skipping) sb.Append('\n'); break;
                    case "tab": if (!skipping) sb.Append('\t'); break;
                    case "u":
                        if (!skipping && int.TryParse(arg, out var u)) sb.Append((char)(u < 0 ? u + 65536 : u));
                        ucSkip = 1;
                        break;
                }
            }
            return sb.ToString().TrimEnd('\n');
        }
    }
}
