using System;
using System.Collections.Generic;
using System.Globalization;

namespace ScriptRunner.Engine
{
    /// <summary>
    /// The functions a script can call, by name (case ignored): the VBScript functions scripts use
    /// for texts, numbers and times, and the device functions of <see cref="DeviceFunctions"/>.
    /// </summary>
    public static class Functions
    {
        private static readonly Dictionary<string, Func<ScriptContext, object[], object>> Table =
            new Dictionary<string, Func<ScriptContext, object[], object>>(StringComparer.OrdinalIgnoreCase);

        static Functions()
        {
            Register("CInt", (c, a) => (double)Values.ToInt(Arg(a, 0)));
            Register("CLng", (c, a) => (double)Values.ToInt(Arg(a, 0)));
            Register("CDbl", (c, a) => Values.ToDouble(Arg(a, 0)));
            Register("CSng", (c, a) => Values.ToDouble(Arg(a, 0)));
            Register("CStr", (c, a) => Values.ToText(Arg(a, 0)));
            Register("CBool", (c, a) => Values.ToBool(Arg(a, 0)));
            Register("Val", (c, a) => Values.IsNumeric(Arg(a, 0)) ? Values.ToDouble(Arg(a, 0)) : 0.0);
            Register("Int", (c, a) => Math.Floor(Values.ToDouble(Arg(a, 0))));
            Register("Fix", (c, a) => Math.Truncate(Values.ToDouble(Arg(a, 0))));
            Register("Abs", (c, a) => Math.Abs(Values.ToDouble(Arg(a, 0))));
            Register("Sqr", (c, a) => Math.Sqrt(Values.ToDouble(Arg(a, 0))));
            Register("Round", (c, a) => Math.Round(Values.ToDouble(Arg(a, 0)), a.Length > 1 ? Values.ToInt(a[1]) : 0, MidpointRounding.ToEven));
            Register("IsNumeric", (c, a) => Arg(a, 0) != null && Values.IsNumeric(Arg(a, 0)));
            Register("IsEmpty", (c, a) => Arg(a, 0) == null);
            Register("Len", (c, a) => (double)Values.ToText(Arg(a, 0)).Length);
            Register("UCase", (c, a) => Values.ToText(Arg(a, 0)).ToUpperInvariant());
            Register("LCase", (c, a) => Values.ToText(Arg(a, 0)).ToLowerInvariant());
            Register("Trim", (c, a) => Values.ToText(Arg(a, 0)).Trim());
            Register("LTrim", (c, a) => Values.ToText(Arg(a, 0)).TrimStart());
            Register("RTrim", (c, a) => Values.ToText(Arg(a, 0)).TrimEnd());
            Register("Left", (c, a) => Left(Values.ToText(Arg(a, 0)), Values.ToInt(Arg(a, 1))));
            Register("Right", (c, a) => Right(Values.ToText(Arg(a, 0)), Values.ToInt(Arg(a, 1))));
            Register("Mid", (c, a) => Mid(Values.ToText(Arg(a, 0)), Values.ToInt(Arg(a, 1)), a.Length > 2 ? Values.ToInt(a[2]) : int.MaxValue));
            Register("InStr", (c, a) => (double)InStr(a));
            Register("Replace", (c, a) => Values.ToText(Arg(a, 0)).Replace(Values.ToText(Arg(a, 1)), Values.ToText(Arg(a, 2))));
            Register("Chr", (c, a) => ((char)Values.ToInt(Arg(a, 0))).ToString());
            Register("Asc", (c, a) => { string s = Values.ToText(Arg(a, 0)); return s.Length == 0 ? 0.0 : (double)s[0]; });
            Register("Now", (c, a) => DateTime.Now);
            Register("Date", (c, a) => DateTime.Today);
            Register("Time", (c, a) => new DateTime(1899, 12, 30) + DateTime.Now.TimeOfDay);
            Register("Hour", (c, a) => (double)ToDate(Arg(a, 0)).Hour);
            Register("Minute", (c, a) => (double)ToDate(Arg(a, 0)).Minute);
            Register("Second", (c, a) => (double)ToDate(Arg(a, 0)).Second);
            Register("Day", (c, a) => (double)ToDate(Arg(a, 0)).Day);
            Register("Month", (c, a) => (double)ToDate(Arg(a, 0)).Month);
            Register("Year", (c, a) => (double)ToDate(Arg(a, 0)).Year);
            // Sunday is 1, as in VBScript.
            Register("Weekday", (c, a) => (double)((int)ToDate(Arg(a, 0)).DayOfWeek + 1));
            BuiltIn = new HashSet<string>(Table.Keys, StringComparer.OrdinalIgnoreCase);
            DeviceFunctions.RegisterAll();
        }

