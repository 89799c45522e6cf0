using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace ScriptRunner.Engine
{
    /// <summary>
    /// Kinds of the tokens of a script.
    /// </summary>
    public enum TokenKind
    {
        Number,
        String,
        Identifier,
        Operator,
        /// <summary>End of a line: ends a statement and a one-line If.</summary>
        NewLine,
        /// <summary>":" or ";": ends a statement within a line.</summary>
        Separator,
        End
    }

    /// <summary>
    /// One token of a script.
    /// </summary>
    public class Token
    {
        public TokenKind Kind;
        public string Text;
        public double Number;
        public int Line;

        /// <summary>
        /// Whether this is the given keyword or identifier, ignoring case.
        /// </summary>
        public bool Is(string text)
        {
            return (Kind == TokenKind.Identifier || Kind == TokenKind.Operator)
                && string.Equals(Text, text, StringComparison.OrdinalIgnoreCase);
        }

        public override string ToString()
        {
            return Kind == TokenKind.End ? "end of script" : Kind == TokenKind.NewLine ? "end of line" : "'" + Text + "'";
        }
    }

    /// <summary>
    /// Splits a script (VBScript-like: device calls, If/ElseIf/Else/End If, assignments and
    /// expressions) into tokens.
    /// </summary>
    public static class Tokenizer
    {
        public static List<Token> Tokenize(string script)
        {
            var tokens = new List<Token>();
            string s = script ?? string.Empty;
            int line = 1;
            int i = 0;
            while (i < s.Length)
            {
                char c = s[i];
                if (c == '\r' || c == '\n')
                {
                    Add(tokens, TokenKind.NewLine, "\n", line);
                    if (c == '\r' && i + 1 < s.Length && s[i + 1] == '\n') i++;
                    line++;
                    i++;
                }
                else if (char.IsWhiteSpace(c))
                {
                    i++;
                }
                else if (c == '\'')
                {
                    // Comment up to the end of the line.
                    while (i < s.Length && s[i] != '\r' && s[i] != '\n') i++;
                }
                else if (c == '_' && IsLineContinuation(s, i))
                {
                    // " _" at the end of a line continues the statement on the next line.
                    i++;
                    while (i < s.Length && s[i] != '\r' && s[i] != '\n') i++;
                    if (i < s.Length && s[i] == '\r') i++;
                    if (i < s.Length && s[i] == '\n') i++;
                    line++;
                }
                else if (c == ':' || c == ';')
                {
                    Add(tokens, TokenKind.Separator, c.ToString(), line);
                    i++;
                }
                else if (c == '"')
                {
                    var sb = new StringBuilder();
                    i++;
                    while (true)
                    {
                        if (i >= s.Length)
                            throw new ScriptException("Unterminated string", line);
                        if (s[i] == '"')
                        {
                            // "" inside a string stands for one quote.
                            if (i + 1 < s.Length && s[i + 1] == '"')
                            {
                                sb.Append('"');
                                i += 2;
                                continue;
                            }
                            i++;
                            break;
                        }
                        sb.Append(s[i]);
                        i++;
                    }
                    Add(tokens, TokenKind.String, sb.ToString(), line);
                }
                else if (char.IsDigit(c) || (c == '.' && i + 1 < s.Length && char.IsDigit(s[i + 1])))
                {
                    int start = i;
                    while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i < s.Length && (s[i] == 'e' || s[i] == 'E') && i + 1 < s.Length
                        && (char.IsDigit(s[i + 1]) || ((s[i + 1] == '+' || s[i + 1] == '-') && i + 2 < s.Length && char.IsDigit(s[i + 2]))))
                    {
                        i += 2;
                        while (i < s.Length && char.IsDigit(s[i])) i++;
                    }
                    string text = s.Substring(start, i - start);
                    double d;
                    if (!double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out d))
                        throw new ScriptException("Invalid number '" + text + "'", line);
                    tokens.Add(new Token { Kind = TokenKind.Number, Text = text, Number = d, Line = line });
                }
                else if (c == '&' && i + 1 < s.Length && (s[i + 1] == 'H' || s[i + 1] == 'h'))
                {
                    int start = i + 2;
                    i = start;
                    while (i < s.Length && Uri.IsHexDigit(s[i])) i++;
                    string hex = s.Substring(start, i - start);
                    if (hex.Length == 0)
                        throw new ScriptException("Invalid hex number", line);
                    tokens.Add(new Token { Kind = TokenKind.Number, Text = "&H" + hex, Number = Convert.ToInt64(hex, 16), Line = line });
                }
                else if (char.IsLetter(c) || c == '_')
                {
                    // Dotted names (Object.Method) stay one identifier.
                    int start = i;
                    while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_'
                        || (s[i] == '.' && i + 1 < s.Length && (char.IsLetter(s[i + 1]) || s[i + 1] == '_'))))
                        i++;
                    string word = s.Substring(start, i - start);
                    if (word.Equals("Rem", StringComparison.OrdinalIgnoreCase))
                    {
                        while (i < s.Length && s[i] != '\r' && s[i] != '\n') i++;
                        continue;
                    }
                    Add(tokens, TokenKind.Identifier, word, line);
                }
                else
                {
                    string two = i + 1 < s.Length ? s.Substring(i, 2) : null;
                    if (two == "<>" || two == "<=" || two == ">=")
                    {
                        Add(tokens, TokenKind.Operator, two, line);
                        i += 2;
                    }
                    else if ("=<>+-*/\\^&(),".IndexOf(c) >= 0)
                    {
                        Add(tokens, TokenKind.Operator, c.ToString(), line);
                        i++;
                    }
                    else
                    {
                        throw new ScriptException("Unexpected character '" + c + "'", line);
                    }
                }
            }
            Add(tokens, TokenKind.End, string.Empty, line);
            return tokens;
        }

        private static bool IsLineContinuation(string s, int i)
        {
            if (i > 0 && !char.IsWhiteSpace(s[i - 1])) return false;
            int j = i + 1;
            while (j < s.Length && (s[j] == ' ' || s[j] == '\t')) j++;
            return j >= s.Length || s[j] == '\r' || s[j] == '\n';
        }

        private static void Add(List<Token> tokens, TokenKind kind, string text, int line)
        {
            tokens.Add(new Token { Kind = kind, Text = text, Line = line });
        }
    }

    /// <summary>
    /// An error in a script or in one of its calls; the message names the line.
    /// </summary>
    public class ScriptException : Exception
    {
        public ScriptException(string message, int line)
            : base(line > 0 ? message + " (line " + line + ")" : message)
        {
        }

        public ScriptException(string message)
            : base(message)
        {
        }
    }
}
