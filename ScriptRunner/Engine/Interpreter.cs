using System;
using System.Collections.Generic;

namespace ScriptRunner.Engine
{
    /// <summary>
    /// Runs a script or evaluates an expression straight from its tokens. Branches that are not
    /// taken are read with <c>exec</c> false: they are checked for syntax, but nothing in them is
    /// called or assigned.
    /// </summary>
    public class Interpreter
    {
        private readonly List<Token> _tokens;
        private readonly ScriptContext _context;
        private int _pos;

        private Interpreter(string script, ScriptContext context)
        {
            _tokens = Tokenizer.Tokenize(script);
            _context = context;
        }

        /// <summary>
        /// Runs all statements of the script. Throws a <see cref="ScriptException"/> on the first
        /// error; statements before it have run.
        /// </summary>
        public static void Run(string script, ScriptContext context)
        {
            var interpreter = new Interpreter(script, context);
            interpreter.RunBlock(true);
            if (interpreter.Peek.Kind != TokenKind.End)
                throw interpreter.Error("Unexpected " + interpreter.Peek);
        }

        /// <summary>
        /// Evaluates one expression. An empty expression gives Empty (null).
        /// </summary>
        public static object Evaluate(string expression, ScriptContext context)
        {
            var interpreter = new Interpreter(expression, context);
            interpreter.SkipLineEnds();
            if (interpreter.Peek.Kind == TokenKind.End) return null;
            object result = interpreter.ParseExpression(true);
            interpreter.SkipLineEnds();
            if (interpreter.Peek.Kind != TokenKind.End)
                throw interpreter.Error("Expected end of expression, found " + interpreter.Peek);
            return result;
        }

        #region Statements

        private Token Peek
        {
            get { return _tokens[_pos]; }
        }

        private Token PeekAt(int offset)
        {
            int i = Math.Min(_pos + offset, _tokens.Count - 1);
            return _tokens[i];
        }

        private Token Next()
        {
            Token t = _tokens[_pos];
            if (t.Kind != TokenKind.End) _pos++;
            return t;
        }

        private ScriptException Error(string message)
        {
            return new ScriptException(message, Peek.Line);
        }

        private void Expect(string text)
        {
            if (!Peek.Is(text))
                throw Error("Expected '" + text + "', found " + Peek);
            _pos++;
        }

        private void SkipLineEnds()
        {
            while (Peek.Kind == TokenKind.NewLine || Peek.Kind == TokenKind.Separator) _pos++;
        }

        private bool AtStatementEnd
        {
            get
            {
                return Peek.Kind == TokenKind.NewLine || Peek.Kind == TokenKind.Separator || Peek.Kind == TokenKind.End || Peek.Is("Else");
            }
        }

        private bool AtBlockEnd
        {
            get
            {
                return Peek.Kind == TokenKind.End || Peek.Is("ElseIf") || Peek.Is("Else") || (Peek.Is("End") && PeekAt(1).Is("If"));
            }
        }

        /// <summary>
        /// Statements up to the end of the script or to the ElseIf/Else/End If of the enclosing If.
        /// </summary>
        private void RunBlock(bool exec)
        {
            while (true)
            {
                SkipLineEnds();
                if (AtBlockEnd) return;
                RunStatement(exec);
                if (!AtStatementEnd || Peek.Is("Else"))
                    throw Error("Expected end of statement, found " + Peek);
            }
        }

        private void RunStatement(bool exec)
        {
            exec = exec && !_context.Exited;
            Token t = Peek;
            if (t.Kind != TokenKind.Identifier)
                throw Error("Unexpected " + t);

            if (t.Is("If"))
            {
                RunIf(exec);
                return;
            }
            if (t.Is("Dim"))
            {
                Next();
                do
                {
                    Token name = Next();
                    if (name.Kind != TokenKind.Identifier) throw Error("Expected a variable name");
                    if (exec) _context.SetVariable(name.Text, null);
                } while (Peek.Is(",") && Next() != null);
                return;
            }
            if (t.Is("Exit"))
            {
                Next();
                if (Peek.Kind == TokenKind.Identifier) Next();
                if (exec) _context.Exited = true;
                return;
            }
            if (t.Is("Call"))
                Next();

            Token nameToken = Next();
            if (nameToken.Kind != TokenKind.Identifier)
                throw Error("Expected a name after 'Call'");
            if (Peek.Is("=") && !t.Is("Call"))
            {
                Next();
                object value = ParseExpression(exec);
                if (exec) _context.SetVariable(nameToken.Text, value);
                return;
            }
            List<object> args = ParseStatementArguments(exec);
            if (exec) Functions.Call(nameToken.Text, _context, args.ToArray(), nameToken.Line);
        }

