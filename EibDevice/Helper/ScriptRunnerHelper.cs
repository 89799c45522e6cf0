/*
 * Runs a script for an attribute of a house base node through ScriptRunnerWrapper and logs the
 * outcome together with the arguments that were supplied.
 */
using System;
using HouseBaseData;
using HouseBaseData.Log;
using ScriptRunner;

namespace EibDevice.Helper
{
    class ScriptRunnerHelper
    {
        public static void RunScript(HBNode node, string attributeName, ILog log, string text = null, double value = Double.MinValue, string p1 = null, string p2 = null,
            string p3 = null, string p4 = null, string p5 = null, string p6 = null,
            string p7 = null, string p8 = null, string p9 = null)
        {
            string detailText = string.Empty;
            if (!string.IsNullOrEmpty(text))
                detailText += ", TEXT=" + text;
            // Double.MinValue is the "no value" default, so VALUE is logged only when the value
            // differs from it by more than 0.01. Example: text "on", value 3 and p2 "x" give ",
            // TEXT=on, VALUE=3, P2=x".
            if (Math.Abs(value - Double.MinValue) > 0.01)
                detailText += ", VALUE=" + value.ToString();
            if (!string.IsNullOrEmpty(p1))
                detailText += ", P1=" + p1;
            if (!string.IsNullOrEmpty(p2))
                detailText += ", P2=" + p2;
            if (!string.IsNullOrEmpty(p3))
                detailText += ", P3=" + p3;
            if (!string.IsNullOrEmpty(p4))
                detailText += ", P4=" + p4;
            if (!string.IsNullOrEmpty(p5))
                detailText += ", P5=" + p5;
            if (!string.IsNullOrEmpty(p6))
                detailText += ", P6=" + p6;
            if (!string.IsNullOrEmpty(p7))
                detailText += ", P7=" + p7;
            if (!string.IsNullOrEmpty(p8))
                detailText += ", P8=" + p8;
            if (!string.IsNullOrEmpty(p9))
                detailText += ", P9=" + p9;

            // This path is built only for the log line; the wrapper receives the node and the
            // attribute name instead.
            var scriptName = node.HouseBasePathRelative + @"\" + attributeName + ".txt";

            var retScript = ScriptRunnerWrapper.RunScript(node.HouseBaseRootOrBestGuess, node,
                attributeName, null,
                text: text,
                value: value,
                p1: p1, p2: p2, p3: p3, p4: p4, p5: p5, p6: p6, p7: p7, p8: p8, p9: p9);
            // An empty or null return from the wrapper counts as success; any other text is
            // treated as the error and appended.
            var ret = string.IsNullOrEmpty(retScript)
                ? $"Successfully executed Program {scriptName}" + detailText
                : $"[ERR] Error executing Program {scriptName}" + detailText + " --> " + retScript;

            // log is called directly, so a null log throws here after the script has already run.
            log.LogAction($"[ScriptRunner] " + ret);
        }
    }
}
