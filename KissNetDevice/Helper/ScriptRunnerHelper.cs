/*
 * Runs a script attribute of a node through ScriptRunnerWrapper and logs one line saying whether
 * it succeeded. Optional arguments are passed through unchanged and also formatted into the log
 * line, and an empty result from the wrapper counts as success.
 */
using System;
using HouseBaseData;
using HouseBaseData.Log;
using ScriptRunner;

namespace KissNetDevice.Helper
{
    class ScriptRunnerHelper
    {
        /// <summary>
        /// double.MinValue marks "no value" and null or empty strings mark absent parameters; none
        /// of these reach the log text.
        /// </summary>
        public static void RunScript(HBNode node, string attributeName, ILog log, string text = null, double value = double.MinValue, string p1 = null, string p2 = null, string p3 = null, string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            string p = string.Empty;
            if (!string.IsNullOrEmpty(text))
            {
                p += ", TEXT=" + text;
            }
            // Only the default sentinel is skipped; any real value, including 0, is logged.
            if (Math.Abs(value - double.MinValue) > 0.01)
            {
                p += ", VALUE=" + value.ToString();
            }
            if (!string.IsNullOrEmpty(p1))
            {
                p += ", P1=" + p1;
            }
            if (!string.IsNullOrEmpty(p2))
            {
                p += ", P2=" + p2;
            }
            if (!string.IsNullOrEmpty(p3))
            {
                p += ", P3=" + p3;
            }
            if (!string.IsNullOrEmpty(p4))
            {
                p += ", P4=" + p4;
            }
            if (!string.IsNullOrEmpty(p5))
            {
                p += ", P5=" + p5;
            }
            if (!string.IsNullOrEmpty(p6))
            {
                p += ", P6=" + p6;
            }
            if (!string.IsNullOrEmpty(p7))
            {
                p += ", P7=" + p7;
            }
            if (!string.IsNullOrEmpty(p8))
            {
                p += ", P8=" + p8;
            }
            if (!string.IsNullOrEmpty(p9))
            {
                p += ", P9=" + p9;
            }

            // Shown only in the log: for example, node path "Room\\Lamp" with attribute "OnClick"
            // gives "Room\\Lamp\\OnClick.txt".
            string str = node.HouseBasePathRelative + "\\" + attributeName + ".txt";
            string resultMessage = ScriptRunner.ScriptRunnerWrapper.RunScript(node.HouseBaseRootOrBestGuess, node, attributeName, null, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
            string message;
            // Any non-empty text returned by the wrapper is treated as an error message and
            // appended after "-->".
            if (string.IsNullOrEmpty(resultMessage))
            {
                message = "Successfully executed Program " + str + p;
            }
            else
            {
                message = "[ERR] Error executing Program " + str + p + " --> " + resultMessage;
            }
            log.LogAction("[ScriptRunner] " + message);
        }
    }
}
