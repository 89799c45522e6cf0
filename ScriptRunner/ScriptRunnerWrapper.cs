using System;
using HouseBaseData;
using ScriptRunner.Engine;

namespace ScriptRunner
{
    /// <summary>
    /// Entry points of the script engine: run a node's program or a script text (RunScript) and
    /// evaluate conditions and values (Eval...). TEXT, VALUE and P1..P9 are handed to the script;
    /// VALUE double.MinValue means none. Without a data root the node's root, else the program's
    /// root (HouseBaseData.GlobalParameters.HouseBaseRoot) is used.
    /// </summary>
    public static class ScriptRunnerWrapper
    {
        /// <summary>
        /// Runs a script text. Returns an empty string on success, else the error text.
        /// </summary>
        public static string RunScript(string script)
        {
            return RunScript(null, (HBNode)null, null, script);
        }

        /// <summary>
        /// Runs <paramref name="script"/> or, if it is empty, the program stored in the node's
        /// attribute <paramref name="attributeName"/> (e.g. "Prg_On"). Returns an empty string on
        /// success, else the error text.
        /// </summary>
        public static string RunScript(HBNode node, string attributeName = null, string script = null, string text = null, double value = ScriptContext.NoValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            return RunScript(null, node, attributeName, script, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
        }

        /// <summary>
        /// As <see cref="RunScript(HBNode, string, string, string, double, string, string, string, string, string, string, string, string, string)"/>
        /// on the given data root.
        /// </summary>
        public static string RunScript(string houseBaseRoot, HBNode node, string attributeName, string script = null, string text = null, double value = ScriptContext.NoValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            return RunScriptWithRefs(houseBaseRoot, node, attributeName, script, ref text, ref value, ref p1, ref p2, ref p3, ref p4, ref p5, ref p6, ref p7, ref p8, ref p9);
        }

        /// <summary>
        /// Runs a script text on the given root and hands back what it left in TEXT, VALUE and
        /// P1..P9.
        /// </summary>
        public static string RunScriptWithRefs(HBRoot houseBaseRoot, HBNode node, string script, ref string text, ref double value, ref string p1, ref string p2, ref string p3, ref string p4, ref string p5, ref string p6, ref string p7, ref string p8, ref string p9)
        {
            return RunScriptWithRefs(houseBaseRoot != null ? houseBaseRoot.HouseBasePath : null, node, null, script, ref text, ref value, ref p1, ref p2, ref p3, ref p4, ref p5, ref p6, ref p7, ref p8, ref p9);
        }

        /// <summary>
        /// Runs a script (or the node's program <paramref name="attributeName"/>) and hands back
        /// what it left in TEXT, VALUE and P1..P9. Returns an empty string on success, else the
        /// error text.
        /// </summary>
        public static string RunScriptWithRefs(string houseBaseRoot, HBNode node, string attributeName, string script, ref string text, ref double value, ref string p1, ref string p2, ref string p3, ref string p4, ref string p5, ref string p6, ref string p7, ref string p8, ref string p9)
        {
            var context = new ScriptContext(houseBaseRoot, node) { Text = text, Value = value };
            string[] p = { null, p1, p2, p3, p4, p5, p6, p7, p8, p9 };
            Array.Copy(p, context.P, 10);
            string result = ScriptEngine.Run(context, attributeName, script);
            text = context.Text;
            value = context.Value;
            p1 = context.P[1];
            p2 = context.P[2];
            p3 = context.P[3];
            p4 = context.P[4];
            p5 = context.P[5];
            p6 = context.P[6];
            p7 = context.P[7];
            p8 = context.P[8];
            p9 = context.P[9];
            return result;
        }

        /// <summary>
        /// Evaluates an expression; Empty (null) if it is empty or fails.
        /// </summary>
        public static object Eval(string script)
        {
            return EvalCore(null, null, script, null, ScriptContext.NoValue, false, null, null, null, null, null, null, null, null, null);
        }

        /// <summary>
        /// Evaluates an expression; a failure is thrown (<see cref="ScriptException"/>).
        /// </summary>
        public static object EvalWithException(string script)
        {
            return EvalCore(null, null, script, null, ScriptContext.NoValue, true, null, null, null, null, null, null, null, null, null);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as true or false; false if it is empty or fails.
        /// </summary>
        public static bool EvalBool(string script)
        {
            return EvalBool(null, script, null, ScriptContext.NoValue);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as true or false with TEXT, VALUE and P1..P9 set.
        /// </summary>
        public static bool EvalBool(string script, string text, double value, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            return EvalBool(null, script, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as true or false on the given data root.
        /// </summary>
        public static bool EvalBool(string houseBaseRoot, string script, string text = null, double value = ScriptContext.NoValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            object v = EvalCore(houseBaseRoot, null, script, text, value, false, p1, p2, p3, p4, p5, p6, p7, p8, p9);
            return v == null ? false : Values.ToBool(v);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a number; 0 if it is empty or fails.
        /// </summary>
        public static float EvalFloat(string script)
        {
            return EvalFloat(null, script, null, ScriptContext.NoValue);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a number with TEXT, VALUE and P1..P9 set.
        /// </summary>
        public static float EvalFloat(string script, string text, double value, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            return EvalFloat(null, script, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a number on the given data root.
        /// </summary>
        public static float EvalFloat(string houseBaseRoot, string script, string text = null, double value = ScriptContext.NoValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            object v = EvalCore(houseBaseRoot, null, script, text, value, false, p1, p2, p3, p4, p5, p6, p7, p8, p9);
            return v == null ? 0 : (float)Values.ToDouble(v);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a whole number (halves to even); 0 if it is empty or fails.
        /// </summary>
        public static int EvalInt(string script)
        {
            return EvalInt(null, script, null, ScriptContext.NoValue);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a whole number (halves to even) with TEXT, VALUE and P1..P9 set.
        /// </summary>
        public static int EvalInt(string script, string text, double value, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            return EvalInt(null, script, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a whole number (halves to even) on the given data root.
        /// </summary>
        public static int EvalInt(string houseBaseRoot, string script, string text = null, double value = ScriptContext.NoValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            object v = EvalCore(houseBaseRoot, null, script, text, value, false, p1, p2, p3, p4, p5, p6, p7, p8, p9);
            return v == null ? 0 : Values.ToInt(v);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a text; string.Empty if it is empty or fails.
        /// </summary>
        public static string EvalString(string script)
        {
            return EvalString(null, script, null, ScriptContext.NoValue);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a text with TEXT, VALUE and P1..P9 set.
        /// </summary>
        public static string EvalString(string script, string text, double value, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            return EvalString(null, script, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
        }

        /// <summary>
        /// Evaluates <paramref name="script"/> as a text on the given data root.
        /// </summary>
        public static string EvalString(string houseBaseRoot, string script, string text = null, double value = ScriptContext.NoValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            object v = EvalCore(houseBaseRoot, null, script, text, value, false, p1, p2, p3, p4, p5, p6, p7, p8, p9);
            return v == null ? string.Empty : Values.ToText(v);
        }

        internal static object EvalCore(string houseBaseRoot, HBNode node, string script, string text, double value, bool throwOnError, string p1, string p2, string p3, string p4, string p5, string p6, string p7, string p8, string p9)
        {
            var context = new ScriptContext(houseBaseRoot, node) { Text = text, Value = value };
            string[] p = { null, p1, p2, p3, p4, p5, p6, p7, p8, p9 };
            Array.Copy(p, context.P, 10);
            try
            {
                return ScriptEngine.Evaluate(context, script);
            }
            catch (Exception)
            {
                if (throwOnError) throw;
                return null;
            }
        }
    }
}
