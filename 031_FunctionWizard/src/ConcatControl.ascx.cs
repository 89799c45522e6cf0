using System;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using FunctionWizard;
using VBScriptParser;
using VBScriptParser.ParserLogic;
public partial class UserControls_FunctionWizard_ConcatControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    /// <summary>
    /// Runs at Init so the Add and Remove child controls have their tokens before their Load and
    /// event handlers run.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Remove.ParentToken = ParentToken;
        Remove.Token = Token;
    }
    /// <summary>
    /// Shown only after this control's own add/remove postback; Session["LastControlId"] must not
    /// be null on postback.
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

        concat.Text = "&";
    }

    public VBToken Token { get; set; }
    public VBToken ParentToken { get; set; }
}