        /// <summary>
        /// The arguments of a call statement: "Name a, b", "Name(a, b)" or none.
        /// </summary>
        private List<object> ParseStatementArguments(bool exec)
        {
            if (AtStatementEnd) return new List<object>();
            if (Peek.Is("("))
            {
                // Name(a, b) as a whole; if more follows, the "(" opened the first expression.
                int start = _pos;
                Next();
                var inParens = ParseArgumentList(false);
                if (AtStatementEnd)
                {
                    _pos = start + 1;
                    return ParseArgumentList(exec);
                }
                _pos = start;
            }
            var args = new List<object> { ParseExpression(exec) };
            while (Peek.Is(","))
            {
                Next();
                args.Add(ParseExpression(exec));
            }
            return args;
        }

        /// <summary>
        /// "a, b)" after an opening parenthesis, including the closing one.
        /// </summary>
        private List<object> ParseArgumentList(bool exec)
        {
            var args = new List<object>();
            if (Peek.Is(")"))
            {
                Next();
                return args;
            }
            while (true)
            {
                args.Add(ParseExpression(exec));
                if (Peek.Is(","))
                {
                    Next();
                    continue;
                }
                Expect(")");
                return args;
            }
        }

        private void RunIf(bool exec)
        {
            Expect("If");
            object condition = ParseExpression(exec);
            Expect("Then");
            bool taken = exec && Values.ToBool(condition);

            if (Peek.Kind != TokenKind.NewLine && Peek.Kind != TokenKind.End)
            {
                // One-line If: statements up to the end of the line, with an optional Else part.
                RunInline(taken);
                if (Peek.Is("Else"))
                {
                    Next();
                    RunInline(exec && !taken);
                }
                return;
            }

            RunBlock(taken);
            bool done = taken;
            while (true)
            {
                if (Peek.Is("ElseIf"))
                {
                    Next();
                    object elseIfCondition = ParseExpression(exec && !done);
                    Expect("Then");
                    bool elseIfTaken = exec && !done && Values.ToBool(elseIfCondition);
                    RunBlock(elseIfTaken);
                    done = done || elseIfTaken;
                }
                else if (Peek.Is("Else"))
                {
                    Next();
                    RunBlock(exec && !done);
                    done = true;
                }
                else if (Peek.Is("End"))
                {
                    Next();
                    Expect("If");
                    return;
                }
                else
                {
                    throw Error("Expected 'End If'");
                }
            }
        }

        private void RunInline(bool exec)
        {
            while (true)
            {
                RunStatement(exec);
                if (Peek.Kind == TokenKind.Separator)
                {
                    Next();
                    if (Peek.Kind == TokenKind.NewLine || Peek.Kind == TokenKind.End) return;
                    continue;
                }
                return;
            }
        }

        #endregion

        #region Expressions

        private object ParseExpression(bool exec)
        {
            return ParseXor(exec);
        }

        private object ParseXor(bool exec)
        {
            object left = ParseOr(exec);
            while (Peek.Is("Xor"))
            {
                Next();
                object right = ParseOr(exec);
                if (exec) left = Logical(left, right, (a, b) => a ^ b, (a, b) => a ^ b);
            }
            return left;
        }

        private object ParseOr(bool exec)
        {
            object left = ParseAnd(exec);
            while (Peek.Is("Or") || Peek.Is("OrElse"))
            {
                Next();
                object right = ParseAnd(exec);
                if (exec) left = Logical(left, right, (a, b) => a | b, (a, b) => a | b);
            }
            return left;
        }

        private object ParseAnd(bool exec)
        {
            object left = ParseNot(exec);
            while (Peek.Is("And") || Peek.Is("AndAlso"))
            {
                Next();
                object right = ParseNot(exec);
                if (exec) left = Logical(left, right, (a, b) => a & b, (a, b) => a & b);
            }
            return left;
        }

        private static object Logical(object left, object right, Func<bool, bool, bool> onBool, Func<long, long, long> onNumber)
        {
            // Booleans (and "True"/"False" texts) combine logically, numbers bit by bit.
            if (IsBoolean(left) && IsBoolean(right))
                return onBool(Values.ToBool(left), Values.ToBool(right));
            return (double)onNumber((long)Values.ToDouble(left), (long)Values.ToDouble(right));
        }

        private static bool IsBoolean(object v)
        {
            if (v is bool) return true;
            string s = v as string;
            return s != null && (s.Trim().Equals("true", StringComparison.OrdinalIgnoreCase) || s.Trim().Equals("false", StringComparison.OrdinalIgnoreCase));
        }

        private object ParseNot(bool exec)
        {
            if (Peek.Is("Not"))
            {
                Next();
                object v = ParseNot(exec);
                if (!exec) return null;
                if (IsBoolean(v)) return !Values.ToBool(v);
                return (double)~(long)Values.ToDouble(v);
            }
            return ParseComparison(exec);
        }