        /// <summary>
        /// The VBScript functions (texts, numbers, times), which all give a value; the rest are
        /// device functions.
        /// </summary>
        public static readonly HashSet<string> BuiltIn;

        /// <summary>
        /// Adds or replaces a function.
        /// </summary>
        public static void Register(string name, Func<ScriptContext, object[], object> function)
        {
            Table[name] = function;
        }

        /// <summary>
        /// The names of all functions, as registered.
        /// </summary>
        public static IEnumerable<string> Names
        {
            get { return Table.Keys; }
        }

        /// <summary>
        /// Whether a function of that name exists.
        /// </summary>
        public static bool Exists(string name)
        {
            return Table.ContainsKey(name);
        }

        /// <summary>
        /// Calls a function; any failure comes back as a <see cref="ScriptException"/> naming the
        /// function and the line.
        /// </summary>
        public static object Call(string name, ScriptContext context, object[] args, int line)
        {
            Func<ScriptContext, object[], object> function;
            if (!Table.TryGetValue(name, out function))
                throw new ScriptException("Unknown function or variable '" + name + "'", line);
            try
            {
                return function(context, args);
            }
            catch (ScriptException e)
            {
                throw new ScriptException(name + ": " + e.Message, line);
            }
            catch (Exception e)
            {
                throw new ScriptException(name + ": " + e.Message, line);
            }
        }

        /// <summary>
        /// Argument <paramref name="index"/>; a missing one is an error.
        /// </summary>
        public static object Arg(object[] args, int index)
        {
            if (index >= args.Length)
                throw new ScriptException("Argument " + (index + 1) + " is missing");
            return args[index];
        }

        private static string Left(string s, int n)
        {
            return s.Substring(0, Math.Max(0, Math.Min(n, s.Length)));
        }

        private static string Right(string s, int n)
        {
            n = Math.Max(0, Math.Min(n, s.Length));
            return s.Substring(s.Length - n);
        }

        private static string Mid(string s, int start, int length)
        {
            if (start < 1) throw new ScriptException("Invalid start " + start);
            if (start > s.Length) return string.Empty;
            return s.Substring(start - 1, Math.Min(length, s.Length - start + 1));
        }

        /// <summary>
        /// InStr([start,] text, search): 1-based position, 0 if not found.
        /// </summary>
        private static int InStr(object[] a)
        {
            int start = 1;
            int i = 0;
            if (a.Length > 2)
            {
                start = Values.ToInt(a[0]);
                i = 1;
            }
            string s = Values.ToText(Arg(a, i));
            string search = Values.ToText(Arg(a, i + 1));
            if (start > s.Length) return 0;
            return s.IndexOf(search, start - 1, StringComparison.Ordinal) + 1;
        }

        private static DateTime ToDate(object v)
        {
            if (v is DateTime) return (DateTime)v;
            if (v is double) return DateTime.FromOADate((double)v);
            DateTime d;
            string s = Values.ToText(v);
            if (DateTime.TryParseExact(s, new[] { "dd.MM.yyyy HH:mm:ss", "dd.MM.yyyy", "HH:mm:ss", "HH:mm" }, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)
                || DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                return d;
            throw new ScriptException("Type mismatch: '" + s + "' is not a date");
        }
    }
}
