/*
 * Edits one comment token of a parsed VBScript tree. On init it shows the token's value in a
 * single-line textbox and passes the token and its parent to the add and remove controls, and text
 * changes are written back into the token. Token, ParentToken and HideAdd must be set before
 * Page_Init runs.
 */
using System;
using System.Web.Profile;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using FunctionWizard;
using ParserLogic = VBScriptParser.ParserLogic;
using VBScriptParser;

public partial class UserControls_FunctionWizard_CommentControl : UserControl, IFunctionWizardControl
{
    protected void Page_Init(object sender, EventArgs e)
    {
        CommentTextbox.Text = CommentToken.Value;
        CommentTextbox.TextMode = TextBoxMode.SingleLine;
        CommentTextbox.Attributes["style"] = "margin-top:15px;";
        
        Add.Visible = HideAdd == false;

        Add.ParentToken = ParentToken;
        Add.Token = Token;

        Remove.ParentToken = ParentToken;
        Remove.Token = Token;

    }

    /// <summary>
    /// The cast throws if Token is not a Comment.
    /// </summary>
    public ParserLogic.Comment CommentToken => (ParserLogic.Comment)Token;

    public VBToken ParentToken { get; set; }
    public VBToken Token { get; set; }
    public bool HideAdd { get; set; }

    protected void CommentTextbox_OnTextChanged(object sender, EventArgs e)
    {
        // Writes into the token object itself, not into a copy held by this control.
        CommentToken.Value = CommentTextbox.Text;
    }
}
