// Replacement of SQL Server Compact (System.Data.SqlServerCe) over SQLite: the translation layer.
// It carries the pieces of SQL Server Compact's dialect that the project's SQL and LINQ to SQL send
// over to SQLite, token by token, without parsing whole statements:
//   SELECT TOP(n) / TOP n        -> LIMIT n at the end of that SELECT
//   CONVERT(type, x), LEN(x)     -> CAST(x AS ...), LENGTH(RTRIM(x))
//   DATEPART(part, x), DATEADD   -> the sqlce_ functions of SqlCeFunctions
//   'yyyy/MM/dd 00:00:00'        -> 'yyyy/MM/dd' (the stored form of a date at midnight)
//   quoted GUIDs                 -> lowercase text (the stored form of a GUID)
//   ? and @name parameters       -> named SQLite parameters
//   UPDATE [T] SET [T].[Col] = x -> UPDATE [T] SET [Col] = x
//   SELECT T.[Col] ... ORDER BY Col -> ORDER BY T.[Col] (SQL Server orders by the output column)
//   OUTER APPLY (SELECT TOP (1) ...) AS [t2] -> a scalar subquery for each [t2].[Col] used
//   DDL: NVARCHAR/NTEXT/UNIQUEIDENTIFIER columns compare ignoring case, as in SQL Server Compact;
//   MONEY/NUMERIC columns store real numbers ("MONEY REAL"), so whole amounts do not turn into
//   integers that divide as integers; INT IDENTITY -> INTEGER row id; ALTER TABLE ADD CONSTRAINT
//   ... FOREIGN KEY, which SQLite has no statement for, edits the table's stored definition;
//   ALTER TABLE DROP CONSTRAINT makes the table again without it, keeping its rows.
// Declared column types are kept as written, so SqlCeDataReader maps each column back to its type.
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeDialect
    {
        internal sealed class Placeholder
        {
            public string Name;
            public string BoundName;
            public bool Positional;
        }

        internal sealed class Statement
        {
            public string Sql;
            public readonly List<Placeholder> Placeholders = new List<Placeholder>();
            /// <summary>Work done in place of running Sql, for DDL SQLite has no statement for.</summary>
            public Action<SqlCeCommand> Special;
            public bool ChangesNoRows;
        }

        private enum Kind { Space, Word, Quoted, String, Number, Parameter, Positional, Punct, Raw }

        private struct Token
        {
            public Kind Kind;
            public string Text;
            public Token(Kind kind, string text) { Kind = kind; Text = text; }
            public bool Is(string punct) => Kind == Kind.Punct && Text == punct;
            public bool IsWord(string word) => Kind == Kind.Word && string.Equals(Text, word, StringComparison.OrdinalIgnoreCase);
            public override string ToString() => Text;
        }

        /// <summary>Connection settings SQL Server Compact behaves by: foreign keys enforced, waits on a locked file.</summary>
        internal static void Prepare(SqliteConnection connection)
        {
            using (var cmd = new SqliteCommand("PRAGMA foreign_keys = ON; PRAGMA busy_timeout = 10000;", connection))
                cmd.ExecuteNonQuery();
        }

        internal static Statement Translate(string sql)
        {
            List<Token> tokens = Tokenize(sql);
            var statement = new Statement();
            List<Token> words = tokens.FindAll(t => t.Kind != Kind.Space);
            string strFirst = words.Count > 0 ? words[0].Text.ToUpperInvariant() : string.Empty;
            string strSecond = words.Count > 1 ? words[1].Text.ToUpperInvariant() : string.Empty;
            bool blnDdl = strFirst == "CREATE" || strFirst == "ALTER" || strFirst == "DROP";
            statement.ChangesNoRows = blnDdl;

            if (strFirst == "ALTER" && strSecond == "TABLE" && words.Count > 5)
            {
                if (TranslateAlterConstraint(tokens, words, statement)) return statement;
            }
            if (strFirst == "UPDATE") StripSetQualifiers(tokens);
            if (strFirst == "SELECT")
            {
                InlineOuterApply(tokens);
                QualifyOrderByNames(tokens);
            }

            bool blnColumnDefinitions = blnDdl && (strSecond == "TABLE");
            var translator = new Translator(tokens, statement, blnColumnDefinitions);
            statement.Sql = Join(translator.Rewrite(0, tokens.Count));
            return statement;
        }

        /// <summary>
        /// UPDATE [T] SET [T].[Col] = ...: SQLite takes only the bare column name on the left of
        /// each assignment, so the table before the dot is dropped there.
        /// </summary>
        private static void StripSetQualifiers(List<Token> tokens)
        {
            int intDepth = 0;
            bool blnInSet = false;
            for (int i = 0; i < tokens.Count; i++)
            {
                Token token = tokens[i];
                if (token.Is("(")) { intDepth++; continue; }
                if (token.Is(")")) { intDepth--; continue; }
                if (intDepth != 0) continue;
                if (token.IsWord("SET")) blnInSet = true;
                else if (token.IsWord("WHERE") || token.IsWord("FROM")) blnInSet = false;
                if (!blnInSet || !(token.IsWord("SET") || token.Is(","))) continue;
                int intTable = NextSignificant(tokens, i + 1);
                if (intTable < 0 || intTable + 2 >= tokens.Count || !tokens[intTable + 1].Is(".")) continue;
                if (tokens[intTable].Kind != Kind.Quoted && tokens[intTable].Kind != Kind.Word) continue;
                int intEquals = NextSignificant(tokens, intTable + 3);
                if (intEquals < 0 || !tokens[intEquals].Is("=")) continue;
                tokens.RemoveRange(intTable, 2);
            }
        }

        /// <summary>
        /// OUTER APPLY (SELECT TOP (1) [t1].[Col], ... FROM ...) AS [t2], as LINQ to SQL writes a
        /// FirstOrDefault inside a projection: SQLite has no APPLY. A subquery that gives at most one
        /// row (TOP 1, or aggregates alone) gives, for each outer row, what one scalar subquery per
        /// column gives, NULL where it finds no row; so each [t2].[Col] becomes
        /// (SELECT TOP (1) [t1].[Col] FROM ...) and the clause goes. Other APPLYs stay as written.
        /// </summary>
        private static void InlineOuterApply(List<Token> tokens)
        {
            for (int i = 0; i < tokens.Count; i++)
            {
                if (!tokens[i].IsWord("OUTER")) continue;
                int intApply = NextSignificant(tokens, i + 1);
                if (intApply < 0 || !tokens[intApply].IsWord("APPLY")) continue;
                int intOpen = NextSignificant(tokens, intApply + 1);
                if (intOpen < 0 || !tokens[intOpen].Is("(")) continue;
                int intClose = Match(tokens, intOpen, tokens.Count);
                int intAlias = NextSignificant(tokens, intClose + 1);
                if (intAlias >= 0 && tokens[intAlias].IsWord("AS")) intAlias = NextSignificant(tokens, intAlias + 1);
                if (intAlias < 0 || tokens[intAlias].Kind != Kind.Quoted && tokens[intAlias].Kind != Kind.Word) continue;
                Dictionary<string, List<Token>> dctColumns = SingleRowColumns(tokens, intOpen + 1, intClose);
                if (dctColumns == null) continue;
                string strAlias = Unquote(tokens[intAlias].Text);
                tokens.RemoveRange(i, intAlias + 1 - i);
                for (int j = 0; j + 2 < tokens.Count; j++)
                {
                    if (tokens[j].Kind != Kind.Quoted && tokens[j].Kind != Kind.Word || !tokens[j + 1].Is(".")) continue;
                    if (!string.Equals(Unquote(tokens[j].Text), strAlias, StringComparison.OrdinalIgnoreCase)) continue;
                    if (!dctColumns.TryGetValue(Unquote(tokens[j + 2].Text), out List<Token> subquery)) continue;
                    tokens.RemoveRange(j, 3);
                    tokens.InsertRange(j, subquery);
                    j += subquery.Count - 1;
                }
                // Copies of an APPLY nested in this one may now stand before i.
                i = -1;
            }
        }

        /// <summary>
        /// For the subquery SELECT [DISTINCT] [TOP (1)] items FROM ... in tokens [start, end), when it
        /// gives at most one row, each output column's name with the scalar subquery that gives that
        /// column alone, in parentheses; Nothing for any other subquery.
        /// </summary>
        private static Dictionary<string, List<Token>> SingleRowColumns(List<Token> tokens, int start, int end)
        {
            int intSelect = NextSignificant(tokens, start, end);
            if (intSelect < 0 || !tokens[intSelect].IsWord("SELECT")) return null;
            int intItems = NextSignificant(tokens, intSelect + 1, end);
            if (intItems >= 0 && tokens[intItems].IsWord("DISTINCT")) intItems = NextSignificant(tokens, intItems + 1, end);
            bool blnTopOne = false;
            if (intItems >= 0 && tokens[intItems].IsWord("TOP"))
            {
                int k = NextSignificant(tokens, intItems + 1, end);
                if (k < 0) return null;
                int intAfter = tokens[k].Is("(") ? Match(tokens, k, end) + 1 : k + 1;
                blnTopOne = Join(tokens.GetRange(k, intAfter - k)).Replace(" ", "").Trim('(', ')') == "1";
                if (!blnTopOne) return null;
                intItems = NextSignificant(tokens, intAfter, end);
            }
            if (intItems < 0) return null;
            var items = new List<List<Token>>();
            var current = new List<Token>();
            int intDepth = 0, intFrom = -1;
            for (int i = intItems; i < end; i++)
            {
                Token token = tokens[i];
                if (token.Is("(")) intDepth++;
                else if (token.Is(")")) intDepth--;
                else if (intDepth == 0 && intFrom < 0 && token.IsWord("FROM")) intFrom = i;
                else if (intDepth == 0 && (token.IsWord("UNION") || token.IsWord("EXCEPT") || token.IsWord("INTERSECT"))) return null;
                else if (intDepth == 0 && !blnTopOne && token.IsWord("GROUP")) return null;
                if (intFrom >= 0) continue;
                if (intDepth == 0 && token.Is(",")) { items.Add(current); current = new List<Token>(); }
                else current.Add(token);
            }
            if (intFrom < 0) return null;
            items.Add(current);
            var dctColumns = new Dictionary<string, List<Token>>(StringComparer.OrdinalIgnoreCase);
            foreach (List<Token> item in items)
            {
                List<Token> words = item.FindAll(t => t.Kind != Kind.Space);
                if (words.Count == 0) return null;
                if (!blnTopOne && !(words.Count > 1 && words[1].Is("(") && mhstAggregates.Contains(words[0].Text))) return null;
                int intAs = item.FindLastIndex(t => t.IsWord("AS"));
                Token name = words[words.Count - 1];
                if (name.Kind != Kind.Quoted && name.Kind != Kind.Word) continue;
                var subquery = new List<Token> { new Token(Kind.Punct, "(") };
                subquery.AddRange(tokens.GetRange(intSelect, intItems - intSelect));
                subquery.AddRange(intAs >= 0 && words[words.Count - 2].IsWord("AS") ? item.GetRange(0, intAs) : item);
                subquery.Add(new Token(Kind.Space, " "));
                subquery.AddRange(tokens.GetRange(intFrom, end - intFrom));
                subquery.Add(new Token(Kind.Punct, ")"));
                dctColumns[Unquote(name.Text)] = subquery;
            }
            return dctColumns;
        }

        /// <summary>
        /// SELECT T.[Col] ... ORDER BY Col: SQL Server takes the bare name as the output column
        /// T.[Col]; SQLite looks it up among the tables and finds it ambiguous when two of them have
        /// it. Such a name in the outer ORDER BY is qualified as in the select list.
        /// </summary>
        private static void QualifyOrderByNames(List<Token> tokens)
        {
            int intDepth = 0, intFrom = -1, intOrder = -1;
            for (int i = 0; i < tokens.Count; i++)
            {
                if (tokens[i].Is("(")) intDepth++;
                else if (tokens[i].Is(")")) intDepth--;
                else if (intDepth != 0) continue;
                else if (tokens[i].IsWord("UNION") || tokens[i].IsWord("EXCEPT") || tokens[i].IsWord("INTERSECT")) return;
                else if (tokens[i].IsWord("FROM") && intFrom < 0) intFrom = i;
                else if (tokens[i].IsWord("ORDER") && intFrom >= 0) intOrder = i;
            }
            if (intFrom < 0 || intOrder < 0) return;
            var dctColumns = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (List<Token> item in SplitList(tokens, NextSignificant(tokens, 0) + 1, intFrom))
            {
                if (item.Count == 3 && item[1].Is(".") && item[2].Kind != Kind.Punct)
                {
                    string strName = Unquote(item[2].Text);
                    dctColumns[strName] = dctColumns.ContainsKey(strName) ? null : item[0].Text + "." + item[2].Text;
                }
            }
            if (dctColumns.Count == 0) return;
            int intBy = NextSignificant(tokens, intOrder + 1);
            if (intBy < 0 || !tokens[intBy].IsWord("BY")) return;
            int intEnd = tokens.FindIndex(intBy, t => t.Is(";"));
            if (intEnd < 0) intEnd = tokens.Count;
            intDepth = 0;
            bool blnItemStart = true;
            for (int i = intBy + 1; i < intEnd; i++)
            {
                Token token = tokens[i];
                if (token.Kind == Kind.Space) continue;
                if (token.Is("(")) intDepth++;
                else if (token.Is(")")) intDepth--;
                if (intDepth == 0 && token.Is(",")) { blnItemStart = true; continue; }
                if (blnItemStart && intDepth == 0 && (token.Kind == Kind.Word || token.Kind == Kind.Quoted))
                {
                    int intNext = NextSignificant(tokens, i + 1, intEnd);
                    bool blnAlone = intNext < 0 || tokens[intNext].Is(",") || tokens[intNext].IsWord("ASC") || tokens[intNext].IsWord("DESC");
                    if (blnAlone && dctColumns.TryGetValue(Unquote(token.Text), out string strQualified) && strQualified != null)
                        tokens[i] = new Token(Kind.Raw, strQualified);
                }
                blnItemStart = false;
            }
        }

        /// <summary>The comma-separated items of tokens [start, end) at depth 0, without spaces; a leading DISTINCT or TOP is skipped.</summary>
        private static List<List<Token>> SplitList(List<Token> tokens, int start, int end)
        {
            var items = new List<List<Token>>();
            var current = new List<Token>();
            int intDepth = 0;
            for (int i = start; i < end; i++)
            {
                Token token = tokens[i];
                if (token.Kind == Kind.Space) continue;
                if (token.Is("(")) intDepth++;
                else if (token.Is(")")) intDepth--;
                if (intDepth == 0 && token.Is(","))
                {
                    items.Add(current);
                    current = new List<Token>();
                    continue;
                }
                current.Add(token);
            }
            items.Add(current);
            if (items[0].Count > 0 && (items[0][0].IsWord("DISTINCT") || items[0][0].IsWord("ALL"))) items[0].RemoveAt(0);
            if (items[0].Count > 0 && items[0][0].IsWord("TOP"))
            {
                // TOP n or TOP (n)
                int intSkip = items[0].Count > 1 && items[0][1].Is("(") ? items[0].FindIndex(t => t.Is(")")) + 1 : 2;
                items[0].RemoveRange(0, Math.Min(intSkip, items[0].Count));
            }
            return items;
        }

        #region ALTER TABLE ... ADD CONSTRAINT / DROP CONSTRAINT

        private static bool TranslateAlterConstraint(List<Token> tokens, List<Token> words, Statement statement)
        {
            string strTable = words[2].Text;
            if (words[3].IsWord("DROP") && words[4].IsWord("CONSTRAINT"))
            {
                string strConstraint = Unquote(words[5].Text);
                statement.Special = cmd => EditTable(cmd, strTable, sqlTable => RemoveConstraint(sqlTable, strConstraint), true);
                return true;
            }
            if (!words[3].IsWord("ADD") || !words[4].IsWord("CONSTRAINT") || words.Count <= 6 || !words[6].IsWord("FOREIGN"))
                return false;
            int intStart = tokens.IndexOf(words[4]);
            string strClause = Join(tokens.GetRange(intStart, tokens.Count - intStart)).Trim().TrimEnd(';').Trim();
            statement.Special = cmd => EditTable(cmd, strTable, sqlTable =>
            {
                int intEnd = sqlTable.LastIndexOf(')');
                return sqlTable.Substring(0, intEnd).TrimEnd() + ", " + strClause + ")";
            });
            return true;
        }

        /// <summary>
        /// The stored table definition without its table constraint CONSTRAINT [name] ... and the
        /// comma before it; the clause runs to the next comma or the table's closing parenthesis.
        /// </summary>
        private static string RemoveConstraint(string sqlTable, string name)
        {
            List<Token> tokens = Tokenize(sqlTable);
            int intDepth = 0, intComma = -1;
            for (int i = 0; i < tokens.Count; i++)
            {
                if (tokens[i].Is("(")) intDepth++;
                else if (tokens[i].Is(")")) intDepth--;
                else if (intDepth == 1 && tokens[i].Is(",")) intComma = i;
                else if (intDepth == 1 && tokens[i].IsWord("CONSTRAINT") && intComma >= 0 && NextSignificant(tokens, intComma + 1) == i)
                {
                    int intName = NextSignificant(tokens, i + 1);
                    if (intName < 0 || !string.Equals(Unquote(tokens[intName].Text), name, StringComparison.OrdinalIgnoreCase)) continue;
                    int intEnd = intName + 1, intInner = 0;
                    for (; intEnd < tokens.Count; intEnd++)
                    {
                        if (tokens[intEnd].Is("(")) intInner++;
                        else if (tokens[intEnd].Is(")") && intInner-- == 0) break;
                        else if (tokens[intEnd].Is(",") && intInner == 0) break;
                    }
                    tokens.RemoveRange(intComma, intEnd - intComma);
                    return Join(tokens);
                }
            }
            throw new SqlCeException("The constraint does not exist. [ " + name + " ]");
        }

        /// <summary>
        /// Changes a table's stored definition in place, as SQLite's documentation describes for
        /// constraint changes that leave the stored rows as they are, or, with rebuild, makes the
        /// table again under the new definition (RebuildTable). The change is made under a
        /// savepoint: if the new definition does not load, or existing rows break the added foreign
        /// key, it is rolled back and refused.
        /// </summary>
        private static void EditTable(SqlCeCommand cmd, string table, Func<string, string> edit, bool rebuild = false)
        {
            string strTable = Unquote(table);
            object[] row = cmd.InnerRow("SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name = @n COLLATE NOCASE", strTable);
            if (row == null)
                throw new SqlCeException("The specified table does not exist. [ " + strTable + " ]");
            string strName = (string)row[0];
            cmd.InnerNonQuery("SAVEPOINT sqlce_edit_table");
            try
            {
                if (rebuild) RebuildTable(cmd, strName, edit((string)row[1]));
                else WriteTableSql(cmd, strName, edit((string)row[1]));
                // Reading the table loads the new definition.
                cmd.InnerNonQuery("SELECT * FROM [" + strName + "] LIMIT 0");
                if (cmd.InnerRow("PRAGMA foreign_key_check([" + strName + "])") != null)
                    throw new SqlCeException("The constraint cannot be added: rows of " + strName + " do not satisfy it.");
                cmd.InnerNonQuery("RELEASE sqlce_edit_table");
            }
            catch
            {
                cmd.InnerNonQuery("ROLLBACK TO sqlce_edit_table");
                cmd.InnerNonQuery("RELEASE sqlce_edit_table");
                throw;
            }
        }

        /// <summary>
        /// Makes a table again under a new definition, for changes the stored definition alone cannot
        /// carry (a UNIQUE or PRIMARY KEY constraint has its own index). The rows wait in a temporary
        /// copy while the table is dropped and created again under its own name, so the foreign keys
        /// of other tables still point at it; they are deferred meanwhile, and the rows coming back
        /// answer for the ones that left. The table's indexes, triggers and identity counter are
        /// made again as they were.
        /// </summary>
        private static void RebuildTable(SqlCeCommand cmd, string name, string sql)
        {
            string strTable = "[" + name + "]";
            string strOthers = cmd.InnerScalar("SELECT group_concat(sql, '; ') FROM sqlite_master WHERE tbl_name = @n AND type IN ('index', 'trigger') AND sql IS NOT NULL", name) as string;
            object objSequence = cmd.InnerRow("SELECT 1 FROM sqlite_master WHERE name = 'sqlite_sequence'") == null ? null
                : cmd.InnerScalar("SELECT seq FROM sqlite_sequence WHERE name = @n", name);
            object objDeferred = cmd.InnerScalar("PRAGMA defer_foreign_keys");
            cmd.InnerNonQuery("PRAGMA defer_foreign_keys = ON");
            try
            {
                cmd.InnerNonQuery("CREATE TEMP TABLE [sqlce_rebuild] AS SELECT * FROM " + strTable);
                cmd.InnerNonQuery("DROP TABLE main." + strTable);
                cmd.InnerNonQuery(sql);
                cmd.InnerNonQuery("INSERT INTO main." + strTable + " SELECT * FROM temp.[sqlce_rebuild]");
                cmd.InnerNonQuery("DROP TABLE temp.[sqlce_rebuild]");
                if (!string.IsNullOrEmpty(strOthers)) cmd.InnerNonQuery(strOthers);
                if (objSequence != null)
                {
                    cmd.InnerNonQuery("DELETE FROM sqlite_sequence WHERE name = @n", name);
                    cmd.InnerNonQuery("INSERT INTO sqlite_sequence (name, seq) VALUES (@n, @s)", name, objSequence);
                }
            }
            finally
            {
                cmd.InnerNonQuery("PRAGMA defer_foreign_keys = " + Convert.ToInt64(objDeferred, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture));
            }
        }

        private static void WriteTableSql(SqlCeCommand cmd, string name, string sql)
        {
            long lngVersion = Convert.ToInt64(cmd.InnerScalar("PRAGMA schema_version"), CultureInfo.InvariantCulture);
            cmd.InnerNonQuery("PRAGMA writable_schema = ON");
            try
            {
                cmd.InnerNonQuery("UPDATE sqlite_master SET sql = @s WHERE type = 'table' AND name = @n", sql, name);
                cmd.InnerNonQuery("PRAGMA schema_version = " + (lngVersion + 1).ToString(CultureInfo.InvariantCulture));
            }
            finally
            {
                cmd.InnerNonQuery("PRAGMA writable_schema = OFF");
            }
        }

        #endregion

        #region Rewriting

        private static readonly Regex mrgxDate = new Regex(@"^\d{4}/\d{2}/\d{2}( \d{2}:\d{2}:\d{2}(\.\d{1,7})?)?$", RegexOptions.CultureInvariant);
        private static readonly Regex mrgxGuid = new Regex(@"^\{?[0-9a-fA-F]{8}-[0-9a-fA-F]{4}-[0-9a-fA-F]{4}-[0-9a-fA-F]{4}-[0-9a-fA-F]{12}\}?$", RegexOptions.CultureInvariant);
        private static readonly HashSet<string> mhstTextTypes = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "NVARCHAR", "NTEXT", "UNIQUEIDENTIFIER" };
        private static readonly HashSet<string> mhstDecimalTypes = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "MONEY", "NUMERIC" };
        private static readonly HashSet<string> mhstAggregates = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "COUNT", "COUNT_BIG", "SUM", "MIN", "MAX", "AVG" };
        private static readonly HashSet<string> mhstIntegerTypes = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "INT", "INTEGER" };

        private sealed class Translator
        {
            private readonly List<Token> mlstTokens;
            private readonly Statement mobjStatement;
            private readonly bool mblnColumnDefinitions;
            private int mintPositional;

            public Translator(List<Token> tokens, Statement statement, bool columnDefinitions)
            {
                mlstTokens = tokens;
                mobjStatement = statement;
                mblnColumnDefinitions = columnDefinitions;
            }

            /// <summary>Rewrites tokens [start, end), one level of parentheses; inner levels recurse.</summary>
            public List<Token> Rewrite(int start, int end)
            {
                var output = new List<Token>();
                string strLimit = null;
                int i = start;
                while (i < end)
                {
                    Token token = mlstTokens[i];
                    if (token.Is("("))
                    {
                        int intClose = Match(mlstTokens, i, end);
                        output.Add(token);
                        output.AddRange(Rewrite(i + 1, intClose));
                        if (intClose < end) output.Add(mlstTokens[intClose]);
                        i = intClose + 1;
                        continue;
                    }
                    if (token.Is(";"))
                    {
                        AddLimit(output, ref strLimit);
                        output.Add(token);
                        i++;
                        continue;
                    }
                    if (token.Kind == Kind.Word)
                    {
                        int intNext = NextSignificant(mlstTokens, i + 1, end);
                        string strWord = token.Text.ToUpperInvariant();
                        if (strWord == "SELECT")
                        {
                            i = TranslateSelect(i, end, output, ref strLimit);
                            continue;
                        }
                        if (intNext >= 0 && mlstTokens[intNext].Is("("))
                        {
                            int intClose = Match(mlstTokens, intNext, end);
                            string strReplaced = TranslateFunction(strWord, intNext, intClose);
                            if (strReplaced != null)
                            {
                                output.Add(new Token(Kind.Raw, strReplaced));
                                i = intClose + 1;
                                continue;
                            }
                        }
                        if (mblnColumnDefinitions && IsColumnType(i))
                        {
                            i = TranslateColumnType(i, end, output);
                            continue;
                        }
                    }
                    else if (token.Kind == Kind.String)
                    {
                        output.Add(new Token(Kind.String, TranslateLiteral(token.Text)));
                        i++;
                        continue;
                    }
                    else if (token.Kind == Kind.Positional || token.Kind == Kind.Parameter)
                    {
                        output.Add(new Token(Kind.Raw, AddPlaceholder(token)));
                        i++;
                        continue;
                    }
                    output.Add(token);
                    i++;
                }
                AddLimit(output, ref strLimit);
                return output;
            }

            private static void AddLimit(List<Token> output, ref string limit)
            {
                if (limit == null) return;
                int intLast = output.Count - 1;
                while (intLast >= 0 && output[intLast].Kind == Kind.Space) intLast--;
                output.Insert(intLast + 1, new Token(Kind.Raw, " LIMIT " + limit));
                limit = null;
            }

            /// <summary>SELECT [DISTINCT|ALL] TOP (n) or TOP n: the TOP is taken out and becomes a LIMIT.</summary>
            private int TranslateSelect(int i, int end, List<Token> output, ref string limit)
            {
                output.Add(mlstTokens[i]);
                int j = NextSignificant(mlstTokens, i + 1, end);
                if (j >= 0 && (mlstTokens[j].IsWord("DISTINCT") || mlstTokens[j].IsWord("ALL")))
                {
                    output.AddRange(mlstTokens.GetRange(i + 1, j - i));
                    i = j;
                    j = NextSignificant(mlstTokens, i + 1, end);
                }
                if (j < 0 || !mlstTokens[j].IsWord("TOP")) return i + 1;
                int k = NextSignificant(mlstTokens, j + 1, end);
                if (k < 0) return i + 1;
                int intAfter;
                if (mlstTokens[k].Is("("))
                {
                    int intClose = Match(mlstTokens, k, end);
                    limit = Join(Rewrite(k + 1, intClose)).Trim();
                    intAfter = intClose + 1;
                }
                else
                {
                    limit = Join(Rewrite(k, k + 1)).Trim();
                    intAfter = k + 1;
                }
                output.Add(new Token(Kind.Space, " "));
                int m = NextSignificant(mlstTokens, intAfter, end);
                return m < 0 ? end : m;
            }

            /// <summary>The arguments of a call between the parentheses at open and close, each rewritten.</summary>
            private List<string> Arguments(int open, int close)
            {
                var args = new List<string>();
                int intDepth = 0, intStart = open + 1;
                for (int i = open + 1; i < close; i++)
                {
                    if (mlstTokens[i].Is("(")) intDepth++;
                    else if (mlstTokens[i].Is(")")) intDepth--;
                    else if (mlstTokens[i].Is(",") && intDepth == 0)
                    {
                        args.Add(Join(Rewrite(intStart, i)).Trim());
                        intStart = i + 1;
                    }
                }
                string strLast = Join(Rewrite(intStart, close)).Trim();
                if (strLast.Length > 0 || args.Count > 0) args.Add(strLast);
                return args;
            }

            private string TranslateFunction(string name, int open, int close)
            {
                List<string> args;
                switch (name)
                {
                    case "CONVERT":
                    {
                        // The type is a word, maybe with a length: CONVERT(nvarchar(36), x).
                        int intComma = FindTopLevelComma(open, close);
                        if (intComma < 0) return null;
                        string strType = Join(mlstTokens.GetRange(open + 1, intComma - open - 1)).Trim();
                        int intSecond = FindTopLevelComma(intComma, close);
                        string strValue = Join(Rewrite(intComma + 1, intSecond < 0 ? close : intSecond)).Trim();
                        return ConvertTo(strType, strValue);
                    }
                    case "DATEPART":
                    {
                        int intComma = FindTopLevelComma(open, close);
                        if (intComma < 0) return null;
                        string strPart = Join(mlstTokens.GetRange(open + 1, intComma - open - 1)).Trim();
                        // As an INTEGER expression, so that DATEPART(year, x) = '2025' compares as a number, as SQL CE does.
                        return "CAST(sqlce_datepart(" + PartName(strPart) + ", " + Join(Rewrite(intComma + 1, close)).Trim() + ") AS INTEGER)";
                    }
                    case "LEN":
                        args = Arguments(open, close);
                        return args.Count == 1 ? "LENGTH(RTRIM(" + args[0] + "))" : null;
                    case "DATEADD":
                    {
                        int intComma = FindTopLevelComma(open, close);
                        if (intComma < 0) return null;
                        string strPart = Join(mlstTokens.GetRange(open + 1, intComma - open - 1)).Trim();
                        int intSecond = FindTopLevelComma(intComma, close);
                        if (intSecond < 0) return null;
                        string strNumber = Join(Rewrite(intComma + 1, intSecond)).Trim();
                        string strDate = Join(Rewrite(intSecond + 1, close)).Trim();
                        return "sqlce_dateadd(" + PartName(strPart) + ", " + strNumber + ", " + strDate + ")";
                    }
                    default:
                        return null;
                }
            }

            private int FindTopLevelComma(int after, int close)
            {
                int intDepth = 0;
                for (int i = after + 1; i < close; i++)
                {
                    if (mlstTokens[i].Is("(")) intDepth++;
                    else if (mlstTokens[i].Is(")")) intDepth--;
                    else if (mlstTokens[i].Is(",") && intDepth == 0) return i;
                }
                return -1;
            }

            private string AddPlaceholder(Token token)
            {
                var placeholder = new Placeholder();
                if (token.Kind == Kind.Positional)
                {
                    placeholder.Positional = true;
                    placeholder.Name = "?";
                    placeholder.BoundName = "@__p" + (mintPositional++).ToString(CultureInfo.InvariantCulture);
                }
                else
                {
                    placeholder.Name = token.Text;
                    placeholder.BoundName = "@" + SqlCeParameterCollection.Bare(token.Text);
                }
                mobjStatement.Placeholders.Add(placeholder);
                return placeholder.BoundName;
            }

            /// <summary>A type name in a column definition: the word follows the column's name.</summary>
            private bool IsColumnType(int i)
            {
                string strWord = mlstTokens[i].Text;
                if (!mhstTextTypes.Contains(strWord) && !mhstIntegerTypes.Contains(strWord) && !mhstDecimalTypes.Contains(strWord)) return false;
                int k = i - 1;
                while (k >= 0 && mlstTokens[k].Kind == Kind.Space) k--;
                return k >= 0 && (mlstTokens[k].Kind == Kind.Quoted || mlstTokens[k].Kind == Kind.Word);
            }

            private int TranslateColumnType(int i, int end, List<Token> output)
            {
                Token token = mlstTokens[i];
                int j = NextSignificant(mlstTokens, i + 1, end);
                if (mhstIntegerTypes.Contains(token.Text))
                {
                    if (j < 0 || !mlstTokens[j].IsWord("IDENTITY"))
                    {
                        output.Add(token);
                        return i + 1;
                    }
                    // INT IDENTITY(seed, step): an INTEGER primary key is SQLite's row id and numbers itself.
                    int intAfter = j + 1;
                    int k = NextSignificant(mlstTokens, intAfter, end);
                    if (k >= 0 && mlstTokens[k].Is("(")) intAfter = Match(mlstTokens, k, end) + 1;
                    bool blnTableKey = mlstTokens.Exists(t => t.IsWord("PRIMARY"));
                    output.Add(new Token(Kind.Raw, blnTableKey ? "INTEGER" : "INTEGER PRIMARY KEY AUTOINCREMENT"));
                    return intAfter;
                }
                if (mhstDecimalTypes.Contains(token.Text))
                {
                    // MONEY REAL, NUMERIC REAL(p,s): the added word gives SQLite's REAL storage, so whole
                    // amounts stay real numbers and money divided by money does not divide as integers.
                    output.Add(token);
                    output.Add(new Token(Kind.Raw, " REAL"));
                    return i + 1;
                }
                // Text and GUID columns compare ignoring case, as SQL Server Compact's default collation does.
                int intEnd = i + 1;
                if (j >= 0 && mlstTokens[j].Is("(")) intEnd = Match(mlstTokens, j, end) + 1;
                output.AddRange(mlstTokens.GetRange(i, intEnd - i));
                output.Add(new Token(Kind.Raw, " COLLATE NOCASE"));
                return intEnd;
            }
        }

        /// <summary>Date literals at midnight lose their time, the form dates are stored in; GUIDs become lowercase.</summary>
        private static string TranslateLiteral(string literal)
        {
            string strValue = literal.Substring(1, literal.Length - 2);
            if (strValue.Length >= 10 && strValue.Length <= 27 && mrgxDate.IsMatch(strValue))
            {
                if (SqlCeValues.TryParseDate(strValue, out DateTime date))
                    return "'" + SqlCeValues.FormatDate(date) + "'";
            }
            else if (strValue.Length >= 36 && strValue.Length <= 38 && mrgxGuid.IsMatch(strValue))
            {
                return "'" + strValue.Trim('{', '}').ToLowerInvariant() + "'";
            }
            return literal;
        }

        private static string ConvertTo(string type, string value)
        {
            string strType = type;
            int intParen = strType.IndexOf('(');
            if (intParen >= 0) strType = strType.Substring(0, intParen);
            switch (strType.Trim().Trim('[', ']').ToUpperInvariant())
            {
                case "FLOAT": case "REAL": case "MONEY": case "SMALLMONEY": case "DECIMAL": case "NUMERIC":
                    return "CAST(" + value + " AS REAL)";
                case "INT": case "INTEGER": case "BIGINT": case "SMALLINT": case "TINYINT": case "BIT":
                    return "CAST(" + value + " AS INTEGER)";
                case "NVARCHAR": case "NCHAR": case "VARCHAR": case "CHAR": case "NTEXT": case "TEXT":
                    return "CAST(" + value + " AS TEXT)";
                case "UNIQUEIDENTIFIER":
                    return "LOWER(" + value + ")";
                case "DATETIME": case "DATE": case "SMALLDATETIME":
                    return "(" + value + ")";
                default:
                    return "CAST(" + value + " AS " + type + ")";
            }
        }

        /// <summary>A date part name (year, m, MILLISECOND...) as the text argument of the sqlce_ date functions.</summary>
        private static string PartName(string part) => "'" + part.Trim().Trim('[', ']').Replace("'", "") + "'";

        #endregion

        #region Tokens

        private static List<Token> Tokenize(string sql)
        {
            var tokens = new List<Token>();
            int i = 0, n = sql.Length;
            while (i < n)
            {
                char c = sql[i];
                int intStart = i;
                if (char.IsWhiteSpace(c))
                {
                    while (i < n && char.IsWhiteSpace(sql[i])) i++;
                    tokens.Add(new Token(Kind.Space, sql.Substring(intStart, i - intStart)));
                }
                else if (c == '-' && i + 1 < n && sql[i + 1] == '-')
                {
                    while (i < n && sql[i] != '\n') i++;
                    tokens.Add(new Token(Kind.Space, " "));
                }
                else if (c == '/' && i + 1 < n && sql[i + 1] == '*')
                {
                    int intEnd = sql.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    i = intEnd < 0 ? n : intEnd + 2;
                    tokens.Add(new Token(Kind.Space, " "));
                }
                else if (c == '\'')
                {
                    i++;
                    while (i < n)
                    {
                        if (sql[i] == '\'')
                        {
                            if (i + 1 < n && sql[i + 1] == '\'') { i += 2; continue; }
                            break;
                        }
                        i++;
                    }
                    i = Math.Min(i + 1, n);
                    tokens.Add(new Token(Kind.String, sql.Substring(intStart, i - intStart)));
                }
                else if (c == '[' || c == '"')
                {
                    char chrClose = c == '[' ? ']' : '"';
                    int intEnd = sql.IndexOf(chrClose, i + 1);
                    i = intEnd < 0 ? n : intEnd + 1;
                    tokens.Add(new Token(Kind.Quoted, sql.Substring(intStart, i - intStart)));
                }
                else if (c == '@')
                {
                    i++;
                    while (i < n && (IsWordChar(sql[i]) || sql[i] == '@')) i++;
                    tokens.Add(new Token(Kind.Parameter, sql.Substring(intStart, i - intStart)));
                }
                else if (c == '?')
                {
                    i++;
                    tokens.Add(new Token(Kind.Positional, "?"));
                }
                else if (char.IsDigit(c) || c == '.' && i + 1 < n && char.IsDigit(sql[i + 1]))
                {
                    while (i < n && (char.IsLetterOrDigit(sql[i]) || sql[i] == '.' ||
                        (sql[i] == '+' || sql[i] == '-') && (sql[i - 1] == 'e' || sql[i - 1] == 'E'))) i++;
                    tokens.Add(new Token(Kind.Number, sql.Substring(intStart, i - intStart)));
                }
                else if (IsWordChar(c))
                {
                    while (i < n && (IsWordChar(sql[i]) || sql[i] == '$')) i++;
                    tokens.Add(new Token(Kind.Word, sql.Substring(intStart, i - intStart)));
                }
                else
                {
                    i++;
                    tokens.Add(new Token(Kind.Punct, c.ToString()));
                }
            }
            return tokens;
        }

        private static bool IsWordChar(char c) => char.IsLetterOrDigit(c) || c == '_' || c == '#';

        private static string Join(IEnumerable<Token> tokens)
        {
            var sb = new StringBuilder();
            foreach (Token token in tokens) sb.Append(token.Text);
            return sb.ToString();
        }

        private static int NextSignificant(List<Token> tokens, int from, int end = -1)
        {
            if (end < 0) end = tokens.Count;
            for (int i = from; i < end; i++)
                if (tokens[i].Kind != Kind.Space) return i;
            return -1;
        }

        /// <summary>The index of the parenthesis closing the one at open, or end when it is missing.</summary>
        private static int Match(List<Token> tokens, int open, int end)
        {
            int intDepth = 0;
            for (int i = open; i < end; i++)
            {
                if (tokens[i].Is("(")) intDepth++;
                else if (tokens[i].Is(")") && --intDepth == 0) return i;
            }
            return end;
        }

        private static string Unquote(string name)
        {
            if (name.Length >= 2 && (name[0] == '[' || name[0] == '"')) return name.Substring(1, name.Length - 2);
            return name;
        }

        #endregion
    }
}
