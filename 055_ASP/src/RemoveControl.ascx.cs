/*
 * Lets the user delete a parsed script token. Page_Load adds a client confirmation to the Remove
 * button. The click handler removes Token from ParentToken, then queues a postback of
 * UpdatePanelMain so the panel redraws.
 */
using System;
using System.Web.UI;

public partial class UserControls_FunctionWizard_RemoveControl : UserControl
{
    public VBScriptParser.VBToken Token { get; set; }
    public VBScriptParser.VBToken ParentToken { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        Remove.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE) + "'); return false;";
    }

    protected void ButtonOnClick(object sender, EventArgs eventArgs)
    {
        ParentToken.RemoveElement(Token);
        ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack", "__doPostBack('UpdatePanelMain', '');", true);
    }

}
