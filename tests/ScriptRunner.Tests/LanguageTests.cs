using System;
using ScriptRunner.Engine;
using Xunit;

namespace ScriptRunner.Tests
{
    /// <summary>
    /// The script language: statements, conditions and the Eval kinds.
    /// </summary>
    public class LanguageTests
    {
        [Fact]
        public void RunScript_takes_the_If_branch_that_holds_and_hands_back_TEXT_and_VALUE()
        {
            string text = null;
            double value = 7;
            string p1 = "x", p2 = null, p3 = null, p4 = null, p5 = null, p6 = null, p7 = null, p8 = null, p9 = null;
            string script = "If VALUE > 10 Then\r\n  TEXT = \"big\"\r\nElseIf VALUE > 5 And P1 = \"x\" Then\r\n"
                + "  TEXT = \"middle\" : VALUE = VALUE * 2 ' doubled\r\nElse\r\n  TEXT = \"small\"\r\nEnd If\r\n"
                + "If TEXT = \"big\" Then P2 = \"no\" Else P2 = \"yes\"";

            string error = ScriptRunnerWrapper.RunScriptWithRefs((string)null, null, null, script, ref text, ref value,
                ref p1, ref p2, ref p3, ref p4, ref p5, ref p6, ref p7, ref p8, ref p9);

            Assert.Equal(string.Empty, error);
            Assert.Equal("middle", text);
            Assert.Equal(14, value);
            Assert.Equal("yes", p2);
        }

        [Fact]
        public void RunScript_returns_the_error_with_its_line_after_running_what_came_before()
        {
            string text = null;
            double value = ScriptContext.NoValue;
            string p = null, p2 = null, p3 = null, p4 = null, p5 = null, p6 = null, p7 = null, p8 = null, p9 = null;

            string error = ScriptRunnerWrapper.RunScriptWithRefs((string)null, null, null, "TEXT = \"ran\"\nNoSuchCall 1, 2",
                ref text, ref value, ref p, ref p2, ref p3, ref p4, ref p5, ref p6, ref p7, ref p8, ref p9);

            Assert.Equal("ran", text);
            Assert.Contains("NoSuchCall", error);
            Assert.Contains("line 2", error);
        }

        [Fact]
        public void Skipped_branches_call_nothing()
        {
            // The unknown call stands in the branch not taken, so it is never called.
            Assert.Equal(string.Empty, ScriptRunnerWrapper.RunScript("If False Then NoSuchCall \"x\"\nIf 1 = 2 Then\nNoSuchCall\nEnd If"));
        }

        [Fact]
        public void EvalBool_evaluates_conditions_on_VALUE_and_TEXT()
        {
            Assert.True(ScriptRunnerWrapper.EvalBool("VALUE >= 20 And Not TEXT = \"off\"", "on", 20));
            Assert.False(ScriptRunnerWrapper.EvalBool("VALUE >= 20 And Not TEXT = \"off\"", "off", 20));
            Assert.False(ScriptRunnerWrapper.EvalBool("False"));
            Assert.False(ScriptRunnerWrapper.EvalBool(""));
        }

        [Fact]
        public void EvalFloat_EvalInt_and_EvalString_convert_the_result()
        {
            Assert.Equal(3.5f, ScriptRunnerWrapper.EvalFloat(null, "VALUE * 0.1 + 1", null, 25));
            Assert.Equal(2, ScriptRunnerWrapper.EvalInt("CInt(2.5) + 7 \\ 4 - 1"));
            Assert.Equal("Temp 21.5 C", ScriptRunnerWrapper.EvalString("\"Temp \" & VALUE & \" \" & Left(P1, 1)", null, 21.5, "Celsius"));
        }

        [Fact]
        public void A_failing_Eval_gives_the_default_and_EvalWithException_throws()
        {
            Assert.Null(ScriptRunnerWrapper.Eval("1 +"));
            Assert.Equal(0, ScriptRunnerWrapper.EvalInt("1 / 0"));
            Assert.Throws<ScriptException>(() => ScriptRunnerWrapper.EvalWithException("GetRelaisValue(\"none\") ="));
        }
    }
}
