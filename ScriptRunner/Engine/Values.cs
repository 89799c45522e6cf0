using System;
using System.Globalization;

namespace ScriptRunner.Engine
{
    /// <summary>
    /// Conversions between the script's values: numbers (double), strings, booleans and Empty
    /// (null), following VBScript (True is -1, Empty is 0 or "").
    /// </summary>
    public static class Values
    {
        public static bool IsNumeric(object v)
        {
            double d;
            return v == null || v is double || v is bool || v is int || v is float || v is long || v is DateTime
                || (v is string && TryParse((string)v, out d));
        }

        public static bool TryParse(string s, out double d)
        {
            return double.TryParse((s ?? string.Empty).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out d);
        }

        public static double ToDouble(object v)
        {
            if (v == null) return 0;
            if (v is double) return (double)v;
            if (v is bool) return (bool)v ? -1 : 0;
            if (v is DateTime) return ((DateTime)v).ToOADate();
            if (v is string)
            {
                double d;
                string s = ((string)v).Trim();
                if (s.Length == 0) return 0;
                if (TryParse(s, out d)) return d;
                if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return -1;
                if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) return 0;
                throw new ScriptException("Type mismatch: '" + s + "' is not a number");
            }
            return Convert.ToDouble(v, CultureInfo.InvariantCulture);
        }

        public static int ToInt(object v)
        {
            // CInt rounds halves to even, as VBScript does.
            return (int)Math.Round(ToDouble(v), MidpointRounding.ToEven);
        }

        public static bool ToBool(object v)
        {
            if (v == null) return false;
            if (v is bool) return (bool)v;
            if (v is string)
            {
                string s = ((string)v).Trim();
                if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return true;
                if (s.Equals("false", StringComparison.OrdinalIgnoreCase) || s.Length == 0) return false;
            }
            return ToDouble(v) != 0;
        }

        public static string ToText(object v)
        {
            if (v == null) return string.Empty;
            if (v is bool) return (bool)v ? "True" : "False";
            if (v is double) return ((double)v).ToString("R", CultureInfo.InvariantCulture);
            if (v is DateTime) return ((DateTime)v).ToString("dd.MM.yyyy HH:mm:ss", CultureInfo.InvariantCulture);
            return Convert.ToString(v, CultureInfo.InvariantCulture);
        }
    }
}
