using System.Web.UI;
using VBScriptParser;
using VBScriptParser.ParserLogic;

namespace FunctionWizard
{
    /// <summary>
    /// Picks the wizard control that shows a token of the program tree and loads it with its token.
    /// </summary>
    public static class FunctionWizardControlMapper
    {
        private const string Folder = "~/UserControls/FunctionWizard/";

        /// <summary>
        /// Loads the control for the token's kind into the parent's context; Token and ParentToken are
        /// set before the control is added, so they stand when its Init runs. isReturn picks the
        /// controls of a return value (value = ...).
        /// </summary>
        public static IFunctionWizardControl CreateControl(VBToken token, TemplateControl parent, VBToken parentToken, bool isReturn = false)
        {
            var control = (IFunctionWizardControl)parent.LoadControl(Folder + ControlName(token, isReturn) + ".ascx");
            control.Token = token;
            control.ParentToken = parentToken;
            return control;
        }

        private static string ControlName(VBToken token, bool isReturn)
        {
            if (token is IfStmt)
                return "IfControl";
            if (token is IffStmt)
                return "IffControl";
            if (token is Comment)
                return "CommentControl";
            if (token is BrickFunction)
                return "FunctionControl";
            if (token is AndOrXorStmt)
                return "AndOrXorControl";
            var op = token as BinaryOperator;
            if (op != null)
            {
                switch ((op.Operator ?? string.Empty).Trim().ToLower())
                {
                    case "&":
                        return "ConcatControl";
                    case "and":
                    case "or":
                    case "xor":
                        return "AndOrXorControl";
                    case "=":
                    case "<>":
                    case "<":
                    case ">":
                    case "<=":
                    case ">=":
                    case "=<":
                    case "=>":
                        return "CompareControl";
                    default:
                        return "CalculateControl";
                }
            }
            if (isReturn && token is Literals)
                return "ReturnLiteralControl";
            if (isReturn && (token is BinaryExpression || token is SpecialExpr || token is AssignStatement))
                return "ReturnBinaryControl";
            if (token is Expression)
                return "ExpressionControl";
            return "DefaultControl";
        }
    }
}
