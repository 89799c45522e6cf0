/*
 * Master page for pop-ups: content pages set the form's Enter-key button, and a close click
 * registers a ScriptHelper startup script.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class MasterPages_PopUpMain : System.Web.UI.MasterPage
{
    protected new DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
	}

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    public void SetDefaultButton(UserControls_Button button)
	{
		// Uses the inner image button's UniqueID, since that is the control that posts back.
		MainForm.DefaultButton = button.GetImageButton().UniqueID;
	}

	protected void ButtonCloseClicked(object sender, EventArgs e)
	{
		// With the same type and key, repeat registrations in one request are ignored.
		Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptCloseMapPopUp());
	}
}
