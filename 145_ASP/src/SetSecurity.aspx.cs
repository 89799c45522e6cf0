/*
 * Builds the security panel, with one button for each level from 0 to 9, a screen-lock button and
 * a config area. Each of these is styled and given a tooltip from the current rights and
 * passwords. Page_Load creates the helper first, because InitButton reads the panel's current
 * level through it. Clicking a level either raises an alert, opens the password pop-up with the
 * level in the query, or sets the level directly and refreshes. The config buttons each recheck
 * their rights before they navigate.
 */
using System;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;


public class Panels_Computer_Assistants_Security_SetSecurity : Visi2PageBase
{
    #region Helper

    private Visi2Helper _visi2Helper;

    #endregion

    protected Label Title;
    protected ASP.usercontrols_button_ascx ButtonSecLevel0;
    protected ASP.usercontrols_button_ascx ButtonSecLevel1;
    protected ASP.usercontrols_button_ascx ButtonSecLevel2;
    protected ASP.usercontrols_button_ascx ButtonSecLevel3;
    protected ASP.usercontrols_button_ascx ButtonSecLevel4;
    protected ASP.usercontrols_button_ascx ButtonSecLevel5;
    protected ASP.usercontrols_button_ascx ButtonSecLevel6;
    protected ASP.usercontrols_button_ascx ButtonSecLevel7;
    protected ASP.usercontrols_button_ascx ButtonSecLevel8;
    protected ASP.usercontrols_button_ascx ButtonSecLevel9;
    protected ASP.usercontrols_button_ascx ButtonLockScreen;
    protected HtmlGenericControl DivLockScreen;
    protected ASP.usercontrols_button_ascx ButtonConfigUserLevels;
    protected ASP.usercontrols_button_ascx ButtonPasswords;
    protected HtmlGenericControl DivConfig;

    protected void Page_Load(object sender, EventArgs e)
    {
        _visi2Helper = new Visi2Helper(Request);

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

        //Über Config können nur Benutzerverwaltung, Visi-Komfort-Passwort und Passwörter je Benutzerstufe aufgerufen werden.
        var configActive = SecurityHelper.HasRight("Security_Edit_UserRights") || SecurityHelper.HasRight("Security_Edit_VisiLockPassword") || SecurityHelper.HasRight("Security_Edit_SecurityLevelPasswords");
        // With none of the three rights, the whole area is hidden. Otherwise, each button is taken
        // out of its parent when its own right is missing. The passwords button stays if either
        // password right is held.
        if (!configActive)
        {
            DivConfig.Attributes["style"] = "display:none";
        }
        else
        {
            if (!SecurityHelper.HasRight("Security_Edit_UserRights"))
                ButtonConfigUserLevels.Parent.Controls.Remove(ButtonConfigUserLevels);
            if (!SecurityHelper.HasRight("Security_Edit_SecurityLevelPasswords") && !SecurityHelper.HasRight("Security_Edit_VisiLockPassword"))
                ButtonPasswords.Parent.Controls.Remove(ButtonPasswords);
        }

        //Wenn VisiLockPassword nicht gesetzt, Button gräulich darstellen.
        if (!SecurityHelper.HasVisiLockPassword())
        {
            // The button is only greyed out and stays clickable, and ButtonLockScreenClicked still
            // checks for the password and raises an alert.
            ButtonLockScreen.Color = "FFFFFF";
            ButtonLockScreen.SymbolOpaque = 10;
            ButtonLockScreen.Opaque = "10";
            ButtonLockScreen.Tooltip += " (" + Resources.Resource.MSG_PASSWORD_NOT_SET + ")";
        }
    }

    #region Buttons

