/*
 * Edits a literal token through a text box. Init passes the token and its parent to the nested add
 * and remove controls and fills the box with the token's text, quotes removed. Load refills an
 * empty box the same way and shows the add/remove panel only on a postback from this control. A
 * text change builds a new literal statement, puts it in place of the old token in the parent and
 * repoints the nested controls.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using FunctionWizard;
using HouseBaseData;
using VBScriptParser;
using VBScriptParser.ParserLogic;

public class UserControls_FunctionWizard_ReturnLiteralControl : System.Web.UI.UserControl, FunctionWizard.IFunctionWizardControl
{
    protected UserControls_FunctionWizard_AddControl Add;
    protected UserControls_FunctionWizard_RemoveControl Remove;
    protected Panel addRemove;
    protected TextBox TextBoxPrg;
    protected Panel OverPanel;
    protected Panel addRemovePanel;

    protected void Page_Init(object sender, EventArgs e)
    {

        Add.ParentToken = ParentToken;
        Add.Token = Token;

        Remove.ParentToken = ParentToken;
        Remove.Token = Token;

        if (Token != null)
        {
            this.TextBoxPrg.Text = Token.ToString().Replace("\"", "");
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            addRemove.Visible = false;
        }

        if (IsPostBack && Session["LastControlId"].ToString() == this.ClientID)
        {
            addRemove.Visible = true;
            Add.Visible = false;
        }
        else
        {
            addRemove.Visible = false;
        }

        if (string.IsNullOrEmpty(TextBoxPrg.Text) && !string.IsNullOrEmpty(Token.ToString()))
        {
            TextBoxPrg.Text = Token.ToString().Replace("\"", "");
        }

    }

    /// <summary>
    /// The text is tried as an int, then a bool, then taken as a string: "42" gives an IntLiteral,
    /// "true" a BoolLiteral with keyword text "True", and say "hi" a StringLiteral written "say
    /// ""hi""" with inner quotes doubled.
    /// </summary>
    protected void TextBoxPrgOnTextChanged(object sender, EventArgs e)
    {
        int i;
        bool b;
        VBToken literalstatement;
        if (Int32.TryParse(TextBoxPrg.Text, out i))
        {
            literalstatement = new LiteralStatement(new IntLiteral(i.ToString()));
        }
        else if (Boolean.TryParse(TextBoxPrg.Text, out b))
        {
            literalstatement = new LiteralStatement(new BoolLiteral(new KeywordToken(b.ToString())));
        }
        else
        {
            literalstatement = new LiteralStatement(new StringLiteral("\"" + TextBoxPrg.Text.Replace("\"", "\"\"") + "\""));
        }
        // The new node takes the old Id and is added while the old token is still in the parent,
        // which drops it right after.
        literalstatement.Id = Token.Id;
        ParentToken.AddElement(Token, literalstatement);
        ParentToken.RemoveElement(Token);
        Token = literalstatement;

        Add.Token = literalstatement;
        Remove.Token = literalstatement;

        if (Token != literalstatement)
        {
            Token.AddElement(Token, literalstatement);
            Token.Id = literalstatement.Id;
        }

    }

    public VBToken Token { get; set; }
    public VBToken ParentToken { get; set; }
}
