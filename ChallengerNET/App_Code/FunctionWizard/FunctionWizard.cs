using System.Web.UI;
using VBScriptParser;

namespace FunctionWizard
{
    /// <summary>
    /// A control of the function wizard: it shows one token of the program tree (Token) within the
    /// token that holds it (ParentToken).
    /// </summary>
    public interface IFunctionWizardControl
    {
        VBToken Token { get; set; }

        VBToken ParentToken { get; set; }
    }

    /// <summary>
    /// The wizard page: it holds the picker that inserts the next function.
    /// </summary>
    public interface IAssistant
    {
        Control GetAssistant();
    }
}
