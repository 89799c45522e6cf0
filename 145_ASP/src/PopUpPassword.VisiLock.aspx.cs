/*
 * Asks for a password before either raising the panel to a chosen security level or lifting the
 * screen lock, depending on whether a seclevel query value is present. The first load picks the
 * stored password and its input type, then shows the keypad row or the text box row. With no
 * password, it tells the parent to clear the panel. CustomValidation checks the entry, and
 * ButtonOkClicked acts only on a valid page before refreshing.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;


public partial class Panels_Computer_Assistants_Security_PopUpPassword : Visi2PageBase
{
    #region Helper

    private Visi2Helper _visi2Helper;

    #endregion

    #region Persistent fields

    /// <summary>
    /// -1 marks the screen-lock case, and ButtonOkClicked branches on it.
    /// </summary>
    private int _securityLevel;
    private string _password;

    #endregion

    protected void Page_Load(object sender, EventArgs e)
    {
        _visi2Helper = new Visi2Helper(Request);
        // Reset on every load, and only the first load's security-level branch can set it to true.
        KeyPadPassword.Numeric = false;

        if (!IsPostBack)
        {
            if (Request.QueryString["seclevel"] != null)
            {
                _securityLevel = int.Parse(Request.QueryString["seclevel"]);
                HouseBaseAccess hba = SecurityHelper.GetSecurityLevelHba(_securityLevel);
                LabelTitle.Text = string.Format(Resources.Resource.CONFIG_SECURITY_MSG_SECUITY_LEVEL, _securityLevel,
                                                hba.ReadText("Label", "NN"));
                _password = SecurityHelper.GetPasswordForSecurityLevel(hba);
                KeyPadPassword.Numeric = hba.ReadBooleanText("IsPasswordNumeric", "false");
            }
            else
            {
                _securityLevel = -1;
                LabelTitle.Text = Resources.Resource.CONFIG_SECURITY_MSG_VISI_LOCK;
                _password = SecurityHelper.GetPasswordForVisiLock();
            }
        }

        // Numeric passwords go into the text box and the others go into the keypad, while an empty
        // password hides both rows.
        tr_keypad.Visible = !string.IsNullOrEmpty(_password) && !KeyPadPassword.Numeric;
        tr_textbox.Visible = !string.IsNullOrEmpty(_password) && KeyPadPassword.Numeric;

        if (!tr_keypad.Visible && !tr_textbox.Visible)
        {
            ScriptManager.RegisterStartupScript(this, GetType(), "clearPanel", "parent.setPanel('');", true);
        }

        if (tr_textbox.Visible)
        {
            TextBoxPassword.Text = "";
            TextBoxPassword.Focus();
        }
    }

    protected void CustomValidation(object source, ServerValidateEventArgs arguments)
    {
        // An empty stored password accepts any entry, and otherwise the visible input must match
        // it exactly.
        arguments.IsValid = string.IsNullOrEmpty(_password) ||
                            _password == (KeyPadPassword.Numeric ? TextBoxPassword.Text : KeyPadPassword.Password);
    }
    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            if (_securityLevel == -1)
            {
                SecurityHelper.IsVisiLocked = false;
            }
            else
            {
                // Rechecked here so that a level not allowed for this panel is never set, even
                // with the right password.
                if (!SecurityHelper.IsUserLevelAllowed(_visi2Helper.Panel, _securityLevel))
                    return;

                SecurityHelper.SetSecurityLevel(_visi2Helper.Panel, _securityLevel);
            }

            Visi2Helper.RefreshPage(this, true, true, false, Request.QueryString["seclevel"] != null ? "ServiceSicherheit" : null);
        }
    }
}
