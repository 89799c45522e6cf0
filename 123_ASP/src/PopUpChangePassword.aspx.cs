/*
 * Lets a user change a stored password in a popup, with an optional mode for RFID cards. Page_Load
 * reads three things from the query string on every request: the security store location, a
 * resource message path and the RFID flag. CustomValidation and ButtonOkClicked then use that
 * state. CustomValidation checks the old password against the store, checks that the two new
 * entries match and, in RFID mode, checks that the new value is numeric. ButtonOkClicked acts only
 * when the page is valid: it either reports that the password is unchanged or stores it and closes
 * the dialog through client script.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public class Panels_Computer_Assistants_Security_PopUpChangePassword : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected Label LabelTitle;
    protected TextBox TextBoxOldPassword;
    protected TextBox TextBoxNewPassword;
    protected TextBox TextBoxNewPasswordRepeated;
    protected CustomValidator cusCustom;
    protected ASP.usercontrols_button_ascx ButtonOk;
    protected ASP.usercontrols_button_ascx ButtonClose;

    /// <summary>
    /// The house base access of the security.
    /// </summary>
    private HouseBaseAccess m_securityHBA;

    /// <summary>
    /// Path of the resource file.
    /// </summary>
    private string m_resourceFile;

    /// <summary>
    /// Form is for RFID cards.
    /// </summary>
    private bool m_forRfid;

    protected new DefaultProfile Profile => (DefaultProfile)Context.Profile;

    protected new ASP.global_asax ApplicationInstance => (ASP.global_asax)Context.ApplicationInstance;

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(Request.QueryString[Visi2Helper.HBA_PARAMETER]))
        {
            // The parameter is URL-decoded and opened as the store that both validation and saving
            // read from and write to.
            m_securityHBA = new HouseBaseAccess(Visi2Helper.UrlDecode(Request.QueryString[Visi2Helper.HBA_PARAMETER]));
        }

        if (!string.IsNullOrEmpty(Request.QueryString[Visi2Helper.RESOURCE_FILE_PARAMETER]))
        {
            m_resourceFile = Visi2Helper.UrlDecode(Request.QueryString[Visi2Helper.RESOURCE_FILE_PARAMETER]);
        }

        // Reset on each request. bool.TryParse accepts "true"/"True"; any other text, such as
        // "yes", leaves the flag false.
        m_forRfid = false;
        if (!string.IsNullOrEmpty(Request.QueryString["for_rfid"]))
        {
            bool.TryParse(Request.QueryString["for_rfid"], out m_forRfid);
        }

        // set title

        LabelTitle.Text = !string.IsNullOrEmpty(Request.QueryString["title"])
            ? HttpUtility.HtmlEncode(Visi2Helper.UrlDecode(Request.QueryString["title"]))
            : "Change Password";
    }

    /// <summary>
    /// Custom validation of the form.
    /// </summary>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        string passwordCompare = string.Empty;
        if (m_securityHBA.ExistsText(Security_HBA.PASSWORD_NAME))
        {
            passwordCompare = m_securityHBA.ReadText(Security_HBA.PASSWORD_NAME, string.Empty).Trim();
        }

        // The checks run in order and stop at the first failure, so only one message is shown even
        // when several rules fail.
        if (!SecurityHelper.ComparePasswords(m_securityHBA, TextBoxOldPassword.Text))
        {
            cusCustom.Text = "Old password is wrong!";
            e.IsValid = false;
        }
        else if (TextBoxNewPassword.Text != TextBoxNewPasswordRepeated.Text)
        {
            cusCustom.Text = "New password does not match!";
            e.IsValid = false;
        }
        else if (!string.IsNullOrEmpty(TextBoxNewPassword.Text) && m_forRfid && !int.TryParse(TextBoxNewPassword.Text, out _))
        {
            // An empty new password skips this rule. int.TryParse needs a value that fits Int32,
            // so "1234" passes but "12a4" or "9999999999" fails.
            cusCustom.Text = "New password expects a number only!";
            e.IsValid = false;
        }
        else
        {
            e.IsValid = true;
        }
    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            // When the new password equals the old one, nothing is stored and a message popup is
            // reopened instead.
            if (TextBoxOldPassword.Text == TextBoxNewPassword.Text)
            {
                ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "DD_reopenMessagePopup('Password already in use!');", true);
            }
            else
            {
                // The third argument is the inverse of the RFID flag: false for card passwords,
                // true otherwise.
                SecurityHelper.StorePassword(m_securityHBA, TextBoxNewPassword.Text, !m_forRfid);
                // The resource path sits inside a single-quoted JavaScript literal, so it is
                // JavaScript-encoded before being joined into the script.
                ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "DD_removeDialog();DD_showResourceMessage('" + HttpUtility.JavaScriptStringEncode(m_resourceFile) + "');", true);
            }
        }
    }

}
