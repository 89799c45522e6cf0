/*
 * Shows a popup for one relay entry and lets the user switch it on or off or open its
 * configuration. Page_Load opens the entry named by the "path" query value and hides the edit
 * buttons. It then registers a startup script that initialises the panel with the relay's current
 * state. The On and Off handlers run a relay script for the entry and close the popup. The
 * configuration handlers send the top frame to a config page, passing the entry and the stored
 * referer.
 */
using System;
using System.Web.UI;
using HouseBaseData;
using InterfacesAndClasses2;

public partial class Panels_Computer_Assistants_SetRelais_PopUpRelais : Visi2PageBase
{
    /// <summary>
    /// Created anew in Page_Load on every request, which ASP.NET runs before the click handlers
    /// that use it.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess houseBaseAccess;

    protected void Page_Load(object sender, EventArgs e)
    {
        var path = Visi2Helper.UrlDecode(Request.QueryString["path"]);
        // Splits on both slash kinds and rejects any segment that trims to "..", so "a/ ../b"
        // fails; a missing path leaves only the base path.
        if (path != null && Array.Exists(path.Split('/', '\\'), s => s.Trim() == ".."))
        {
            throw new System.Web.HttpException(400, "Invalid path.");
        }
        houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(Visi2Helper.HouseBasePath + path);

        if (!IsPostBack)
        {
            // Set only on the first load, not on postbacks.
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        // Ermitteln, ob der Benutzer die Berechtigung zur Bearbeitung hat
        if (!SecurityHelper.HasRight("ActorSettings_Edit"))
        {
            // Buttons nur anzeigen, wenn der Benutzer die Berechtigung hat
            ButtonCfg.Visible = false;
            ButtonFunctionProfile.Visible = false;
        }

        // Den Button für FunctionProfile nie anzeigen!
        ButtonFunctionProfile.Visible = false;

        // Aufbau der RelaisPanel
        RelaisPanel.Attributes["type"] = HouseBaseData.Controls.HBDashboard.WidgetType.Relais.ToString("G");
        // ProcValue "true" or "1" starts the panel as on; any other value, or a missing one read
        // as "", starts it as off.
        RelaisPanel.Attributes["entryName"] = houseBaseAccess.EntryName;

        // Initialisierung der Anzeige
        ScriptManager.RegisterStartupScript(this, GetType(),
            "initRelais" + houseBaseAccess.EntryName, "InitRelais('" + RelaisPanel.ClientID + "','"
            + (houseBaseAccess.ReadText("ProcValue", "").Equals("true")
                || houseBaseAccess.ReadText("ProcValue", "").Equals("1") ? "true" : "false") + "');", true);
    }

    // AUS - Button geklickt
    protected void ButtonAusClicked(object sender, EventArgs e)
    {
        // The entry name is quoted so a name with spaces such as Lamp 1 stays one script argument.
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(houseBaseAccess.HauseBasePath), null, "RelaisOff \"" + houseBaseAccess.EntryName + "\"", null, double.MinValue, null, null, null, null, null, null, null, null, null);
        ClosePopUp();
    }

    // AN - Button geklickt
    protected void ButtonEinClicked(object sender, EventArgs e)
    {
        // Same call as the Off handler, but with the RelaisOn command.
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(houseBaseAccess.HauseBasePath), null, "RelaisOn \"" + houseBaseAccess.EntryName + "\"", null, double.MinValue, null, null, null, null, null, null, null, null, null);
        ClosePopUp();
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // The entry name and referer are URL-encoded before being appended as query values.
        var configPage = PopUpInfo.Get(PopUpType.Relais).ConfigPage;
        configPage += "?entryname=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
        configPage += "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + configPage + "');", true);
    }

    #region Methods

    protected void ButtonFunctionProfileClicked(object sender, EventArgs e)
    {
        var configPage = "/Visi2/Panels/Computer/Assistants/FunctionProfile/ConfigFunctionProfile.aspx";
        // The raw "path" query value is passed on as subpath.
        configPage += "?subpath=" + Visi2Helper.UrlEncode(Request.QueryString["path"]);
        configPage += "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + configPage + "');", true);
    }

    // Schließe das PopUp
    private void ClosePopUp()
    {
        // Registered during the click postback, so the popup closes when the response loads.
        ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScriptCloseMapPopUp());
    }

    #endregion
}