        private object ParseComparison(bool exec)
        {
            object left = ParseConcat(exec);
            while (Peek.Kind == TokenKind.Operator && (Peek.Text == "=" || Peek.Text == "<>" || Peek.Text == "<" || Peek.Text == ">" || Peek.Text == "<=" || Peek.Text == ">="))
            {
                string op = Next().Text;
                object right = ParseConcat(exec);
                if (exec) left = Compare(left, right, op);
            }
            return left;
        }

        private static bool Compare(object left, object right, string op)
        {
            int c;
            bool bothText = left is string && right is string;
            if (!bothText && Values.IsNumeric(left) && Values.IsNumeric(right))
                c = Values.ToDouble(left).CompareTo(Values.ToDouble(right));
            else
                c = string.CompareOrdinal(Values.ToText(left), Values.ToText(right));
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

        private object ParseConcat(bool exec)
        {
            object left = ParseAdditive(exec);
            while (Peek.Is("&"))
            {
                Next();
                object right = ParseAdditive(exec);
                if (exec) left = Values.ToText(left) + Values.ToText(right);
            }
            return left;
        }

        private object ParseAdditive(bool exec)
        {
            object left = ParseMod(exec);
            while (Peek.Is("+") || Peek.Is("-"))
            {
                string op = Next().Text;
                object right = ParseMod(exec);
                if (!exec) continue;
                if (op == "+" && left is string && right is string)
                    left = (string)left + (string)right;
                else
                    left = op == "+" ? Values.ToDouble(left) + Values.ToDouble(right) : Values.ToDouble(left) - Values.ToDouble(right);
            }
            return left;
        }

        private object ParseMod(bool exec)
        {
            object left = ParseIntegerDivision(exec);
            while (Peek.Is("Mod"))
            {
                Next();
                object right = ParseIntegerDivision(exec);
                if (exec) left = (double)(RoundedLong(left) % NonZero(RoundedLong(right)));
            }
            return left;
        }

        private object ParseIntegerDivision(bool exec)
        {
            object left = ParseMultiplicative(exec);
            while (Peek.Is("\\"))
            {
                Next();
                object right = ParseMultiplicative(exec);
                if (exec) left = (double)(RoundedLong(left) / NonZero(RoundedLong(right)));
            }
            return left;
        }

        private static long RoundedLong(object v)
        {
            return (long)Math.Round(Values.ToDouble(v), MidpointRounding.ToEven);
        }

        private static long NonZero(long v)
        {
            if (v == 0) throw new ScriptException("Division by zero");
            return v;
        }

        private object ParseMultiplicative(bool exec)
        {
            object left = ParseUnary(exec);
            while (Peek.Is("*") || Peek.Is("/"))
            {
                string op = Next().Text;
                object right = ParseUnary(exec);
                if (!exec) continue;
                if (op == "*")
                    left = Values.ToDouble(left) * Values.ToDouble(right);
                else
                {
                    double divisor = Values.ToDouble(right);
                    if (divisor == 0) throw new ScriptException("Division by zero");
                    left = Values.ToDouble(left) / divisor;
                }
            }
            return left;
        }

        private object ParseUnary(bool exec)
        {
            if (Peek.Is("-"))
            {
                Next();
                object v = ParseUnary(exec);
                return exec ? (object)(-Values.ToDouble(v)) : null;
            }
            if (Peek.Is("+"))
            {
                Next();
                object v = ParseUnary(exec);
                return exec ? (object)Values.ToDouble(v) : null;
            }
            return ParsePower(exec);
        }

        private object ParsePower(bool exec)
        {
            object left = ParsePrimary(exec);
            while (Peek.Is("^"))
            {
                Next();
                object right = ParsePrimary(exec);
                if (exec) left = Math.Pow(Values.ToDouble(left), Values.ToDouble(right));
            }
            return left;
        }

        private object ParsePrimary(bool exec)
        {
            int start = _pos;
            Token t = Next();
            switch (t.Kind)
            {
                case TokenKind.Number:
                    return t.Number;
                case TokenKind.String:
                    return t.Text;
                case TokenKind.Operator:
                    if (t.Text == "(")
                    {
                        object v = ParseExpression(exec);
                        Expect(")");
                        return v;
                    }
                    break;
                case TokenKind.Identifier:
                    if (t.Is("True")) return true;
                    if (t.Is("False")) return false;
                    if (t.Is("Empty") || t.Is("Null") || t.Is("Nothing")) return null;
                    if (Peek.Is("("))
                    {
                        Next();
                        List<object> args = ParseArgumentList(exec);
                        return exec ? Functions.Call(t.Text, _context, args.ToArray(), t.Line) : null;
                    }
                    if (!exec) return null;
                    object variable;
                    if (_context.TryGetVariable(t.Text, out variable)) return variable;
                    return Functions.Call(t.Text, _context, new object[0], t.Line);
            }
            _pos = start;
            throw Error("Unexpected " + t);
        }

        #endregion
    }
}
