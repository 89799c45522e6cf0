/*
 * Popup page for changing a stored password. Page_Load reads the storage path, the id of the
 * control to refresh, a digits-only flag and an optional title from the query string. The custom
 * validator checks the old password, the repeat and the digit rule. The OK handler then stores the
 * new password, closes the popup and posts back the calling control in the parent window.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Security_PopUpChangePassword : Visi2PageBase
{
    private HouseBaseAccess _hba;
    private string _controlId;
    private bool _allowNumbersOnly;

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(this.Request.QueryString["path"]))
            _hba = new InterfacesAndClasses.HouseBaseAccess(Visi2Helper.UrlDecode(this.Request.QueryString["path"]));

        if (!string.IsNullOrEmpty(this.Request.QueryString["controlid"]))
            _controlId = Visi2Helper.UrlDecode(this.Request.QueryString["controlid"]);

        // Starts as false, so a missing or unparseable value allows any characters; TryParse also
        // writes false on failure.
        _allowNumbersOnly = false;
        if (!string.IsNullOrEmpty(this.Request.QueryString["allownumbersonly"]))
        {
            bool.TryParse(this.Request.QueryString["allownumbersonly"], out _allowNumbersOnly);
        }

        // The query-string title is HTML-encoded because it is shown in a label; without one, the
        // resource default is used.
        LabelTitle.Text = !string.IsNullOrEmpty(this.Request.QueryString["title"])
            ? HttpUtility.HtmlEncode(Visi2Helper.UrlDecode(this.Request.QueryString["title"]))
            : Resources.Resource.POPUP_PASSWORD_CHANGE_PASSWORD;
    }

    protected void CustomValidation(Object sender, ServerValidateEventArgs e)
    {
        string sOldPassword = string.Empty;
        if (_hba.ExistsText("Password")) sOldPassword = _hba.ReadText("Password", string.Empty).Trim();

        // Checks run in order and stop at the first failure, so cusCustom shows a single message.
        if (SecurityHelper.ComparePasswords(_hba, TextBoxOldPassword.Text) == false)
        {
            cusCustom.Text = Resources.Resource.POPUP_PASSWORD_MSG_INVALID_OLD_PASSWORD;
            e.IsValid = false;
            return;
        }

        if (TextBoxNewPassword.Text != TextBoxNewPasswordRepeated.Text)
        {
            cusCustom.Text = Resources.Resource.POPUP_PASSWORD_MSG_NEW_PASSWORD_MISMATCH;
            e.IsValid = false;
            return;
        }

        int iTest;
        // An empty new password skips the digit rule. int.TryParse also rejects digit strings
        // beyond the int range, such as 99999999999.
        if (!string.IsNullOrEmpty(TextBoxNewPassword.Text) && _allowNumbersOnly && !int.TryParse(TextBoxNewPassword.Text, out iTest))
        {
            cusCustom.Text = Resources.Resource.POPUP_PASSWORD_MSG_ONLY_DIGITS;
            e.IsValid = false;
            return;
        }

        e.IsValid = true;
    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            // When the new password equals the old one, nothing is stored and the popup only
            // closes, with no postback to the parent control.
            if (TextBoxOldPassword.Text == TextBoxNewPassword.Text)
            {
                ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.hidePopUp();", true);
            }
            else
            {
                SecurityHelper.StorePassword(_hba, TextBoxNewPassword.Text, _allowNumbersOnly == false);
                // The control id is JavaScript-string-encoded because it sits inside a quoted
                // __doPostBack argument.
                ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.hidePopUp(); parent.__doPostBack('" + HttpUtility.JavaScriptStringEncode(_controlId) + "', '');", true);
            }
        }
    }

    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
}
