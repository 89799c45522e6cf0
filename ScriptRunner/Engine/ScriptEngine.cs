using System;
using HouseBaseData;

namespace ScriptRunner.Engine
{
    /// <summary>
    /// Runs scripts and evaluates expressions for the callers (<see cref="ScriptRunnerWrapper"/>,
    /// <see cref="DirectGateway.DirectGateway"/> and the device functions).
    /// </summary>
    public static class ScriptEngine
    {
        /// <summary>
        /// Runs <paramref name="script"/>, or, if it is empty, the script stored in the context
        /// node's attribute <paramref name="attributeName"/>. Returns an empty string on success,
        /// else the error text.
        /// </summary>
        public static string Run(ScriptContext context, string attributeName, string script)
        {
            string where = "script";
            try
            {
                if (string.IsNullOrEmpty(script) && !string.IsNullOrEmpty(attributeName))
                {
                    if (context.Node == null)
                        return "Error: no node to read the program '" + attributeName + "' from";
                    where = context.Node.EntryName + "/" + attributeName;
                    script = context.Node.ReadText(attributeName);
                }
                Interpreter.Run(script, context);
                return string.Empty;
            }
            catch (Exception e)
            {
                return "Error in " + where + ": " + e.Message;
            }
        }

        /// <summary>
        /// Evaluates an expression; errors are thrown as <see cref="ScriptException"/>.
        /// </summary>
        public static object Evaluate(ScriptContext context, string expression)
        {
            return Interpreter.Evaluate(expression, context);
        }

        /// <summary>
        /// Runs the program stored in <paramref name="attributeName"/> of <paramref name="node"/>
        /// (nothing if it is empty) from within a running script, on the same data root.
        /// </summary>
        internal static void RunNodeProgram(ScriptContext caller, HBNode node, string attributeName)
        {
            string script = node.ReadText(attributeName);
            if (string.IsNullOrWhiteSpace(script)) return;
            try
            {
                Interpreter.Run(script, new ScriptContext(caller.HouseBaseRoot, node));
            }
            catch (ScriptException e)
            {
                throw new ScriptException(node.EntryName + "/" + attributeName + ": " + e.Message);
            }
        }
    }
}
