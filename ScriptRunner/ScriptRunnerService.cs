using HouseBaseData;
using InterfacesAndClasses;

namespace ScriptRunner
{
    /// <summary>
    /// The engine as the shared parts of InterfacesAndClasses (224) reach it: a program sets
    /// <c>InterfacesAndClasses.GlobalParameters.ScriptRunner = new ScriptRunner.ScriptRunnerService()</c>
    /// at its start, and Trigger_Control and InterfacesAndClasses.ScriptRunner call it from there
    /// (224 does not reference this assembly).
    /// </summary>
    public class ScriptRunnerService : IScriptRunner
    {
        /// <summary>
        /// Evaluates a rule as true or false with VALUE (and P1..P9) set; false if it fails.
        /// </summary>
        public bool EvalInternal(string HouseBaseRoot, string Expression, HBNode Node, double Value, object Arg5, object Arg6, object Arg7,
            object Arg8, object Arg9, object Arg10, object Arg11, object Arg12, object Arg13)
        {
            object v = ScriptRunnerWrapper.EvalCore(HouseBaseRoot, Node, Expression, null, Value, false,
                Text(Arg5), Text(Arg6), Text(Arg7), Text(Arg8), Text(Arg9), Text(Arg10), Text(Arg11), Text(Arg12), Text(Arg13));
            return Engine.Values.ToBool(v);
        }

        /// <summary>
        /// Runs Script, or the program in the node's property PropName, with TEXT (Arg5), VALUE and
        /// P1..P9 (Arg7..Arg15) set.
        /// </summary>
        public void RunScriptInternal(string HouseBaseRoot, HBNode Node, string PropName, string Script, object Arg5, double Value, object Arg7,
            object Arg8, object Arg9, object Arg10, object Arg11, object Arg12, object Arg13, object Arg14, object Arg15)
        {
            ScriptRunnerWrapper.RunScript(HouseBaseRoot, Node, PropName, Script, Text(Arg5), Value,
                Text(Arg7), Text(Arg8), Text(Arg9), Text(Arg10), Text(Arg11), Text(Arg12), Text(Arg13), Text(Arg14), Text(Arg15));
        }

        /// <summary>
        /// Evaluates an expression with VALUE and P1..P9 set; a failure is thrown. Reached late
        /// bound from InterfacesAndClasses.ScriptRunner.Eval, which needs the value itself.
        /// </summary>
        public object Eval(string HouseBaseRoot, string Expression, double Value, string P1, string P2, string P3, string P4, string P5,
            string P6, string P7, string P8, string P9)
        {
            return ScriptRunnerWrapper.EvalCore(HouseBaseRoot, null, Expression, null, Value, true, P1, P2, P3, P4, P5, P6, P7, P8, P9);
        }

        private static string Text(object v)
        {
            return v == null ? null : Engine.Values.ToText(v);
        }
    }
}
