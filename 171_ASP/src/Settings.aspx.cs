/*
 * Fills the mobile settings page with per-request state and handles its clicks. Page_Load creates
 * a Visi2Helper from the request and response, shows its Panel in LabelMmi, adds one button per
 * HBLanguage entry, and sets the pressed state, tooltip and look of the ten security-level
 * buttons. The click handlers use the _visi2Helper created in Page_Load, which the page lifecycle
 * runs before postback events. A language click stores ActualLanguage and reloads by script; a
 * level click shows an alert, opens a password popup, or sets the level and refreshes.
 */
using System;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Mobile_Assistants_Settings : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Created anew on every request in Page_Load; both click handlers depend on it.
    /// </summary>
    private Visi2Helper _visi2Helper;

    protected void Page_Load(object sender, EventArgs e)
    {
        _visi2Helper = new Visi2Helper(Request, Response);

        LabelMmi.Text = _visi2Helper.Panel;

        // Runs on every load, postbacks included, so the dynamic language buttons exist again when
        // their Click events are raised.
        InitLanguages();

        InitButton(ButtonSecLevel0, 0);
        InitButton(ButtonSecLevel1, 1);
        InitButton(ButtonSecLevel2, 2);
        InitButton(ButtonSecLevel3, 3);
        InitButton(ButtonSecLevel4, 4);
        InitButton(ButtonSecLevel5, 5);
        InitButton(ButtonSecLevel6, 6);
        InitButton(ButtonSecLevel7, 7);
        InitButton(ButtonSecLevel8, 8);
        InitButton(ButtonSecLevel9, 9);
    }

    private void InitLanguages()
    {
        foreach (var hbLanguage in HouseBaseData.Systems.HBLanguage.FindAll())
        {
            InsertLanguageButton(hbLanguage.TwoLetterLanguage, hbLanguage.LocalizedDisplayName);
        }
    }

    private void InsertLanguageButton(string twoLetterLanguage, string desc)
    {
        var button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.Type = "Press";
        button.Width = 150;
        button.Height = 40;
        button.Text = desc + " (" + twoLetterLanguage + ")";
        // The case-insensitive match marks the current language as pressed, so "de" and "DE" are
        // treated the same.
        button.Pressed = _visi2Helper.ActualLanguage.Equals(twoLetterLanguage,
            StringComparison.InvariantCultureIgnoreCase);
        // The language code rides on the control, because LanguageButtonClick has no other way to
        // know which button was pressed.
        button.Attributes["data-lang"] = twoLetterLanguage;
        button.Click += LanguageButtonClick;

        PlaceHolderLanguages.Controls.Add(button);
    }

    private void LanguageButtonClick(object sender, EventArgs e)
    {
        // The event sender is a control inside the Button user control, so its Parent is the
        // button that carries data-lang.
        var button = (UserControls_Button)((System.Web.UI.Control)sender).Parent;
        var twoLetterLanguage = button.Attributes["data-lang"];

        _visi2Helper.SetPanelParameter("ActualLanguage", twoLetterLanguage);

        ReloadMobilePage();
    }

    private void InitButton(UserControls_Button button, int securityLevel)
    {
        var actualSecurityLevel = SecurityHelper.GetSecurityLevel(_visi2Helper.Panel);

        button.Tooltip = String.Format(Resources.Resource.CONFIG_SECURITY_MSG_SECUITY_LEVEL, securityLevel, SecurityHelper.GetSecurityLevelDescription(securityLevel));
        button.Pressed = actualSecurityLevel == securityLevel;
        // A level the panel may not use is drawn faded and gets a "not selectable" tooltip; only
        // allowed levels get the password note.
        if (!SecurityHelper.IsUserLevelAllowed(_visi2Helper.Panel, securityLevel))
        {
            button.Color = "FFFFFF";
            button.SymbolOpaque = 10;
            button.Opaque = "10";
            button.Tooltip += " (" + Resources.Resource.CONFIG_SECURITY_CHOICE_NOT_SELECTABLE + ")";
        }
        else
        {
            if (SecurityHelper.HasPassword(securityLevel))
            {
                button.Tooltip += " (" + Resources.Resource.CONFIG_SECURITY_PASSWORD_PROTECTED + ")";
            }
        }
    }

    protected void ButtonSecLevelClicked(object sender, EventArgs e)
    {
        var buttonId = ((System.Web.UI.Control)sender).ClientID;
        // Example: ClientID "ContentPlaceHolder_ButtonSecLevel7" gives the index of
        // "ButtonSecLevel"; adding its 14 characters points at "7", so level is 7.
        var indexOfButtonId = buttonId.IndexOf("ButtonSecLevel", StringComparison.InvariantCulture);
        var levelChar = buttonId.Substring(indexOfButtonId + "ButtonSecLevel".Length, 1);
        var level = int.Parse(levelChar);

        if (!SecurityHelper.IsUserLevelAllowed(_visi2Helper.Panel, level))
        {
            var message = Visi2Helper.UrlEncode(String.Format(Resources.Resource.CONFIG_SECURITY_MSG_ERROR_SECURITY_LEVEL_CANNOT_BE_SET, "<br/>"));
            System.Web.UI.ScriptManager.RegisterStartupScript(Page, Page.GetType(), "notchoosable", "altavioAlert('" + message + "');", true);
        }
        else if (level != SecurityHelper.GetSecurityLevel(_visi2Helper.Panel) && SecurityHelper.HasPassword(level))
        {
            // Reached only when the chosen level has a password and differs from the current one;
            // picking the current level goes to the last branch with no prompt.
            HouseBaseAccess hba = SecurityHelper.GetSecurityLevelHba(level);
            bool isPasswordNumeric = hba.ReadBooleanText("IsPasswordNumeric", "false");
            // Numeric passwords get a 200 by 420 popup, others a 350 by 180 popup.
            int width = isPasswordNumeric ? 200 : 350;
            int height = isPasswordNumeric ? 420 : 180;

            string url = "/Visi2/Panels/Computer/Assistants/Security/PopUpPassword.aspx?seclevel=" + level + "&ismobile=true";
            string script = "top.showPopUp('" + url + "', " + width + ", " + height + ");";

            System.Web.UI.ScriptManager.RegisterStartupScript(Page, Page.GetType(), "password", script, true);
        }
        else
        {
            // Saves the level, then reloads the page at "/mobile/".
            SecurityHelper.SetSecurityLevel(_visi2Helper.Panel, level);

            Visi2Helper.RefreshPage(this, true, true, true, "/mobile/"); 
        }
    }

    private void ReloadMobilePage()
    {
        System.Web.UI.ScriptManager.RegisterStartupScript(Page, GetType(), "reloadMobilePage", "top.location.href = '/Visi2/mobile';", true);
    }
}
