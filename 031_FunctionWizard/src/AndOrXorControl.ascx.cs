using System;
using System.Linq;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using FunctionWizard;
using VBScriptParser.ParserLogic;
using VBScriptParser;
using Resources;

public partial class UserControls_FunctionWizard_AndOrXorControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    public VBToken Token { get; set; }
    public VBToken ParentToken { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Remove.ParentToken = ParentToken;
        Remove.Token = Token;
        
    }

    /// <summary>
    /// Add and Remove stay visible only on the postback that this control itself raised, which is
    /// matched by its ClientID in Session["LastControlId"]. That session entry must exist on every
    /// postback, or ToString throws.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // User hides controls, when hes done with cursor over image
        if (!IsPostBack)
            addRemove.Visible = false;
        
        // If is a postback becaused of clicking add/remove - then the plus/minus image shoul always be visible
        if (IsPostBack && Session["LastControlId"].ToString() == ClientID)
        {
            addRemove.Visible = true;
            Add.Visible = false;
        }
        // Postback caused by button other than add/remove in older add/remove panel,
        // so make sure it's hidden on next "show".
        else
            addRemove.Visible = false;

        // The check order matters, because "xor" also contains "or" and must be tested before it.
        // Any token text containing "and" anywhere wins first. If none match, the text stays as
        // set in markup.
        var value = Token.ToString().ToLower();
        
        if (value.Contains("and"))
        {
            AndOrXor.Text = Resource.ASSISTANT_CONTROL_ANDORXOR_AND;
        }
        else if(value.Contains("xor"))
        {
            AndOrXor.Text = Resource.ASSISTANT_CONTROL_ANDORXOR_XOR;
        }
        else if (value.Contains("or"))
        {
            AndOrXor.Text = Resource.ASSISTANT_CONTROL_ANDORXOR_OR;
        }
    }
}
