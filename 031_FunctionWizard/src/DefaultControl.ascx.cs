/*
 * Lets the user edit a token as raw program text. Page_Init passes the token and its parent to Add
 * and Remove, hides both when HideAddRemove is set, and fills the text box. Changing the text
 * replaces the token in its parent with a new CodeBlock.
 */
using System;
using FunctionWizard;
using VBScriptParser;
using VBScriptParser.ParserLogic;

public partial class UserControls_FunctionWizard_DefaultControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    public VBToken ParentToken { get; set; }
    public VBToken Token { set; get; }
    public bool HideAddRemove { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Add.Visible = HideAddRemove ? false : true;

        Remove.ParentToken = ParentToken;
        Remove.Token = Token;
        Remove.Visible = HideAddRemove ? false : true;

        if (Token != null)
            TextBoxPrg.Text = Token.ToString();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Refills the box only when it is empty, so text already posted back is kept.
        if (string.IsNullOrEmpty(TextBoxPrg.Text) && !string.IsNullOrEmpty(Token.ToString()))
        {
            TextBoxPrg.Text = Token.ToString();
        }
    }

    protected void TextBoxPrgOnTextChanged(object sender, EventArgs eventArgs)
    {
         // The new CodeBlock keeps the old Id and goes to AddElement with the old token before
         // that is removed; then Add and Remove point at it.
         VBToken t = new CodeBlock(TextBoxPrg.Text);
         t.Id = Token.Id;
         ParentToken.AddElement(Token, t);
         ParentToken.RemoveElement(Token);
         Token = t;
        
        Add.Token = t;
        Remove.Token = t;
    }
}
