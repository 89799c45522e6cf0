/*
 * Checks a keypad code against the session's decrypted password, or a fixed code if none is
 * stored, then clears the lock flag, hides the panel and runs a client script.
 */
using System;
using System.Data.OleDb;
using System.Diagnostics;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Security_Locking : System.Web.UI.Page
{
	#region "Constructors/Destructors"
    protected void Page_Init(object sender, EventArgs e)
    {
	// Debug.Assert runs only in debug builds.
	Debug.Assert(AdminUtils.ReturnMethodOfUserDataPage(4));
    }
    #endregion
    #region "Globals"
	#endregion
	#region "Event Handlers"
	protected void KeyPadOkClicked(object sender, EventArgs e){
		string code = Keypad.Text;
		// Null and empty passwords both count as none.
		bool noPassword = Session["Password"] == null || (Session["Password"] is string &&
						    ((string)Session["Password"]) == "");
		
		// Only a session flagged as locked can reject a code; otherwise any code unlocks.
		if (Session["SystemLocked"] is bool && ((bool) Session["SystemLocked"]) &&
		    !code.Equals(noPassword ? "9801" : Encryption.DecryptData((string)Session["Password"]))){
		    
		    div_error.InnerHtml = (string)WebGlobal.GetGlobalResourceObject("Resource",
										    "LOCKING_WRONG_CODE");
		    Keypad.Text = "";
		}else{
		    Session["SystemLocked"] = false;
		    div_error.InnerHtml = "";
		    UpdatePanel.Visible = false;
		    // The key registers the script once per page.
		    Page.RegisterStartupScript("SL2Fx","<script type=\"text/javascript\">SL2Fx();</script>");
		}
	}
	#endregion
	#region "Methods"
	#endregion
}
