/*
 * Runs a node's named script through ScriptRunnerWrapper and writes one log line about the
 * outcome. The optional arguments go to the wrapper unchanged. They are also turned into a
 * readable ", NAME=value" list, which is used only in that log line.
 */
using HouseBaseData;
using HouseBaseData.Log;
using ScriptRunner;
using System;

namespace GarsaVex.Helper
{
    internal class ScriptRunnerHelper
    {
        public static void RunScript(HBNode node, string attributeName, ILog log, string text = null, double value = double.MinValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            string parameters = string.Empty;
            if (!string.IsNullOrEmpty(text)) { parameters += ", TEXT=" + text; }
            // double.MinValue marks "no value given", so VALUE is logged only when the argument
            // differs from it by more than 0.01.
            if (Math.Abs(value - double.MinValue) > 0.01) { parameters += ", VALUE=" + value.ToString(); }
            if (!string.IsNullOrEmpty(p1)) { parameters += ", P1=" + p1; }
            if (!string.IsNullOrEmpty(p2)) { parameters += ", P2=" + p2; }
            if (!string.IsNullOrEmpty(p3)) { parameters += ", P3=" + p3; }
            if (!string.IsNullOrEmpty(p4)) { parameters += ", P4=" + p4; }
            if (!string.IsNullOrEmpty(p5)) { parameters += ", P5=" + p5; }
            if (!string.IsNullOrEmpty(p6)) { parameters += ", P6=" + p6; }
            if (!string.IsNullOrEmpty(p7)) { parameters += ", P7=" + p7; }
            if (!string.IsNullOrEmpty(p8)) { parameters += ", P8=" + p8; }
            if (!string.IsNullOrEmpty(p9)) { parameters += ", P9=" + p9; }
            // This path is built only for the log text; the wrapper receives the node and
            // attribute name instead.
            string methoden = node.HouseBasePathRelative + "\\" + attributeName + ".txt";

            var result = ScriptRunnerWrapper.RunScript(node.HouseBaseRootOrBestGuess, node, attributeName, null, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
            // An empty or null result counts as success; any other text is treated as the error
            // message and appended after "-->".
            var resultInfo = string.IsNullOrEmpty(result) ? "Successfully executed Program " + methoden + parameters : "[ERR] Error executing Program " + methoden + parameters + " --> " + result;
            log.LogAction("[ScriptRunner] " + resultInfo);
        }
    }
}
