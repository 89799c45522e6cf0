using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace KissNetData
{
    /// <summary>
    /// The text form of a telegram: one line, fields separated by ';'. Inside a field '\' escapes
    /// '\', ';', CR (\r) and LF (\n). Numbers are written in the invariant culture, flags as 1/0 and
    /// enums by name, so the text does not depend on the machine's locale.
    /// </summary>
    internal static class TelegramText
    {
        public static string Join(IEnumerable<string> fields)
        {
            var sb = new StringBuilder();
            bool first = true;
            foreach (string field in fields)
            {
                if (!first)
                {
                    sb.Append(';');
                }
                first = false;
                foreach (char c in field ?? string.Empty)
                {
                    switch (c)
                    {
                        case '\\': sb.Append("\\\\"); break;
                        case ';': sb.Append("\\;"); break;
                        case '\r': sb.Append("\\r"); break;
                        case '\n': sb.Append("\\n"); break;
                        default: sb.Append(c); break;
                    }
                }
            }
            return sb.ToString();
        }

        /// <summary>
        /// Splits one line into its unescaped fields. One closing CR is allowed; any other line
        /// break or a broken escape makes the text no telegram.
        /// </summary>
        public static string[] Split(string line)
        {
            line = KissNetTelegram.WithoutCr(line);
            var fields = new List<string>();
            var sb = new StringBuilder();
            for (int i = 0; i < line.Length; i++)
            {
                char c = line[i];
                if (c == '\r' || c == '\n')
                {
                    throw new FormatException("Line break inside a telegram.");
                }
                if (c == ';')
                {
                    fields.Add(sb.ToString());
                    sb.Clear();
                }
                else if (c != '\\')
                {
                    sb.Append(c);
                }
                else
                {
                    i++;
                    switch (i < line.Length ? line[i] : '\0')
                    {
                        case '\\': sb.Append('\\'); break;
                        case ';': sb.Append(';'); break;
                        case 'r': sb.Append('\r'); break;
                        case 'n': sb.Append('\n'); break;
                        default: throw new FormatException("Bad escape in a telegram.");
                    }
                }
            }
            fields.Add(sb.ToString());
            return fields.ToArray();
        }

        public static void Expect(string[] parameters, int count)
        {
            if (parameters.Length != count)
            {
                throw new FormatException("Expected " + count + " parameters, got " + parameters.Length + ".");
            }
        }

        public static void ExpectAtLeast(string[] parameters, int count)
        {
            if (parameters.Length < count)
            {
                throw new FormatException("Expected at least " + count + " parameters, got " + parameters.Length + ".");
            }
        }

        public static string Int(long value)
        {
            return value.ToString(CultureInfo.InvariantCulture);
        }

        public static int ParseInt(string text)
        {
            if (!int.TryParse(text, NumberStyles.Integer, CultureInfo.InvariantCulture, out int value))
            {
                throw new FormatException("Not a number: " + text);
            }
            return value;
        }

        public static uint ParseUInt(string text)
        {
            if (!uint.TryParse(text, NumberStyles.None, CultureInfo.InvariantCulture, out uint value))
            {
                throw new FormatException("Not a number: " + text);
            }
            return value;
        }

        public static string Float(float value)
        {
            return value.ToString("R", CultureInfo.InvariantCulture);
        }

        public static float ParseFloat(string text)
        {
            if (!float.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out float value))
            {
                throw new FormatException("Not a number: " + text);
            }
            return value;
        }

        public static string Flag(bool value)
        {
            return value ? "1" : "0";
        }

        public static bool ParseFlag(string text)
        {
            switch (text)
            {
                case "1": return true;
                case "0": return false;
                default: throw new FormatException("Not a flag: " + text);
            }
        }

        public static T ParseEnum<T>(string text) where T : struct
        {
            if (!Enum.IsDefined(typeof(T), text))
            {
                throw new FormatException("Not a " + typeof(T).Name + ": " + text);
            }
            return (T)Enum.Parse(typeof(T), text);
        }
    }
}
