// Stand-in for SAP Crystal Reports for Visual Studio: the record selection formula. The stand-in
// reads the plain part of the formula language that reports filter with: comparisons
// (= <> < > <= >=) of fields {Table.Field}, parameters {?Name}, 'text', "text", numbers, #dates#,
// Date(y,m,d), DateTime(y,m,d,h,n,s), True and False, joined by and, or, not and brackets.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal sealed class SelectionFormula
    {
        readonly string text;
        readonly Func<string, object> parameter;
        int pos;
        DataRow row;

        internal SelectionFormula(string text, Func<string, object> parameter)
        {
            this.text = text;
            this.parameter = parameter;
        }

        /// <summary>Whether the row meets the formula.</summary>
        internal bool Matches(DataRow current)
        {
            row = current;
            pos = 0;
            object result = Or();
            Skip();
            // Operators of the formula language other than the comparisons, such as in, like or
            // startswith, leave text unread and fail here, whereas Crystal Reports evaluates them.
            if (pos < text.Length) throw Error("unexpected text");
            return Truth(result);
        }

        Exception Error(string what)
        {
            return new InvalidOperationException("Error in the record selection formula at character " + (pos + 1) + " (" + what + "): " + text);
        }

        void Skip() { while (pos < text.Length && char.IsWhiteSpace(text[pos])) pos++; }

        bool Word(string word)
        {
            Skip();
            if (string.Compare(text, pos, word, 0, word.Length, StringComparison.OrdinalIgnoreCase) != 0) return false;
            int end = pos + word.Length;
            if (char.IsLetter(word[0]) && end < text.Length && (char.IsLetterOrDigit(text[end]) || text[end] == '_')) return false;
            pos = end;
            return true;
        }

        static bool Truth(object value) { return value is bool && (bool)value; }

        object Or()
        {
            object left = And();
            while (Word("or")) { object right = And(); left = Truth(left) || Truth(right); }
            return left;
        }

        object And()
        {
            object left = Not();
            while (Word("and")) { object right = Not(); left = Truth(left) && Truth(right); }
            return left;
        }

        object Not()
        {
            if (Word("not")) return !Truth(Not());
            return Compare();
        }

        object Compare()
        {
            object left = Primary();
            foreach (string op in new[] { "<>", "<=", ">=", "=", "<", ">" })
            {
                if (!Word(op)) continue;
                int c = CompareValues(left, Primary());
                switch (op)
                {
                    case "=": return c == 0;
                    case "<>": return c != 0;
                    case "<": return c < 0;
                    case ">": return c > 0;
                    case "<=": return c <= 0;
                    default: return c >= 0;
                }
            }
            return left;
        }

        object Primary()
        {
            Skip();
            if (pos >= text.Length) throw Error("value expected");
            char ch = text[pos];
            if (ch == '(')
            {
                pos++;
                object inner = Or();
                if (!Word(")")) throw Error(") expected");
                return inner;
            }
            if (ch == '{')
            {
                int end = text.IndexOf('}', pos);
                if (end < 0) throw Error("} expected");
                string name = text.Substring(pos + 1, end - pos - 1);
                pos = end + 1;
                return name.StartsWith("?") ? parameter(name.Substring(1)) : Field(name);
            }
            if (ch == '\'' || ch == '"')
            {
                int end = pos + 1;
                System.Text.StringBuilder sb = new System.Text.StringBuilder();
                while (true)
                {
                    if (end >= text.Length) throw Error("unclosed text");
                    if (text[end] == ch)
                    {
                        if (end + 1 < text.Length && text[end + 1] == ch) { sb.Append(ch); end += 2; continue; }
                        break;
                    }
                    sb.Append(text[end++]);
                }
                pos = end + 1;
                return sb.ToString();
            }
            if (ch == '#')
            {
                int end = text.IndexOf('#', pos + 1);
                if (end < 0) throw Error("# expected");
                string d = text.Substring(pos + 1, end - pos - 1);
                pos = end + 1;
                return DateTime.Parse(d, CultureInfo.CurrentCulture);
            }
            if (char.IsDigit(ch) || ch == '-' || ch == '.')
            {
                int start = pos++;
                while (pos < text.Length && (char.IsDigit(text[pos]) || text[pos] == '.')) pos++;
                return decimal.Parse(text.Substring(start, pos - start), CultureInfo.InvariantCulture);
            }
            if (Word("true")) return true;
            if (Word("false")) return false;
            if (Word("datetime")) { List<int> a = Arguments(); return new DateTime(a[0], a[1], a[2], a.Count > 3 ? a[3] : 0, a.Count > 4 ? a[4] : 0, a.Count > 5 ? a[5] : 0); }
            if (Word("date")) { List<int> a = Arguments(); return new DateTime(a[0], a[1], a[2]); }
            // A function of the formula language other than Date and DateTime, such as ToText or
            // Year, fails here, whereas Crystal Reports evaluates it.
            throw Error("unknown value");
        }

        List<int> Arguments()
        {
            if (!Word("(")) throw Error("( expected");
            List<int> args = new List<int>();
            do { args.Add(Convert.ToInt32(Primary(), CultureInfo.InvariantCulture)); } while (Word(","));
            if (!Word(")") || args.Count < 3) throw Error(") expected");
            return args;
        }

        object Field(string name)
        {
            string column = name;
            if (!row.Table.Columns.Contains(column))
            {
                int dot = name.LastIndexOf('.');
                column = dot >= 0 ? name.Substring(dot + 1) : name;
            }
            if (!row.Table.Columns.Contains(column)) throw Error("the data has no field " + name);
            object value = row[column];
            return value is DBNull ? null : value;
        }

        static int CompareValues(object a, object b)
        {
            if (a == null || b == null) return a == null && b == null ? 0 : a == null ? -1 : 1;
            if (a is bool || b is bool) return Convert.ToBoolean(a).CompareTo(Convert.ToBoolean(b));
            decimal x, y;
            if (IsNumber(a, out x) && IsNumber(b, out y)) return x.CompareTo(y);
            if (a is DateTime || b is DateTime)
            {
                DateTime p, q;
                if (AsDate(a, out p) && AsDate(b, out q)) return p.CompareTo(q);
            }
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.OrdinalIgnoreCase);
        }

        static bool IsNumber(object v, out decimal d)
        {
            d = 0;
            if (v is string || v is DateTime || v is Guid) return false;
            try { d = Convert.ToDecimal(v, CultureInfo.InvariantCulture); return true; } catch { return false; }
        }

        static bool AsDate(object v, out DateTime d)
        {
            if (v is DateTime) { d = (DateTime)v; return true; }
            return DateTime.TryParse(Convert.ToString(v, CultureInfo.CurrentCulture), out d);
        }
    }
}
