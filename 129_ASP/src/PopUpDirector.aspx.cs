/*
 * Shows a popup for one director actor. Page_Load resolves the actor from the "path" query string
 * and answers 400 if the path leaves the house base. It then writes actor values and heating
 * ecology values into data-* attributes of popUpInfo for client scripts. It shrinks the popup when
 * any ecology figure is blank, hides the configuration button when the user lacks the edit right,
 * and saves the referrer on the first request. The click handlers use _hbNode and Referer to send
 * the top frame to the configuration, presets or meteo page.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using HouseBaseData;
using System.Web.Security;


public partial class Panels_Computer_Assistants_SetDirector_PopUpDirector : Visi2PageBase
{       

    protected void Page_Load(object sender, EventArgs e)
    {
        // Node übernehmen
        string nodePath = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(Request.QueryString["path"]);
        // The check runs before any node is created, so a path such as "..\..\x" that resolves
        // outside the house base never reaches HBDirector.
        if (!IsInsideHouseBase(nodePath))
        {
            throw new HttpException(400, "Bad Request");
        }
        _hbNode = new HouseBaseData.Actors.HBDirector(nodePath);

        // Dem UserControl den Node übergeben      
        directorMobileMobile.HbNode = new HouseBaseData.Actors.HBDirector(_hbNode.HouseBasePath);

        // The relative path gets a leading backslash before URL encoding.
        popUpInfo.Attributes["data-subpath"] = Visi2Helper.UrlEncode("\\" + _hbNode.HouseBasePathRelative);
        popUpInfo.Attributes["data-params"] = SmartIconHelper.CreateUrl(_hbNode, Context.Application);
        popUpInfo.Attributes["data-procvalue"] = directorMobileMobile.HbNode.ProcValue.ToString();
        popUpInfo.Attributes["data-slowsteps"] = directorMobileMobile.HbNode.SlowSteps.ToString();
        popUpInfo.Attributes["data-faststeps"] = directorMobileMobile.HbNode.FastSteps.ToString();
        popUpInfo.Attributes["data-minvalue"] = directorMobileMobile.HbNode.MinValue.ToString();
        popUpInfo.Attributes["data-maxvalue"] = directorMobileMobile.HbNode.MaxValue.ToString();
        popUpInfo.Attributes["data-actpreset"] = directorMobileMobile.HbNode.ReadText("ActPreset");
        // Precision is fixed at one, whatever the node holds.
        popUpInfo.Attributes["data-precision"] = "1";

        // The ecology figures come from the house base root, not from the director node.
        HouseBaseData.Controls.Ecology.HBEcology _ecology = new HouseBaseData.Controls.Ecology.HBEcology(new HouseBaseData.HBRoot(Visi2Helper.HouseBasePath));
        string area = _hbNode.Area;
        string energyCost = _ecology.Heating.Price;
        string energyUsage = _ecology.Heating.EnergyUsage;
        string co2Emission = _ecology.Heating.Emission;
        string co2Factor = _ecology.Heating.Temperaturefactor.ToString();

        popUpInfo.Attributes["data-area"] = area;
        popUpInfo.Attributes["data-energycost"] = energyCost;
        popUpInfo.Attributes["data-energyperarea"] = energyUsage;
        popUpInfo.Attributes["data-emission"] = co2Emission;
        popUpInfo.Attributes["data-factor"] = co2Factor;
        popUpInfo.Attributes["data-entryname"] = _hbNode.EntryName;

        string defaultInfoText = _hbNode.ReadText("ShortDescription", "");
        if (String.IsNullOrEmpty(defaultInfoText))
        {
            // With no short description, the info text falls back to the resourced name of the
            // node's type.
            defaultInfoText += HouseBaseData.HBNode.GetResourcedType(_hbNode.HouseBaseType);
        }
        popUpInfo.Attributes["data-defaultinfotext"] = defaultInfoText;

        // Timeout muss neu gesetzt werden wegen möglicher PostBacks
        ScriptManager.RegisterStartupScript(Page, GetType(), "register", "setTimeout(registerPopupEvents,50);setTimeout(initDefaultButtons,50);setTimeout(registerDefaultButtonEvents,50);$('.ib_mobile_ButtonContainer').css('opacity','0.1').animate({opacity:1},300);", true);

        // Wenn Kalkulation nicht möglich ist, wird die Ergebnisanzeige nicht abgerufen
        if (string.IsNullOrWhiteSpace(area) || string.IsNullOrWhiteSpace(energyCost) || string.IsNullOrWhiteSpace(energyUsage) || string.IsNullOrWhiteSpace(co2Emission) || string.IsNullOrWhiteSpace(co2Factor))
        {
            // Größe runter skalieren
            Page.ClientScript.RegisterStartupScript(GetType(), "resizeSmaller", ScriptHelper.GetScriptResizeMapPopUp(PopUpInfo.Get(PopUpType.Direktor).Type.ToString(), 300, 440));
        }

        // Bei fehlenden Rechten, Button ausblenden
        if (!SecurityHelper.HasRight("ActorSettings_Edit"))
        {
            // Only the configuration button depends on the right; the presets button stays
            // visible.
            ButtonCfg.Visible = false;
        }
        // Zurück-Adresse bei erstem Aufruf speichern
        if (!IsPostBack)
        {
            // On postbacks the referrer would be this popup itself, so it is captured only on the
            // first request.
            Referer = (Request.UrlReferrer != null) ? Request.UrlReferrer.ToString() : string.Empty;
        }
    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        ClosePopUp();
    }

    /// <summary>
    /// Konfigurationsseite aufrufen
    /// </summary>
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // The configuration page address depends on the popup type, and the entry name and return
        // address are added to it.
        var address = PopUpInfo.Get(PopUpType.Direktor).ConfigPage;
        address += "?entryname=" + Visi2Helper.UrlEncode(_hbNode.EntryName);
        address += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        // The address is inserted into a single-quoted JavaScript string that tells the top window
        // to load it in the current iframe.
        Page.ClientScript.RegisterStartupScript(GetType(), String.Empty, "top.setUrlOfCurrentIframe('" + address + "');", true);
    }

    /// <summary>
    /// Voreinsellungen bearbeiten
    /// </summary>
    protected void ButtonPresetsClicked(object sender, EventArgs e)
    {
        // Unlike the configuration button, the presets page uses a fixed path.
        string address = "/Visi2/Panels/Computer/Assistants/SetDirector/ConfigPresets.aspx";
        address += "?entryname=" + Visi2Helper.UrlEncode(_hbNode.EntryName);
        address += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        Page.ClientScript.RegisterStartupScript(GetType(), String.Empty, "top.setUrlOfCurrentIframe('" + address + "');", true);
    }

    private static bool IsInsideHouseBase(string path)
    {
        char[] separators = { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        // An empty house base path resolves to the current directory, and trailing separators are
        // trimmed so that "C:\HB\" compares equal to "C:\HB".
        string basePath = Path.GetFullPath(string.IsNullOrEmpty(Visi2Helper.HouseBasePath) ? "." : Visi2Helper.HouseBasePath).TrimEnd(separators);
        string fullPath = Path.GetFullPath(string.IsNullOrEmpty(path) ? "." : path).TrimEnd(separators);
        // Comparing with a trailing separator keeps "C:\HB2" from counting as inside "C:\HB"; the
        // comparison ignores case.
        return fullPath.Equals(basePath, StringComparison.OrdinalIgnoreCase)
            || fullPath.StartsWith(basePath + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
    }

    private void ClosePopUp()
    {
        // Closes the map popup through a client script built by ScriptHelper.
        Page.ClientScript.RegisterStartupScript(GetType(), String.Empty, ScriptHelper.GetScriptCloseMapPopUp());
    }

    /// <summary>
    /// Wechsel zu Seite mit Wetterdaten
    /// </summary>
    protected void ButtonMeteoDataClicked(object sender, EventArgs e)
    {
        // LinkMeteo goes into the query string as it is read, while the return address is
        // URL-encoded.
        string adsRoom = _hbNode.ReadText("LinkMeteo");
        string address = "/Visi2/Panels/Computer/Assistants/SetMeteo/ShowMeteoData.aspx";
        address += "?Ads=" + adsRoom;
        address += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        Page.ClientScript.RegisterStartupScript(GetType(), String.Empty, "top.setUrlOfCurrentIframe('" + address + "');", true);
    }

    /// <summary>
    /// Set in every Page_Load, including postbacks, before any click handler reads it.
    /// </summary>
    private HouseBaseData.Actors.HBDirector _hbNode;
}
