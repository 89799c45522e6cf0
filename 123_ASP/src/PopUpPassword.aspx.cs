/*
 * Asks for the password of the security level named by the "sl" query parameter and, if it is
 * correct, grants that level to the current panel. Page_Load reads that level's security settings
 * to choose between a plain text box and an on-screen keypad, and hides the row that is not used.
 * The keypad's OK is wired to the same validation and OK handling as the normal button.
 * CustomValidation checks whichever input is visible, and ButtonOkClicked sets the level and then
 * refreshes the page.
 */
using System;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public class Panels_Computer_Assistants_Security_PopUpPassword : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Security level requested for the page.
    /// </summary>
    private int m_pageLevelHbaSearch;

    /// <summary>
    /// The form helper access.
    /// </summary>
    private Visi2Helper m_formHelperAccess;

    private bool m_useOnScreenKeyboard;

    protected Label LabelTitle;
    protected TextBox TextBoxPassword;
    protected HtmlTableRow tr_textbox;
    protected ASP.usercontrols_simplekeypad_ascx KeyPadPassword;
    protected HtmlTableRow tr_keypad;
    protected CustomValidator cusCustom;
    protected ASP.usercontrols_button_ascx ButtonOk;
    protected ASP.usercontrols_button_ascx ButtonClose;

    protected new DefaultProfile Profile => (DefaultProfile)Context.Profile;

    protected new ASP.global_asax ApplicationInstance => (ASP.global_asax)Context.ApplicationInstance;

    protected void Page_Load(object sender, EventArgs e)
    {
        m_formHelperAccess = new Visi2Helper(Request);

        if (!string.IsNullOrEmpty(Request.QueryString["sl"]))
        {
            // A missing or non-numeric "sl" leaves the level at 0, because TryParse writes 0 on
            // failure.
            int.TryParse(Request.QueryString["sl"], out m_pageLevelHbaSearch);
        }

        // Read from hba file
        HouseBaseAccess hbaSecurity = SecurityHelper.GetSecurityLevelHba(m_pageLevelHbaSearch);
        // Falls back to "false" when the setting is absent, so the text box is used by default.
        m_useOnScreenKeyboard = hbaSecurity.ReadBooleanText("UseOnScreenKeyboard", "false");

        // Change tr tag for onscreenkeyboard
        tr_keypad.Attributes["class"] = m_useOnScreenKeyboard ? string.Empty : "hidden";
        // Exactly one of the two rows is hidden: the keypad row for text entry, or the text box
        // row for keypad entry.
        tr_textbox.Attributes["class"] = m_useOnScreenKeyboard ? "hidden" : string.Empty;
        if (m_useOnScreenKeyboard)
        {
            // Event subscriptions do not survive postbacks, so the handler is attached again on
            // every load, and only in keypad mode.
            KeyPadPassword.OkClick += keyPad_OkClick;
        }

        LabelTitle.Text = "Security Level " + m_pageLevelHbaSearch + " Password";
    }

    /// <summary>
    /// Validates the OnClick Ok Event with the OnScreenKeyboard OnClick OK Event.
    /// </summary>
    private void keyPad_OkClick(object sender, EventArgs e)
    {
        // Page.IsValid in ButtonOkClicked needs the validators to have run in this request, so
        // Validate is called first.
        Page.Validate();
        ButtonOkClicked(sender, e);
    }

    /// <summary>
    /// Custom validation of the form.
    /// </summary>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // The password is read from the input that matches the visible row.
        string password = m_useOnScreenKeyboard ? KeyPadPassword.KeyPadText : TextBoxPassword.Text;
        e.IsValid = SecurityHelper.CheckPasswordForSecurityLevel(m_pageLevelHbaSearch, password);
    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            // The panel comes from the helper built from the current request in Page_Load.
            SecurityHelper.SetSecurityLevel(m_formHelperAccess.Panel, m_pageLevelHbaSearch);

            // reload page after closing the popup
            Visi2Helper.RefreshPage(this, true, true, true, null);
        }
    }

}