    /// <summary>
    /// Marks the button pressed when it matches the panel's current level. A level that isn't
    /// allowed is greyed with a not-selectable note, and an allowed level that has a password is
    /// noted as protected.
    /// </summary>
    private void InitButton(UserControls_Button button, int securityLevel)
    {
        var currentSecurityLevel = SecurityHelper.GetSecurityLevel(_visi2Helper.Panel);

        button.Tooltip = string.Format(Resources.Resource.CONFIG_SECURITY_MSG_SECUITY_LEVEL, securityLevel, SecurityHelper.GetSecurityLevelDescription(securityLevel));
        button.Pressed = currentSecurityLevel == securityLevel;

        if (!SecurityHelper.IsUserLevelAllowed(_visi2Helper.Panel, securityLevel))
        {
            button.Color = "FFFFFF";
            button.SymbolOpaque = 10;
            button.Opaque = "10";
            button.Tooltip += " (" + Resources.Resource.CONFIG_SECURITY_CHOICE_NOT_SELECTABLE + ")";
        }
        else if (SecurityHelper.HasPassword(securityLevel))
        {
            button.Tooltip += " (" + Resources.Resource.CONFIG_SECURITY_PASSWORD_PROTECTED + ")";
        }
    }

    protected void ButtonSecLevelClicked(object sender, EventArgs e)
    {
        var button = (Control)sender;
        var clientID = button.ClientID;
        // Reads the single character after "ButtonSecLevel" in the client ID, so an ID ending in
        // ButtonSecLevel7 gives level 7. Because only one digit is read, this covers levels 0 to
        // 9.
        var securityLevel = int.Parse(clientID.Substring(clientID.IndexOf("ButtonSecLevel") + "ButtonSecLevel".Length, 1));

        if (!SecurityHelper.IsUserLevelAllowed(_visi2Helper.Panel, securityLevel))
        {
            var msg = string.Format(Resources.Resource.CONFIG_SECURITY_MSG_ERROR_SECURITY_LEVEL_CANNOT_BE_SET, "<br/>");
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "notchoosable", "altavioAlert('" + Visi2Helper.UrlEncode(msg) + "');", true);
        }
        else if (securityLevel != SecurityHelper.GetSecurityLevel(_visi2Helper.Panel) && SecurityHelper.HasPassword(securityLevel))
        {
            var hba = SecurityHelper.GetSecurityLevelHba(securityLevel);
            var numericPassword = hba.ReadBooleanText("IsPasswordNumeric", "false");

            // A numeric password gets a 200x420 pop-up, and any other gets a 350x180 one.
            var width = numericPassword ? 200 : 350;
            var height = numericPassword ? 420 : 180;
            var url = "PopUpPassword.aspx?seclevel=" + securityLevel;

            var script = "showPopUp('" + url + "', " + width + ", " + height + ");";
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "password", script, true);
        }
        else
        {
            SecurityHelper.SetSecurityLevel(_visi2Helper.Panel, securityLevel);
            Visi2Helper.RefreshPage(this, true, true, true, null);
        }
    }

    protected void ButtonLockScreenClicked(object sender, EventArgs e)
    {
        if (!SecurityHelper.HasVisiLockPassword())
        {
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "novisilockpassword", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_SECURITY_MSG_ERROR_CANNOT_LOCK_SCREEN) + "');", true);
        }
        else
        {
            SecurityHelper.IsVisiLocked = true;
            Visi2Helper.RefreshPage(this, false, false, false, null);
        }
    }

    protected void ButtonConfigUserLevelsClicked(object sender, EventArgs e)
    {
        // Rechecked on click, even though Page_Load removes the button when the right is missing.
        if (!SecurityHelper.HasRight("Security_Edit_UserRights"))
            return;

        // A startup script switches the top frame to the Service tab and opens the user-levels
        // page there, instead of redirecting this page.
        var url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Security/ConfigUserLevels.aspx";
        ScriptManager.RegisterStartupScript(this, GetType(), "gotoconfig", "top.setTab('Service'); top.setTab2('Service', '" + url + "', 'ServiceBenutzerrechte', false);", true);
    }

    protected void ButtonPasswordsClicked(object sender, EventArgs e)
    {
        if (!SecurityHelper.HasRight("Security_Edit_SecurityLevelPasswords") && !SecurityHelper.HasRight("Security_Edit_VisiLockPassword"))
            return;

        // The current URL is passed URL-encoded in BackAds.
        Response.Redirect("ConfigPasswords.aspx?BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString()));
    }

    #endregion
}
