/*
 * Popup that asks for a security level's password before switching the panel to that level.
 * Page_Load reads the level from the query string and checks that level's storage to see whether
 * its password is numeric. It then shows either a keypad or a text box. The custom validator
 * checks whichever input is shown, and the OK handler sets the level and refreshes the page.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Security_PopUpPassword : Visi2PageBase
{
    private int _securityLevel;
    private Visi2Helper _visi2Helper;
    private bool _isPasswordNumeric;

    protected void Page_Load(object sender, EventArgs e)
    {
        _visi2Helper = new Visi2Helper(this.Request);
        // A missing or invalid seclevel leaves the level at 0.
        if (!string.IsNullOrEmpty(this.Request.QueryString["seclevel"]))
            int.TryParse(this.Request.QueryString["seclevel"], out _securityLevel);

        HouseBaseAccess hba = SecurityHelper.GetSecurityLevelHba(_securityLevel);
        _isPasswordNumeric = hba.ReadBooleanText("IsPasswordNumeric", "false");

        tr_keypad.Attributes["style"] = _isPasswordNumeric == true ? string.Empty : "display:none";
        tr_textbox.Attributes["style"] = _isPasswordNumeric == false ? string.Empty : "display:none";

        // The keypad handler is attached on each load because event wiring is not kept between
        // requests and must exist before postback events are raised.
        if (_isPasswordNumeric)
            KeyPadPassword.OkClick += new EventHandler(KeyPadPassword_OkClick);

        LabelTitle.Text = string.Format(Resources.Resource.CONFIG_SECURITY_SET_SECURITY_LEVEL_TO, _securityLevel);

        Master.SetDefaultButton(ButtonOk);
    }

    private void KeyPadPassword_OkClick(object sender, EventArgs e)
    {
        // Validate makes CustomValidation run against the keypad text; Page.IsValid cannot be read
        // before validation has run.
        Page.Validate();
        ButtonOkClicked(sender, e);
    }

    protected void CustomValidation(Object sender, ServerValidateEventArgs e)
    {
        string sPassword = _isPasswordNumeric ? KeyPadPassword.KeyPadText : TextBoxPassword.Text;
        e.IsValid = SecurityHelper.CheckPasswordForSecurityLevel(_securityLevel, sPassword);
    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            SecurityHelper.SetSecurityLevel(_visi2Helper.Panel, _securityLevel);

            // Refreshes to /mobile/ only when ismobile parses as true.
            if (!string.IsNullOrEmpty(this.Request.QueryString["ismobile"]) &&
                bool.Parse(this.Request.QueryString["ismobile"]))
            {
                Visi2Helper.RefreshPage(this, true, true, true, "/mobile/");
            }
            else
            {
                Visi2Helper.RefreshPage(this, true, true, true, null);
            }
        }
    }

    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
    public new MasterPages_PopUpMain Master { get { return (MasterPages_PopUpMain)base.Master; } }
}
