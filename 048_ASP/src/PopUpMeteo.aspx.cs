/*
 * Code-behind for the meteo pop-up. On every init it loads the meteo node named by the path query
 * value and gives it to MeteoMobile. It also fills popUpInfo's data attributes and hides buttons
 * that the user or the node cannot use. Referer is recorded on the first request. The click
 * handlers build URLs carrying the node's entry name or path plus the encoded Referer, and ask the
 * top window to load them into its current iframe.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using HouseBaseData.Sensors;

public class Panels_Computer_Assistants_SetMeteo_PopUpMeteo : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected ASP.mobile_usercontrols_mobilemappopupmeteo_ascx MeteoMobile;
    protected HtmlGenericControl popUpInfo;
    protected UpdatePanel UpdatePanel1;
    protected ASP.usercontrols_button_ascx ButtonCfg;
    protected ASP.usercontrols_button_ascx ButtonData;
    protected ASP.usercontrols_button_ascx ButtonGps;

    /// <summary>
    /// Meteo node loaded in Page_Init on every request, including postbacks, and read later by the
    /// click handlers.
    /// </summary>
    private HBMeteo _hbMeteo;


    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // The query path is decoded and checked by GetRelativeNodePath before it is appended to
        // the house base path. An invalid segment ends the request with status 400 before any
        // other setup runs.
        _hbMeteo = new HBMeteo(Visi2Helper.HouseBasePath + GetRelativeNodePath(Request.QueryString["path"]));
        MeteoMobile.HbNode = _hbMeteo;
        MeteoMobile.IsDesktop = true;

        // Referer is captured only on the first request, and postbacks leave it unchanged. A
        // non-empty BackAds query value wins over the browser referrer, and with neither present
        // Referer becomes empty.
        if (!IsPostBack)
        {
            if (!string.IsNullOrEmpty(Request.QueryString["BackAds"]))
            {
                Referer = Visi2Helper.UrlDecode(Request.QueryString["BackAds"]);
            }
            else
            {
                Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
            }
        }

        if (!SecurityHelper.HasRight("SensorSettings_Edit", null))
        {
            ButtonCfg.Visible = false;
        }

        if (!_hbMeteo.HasActPosition)
        {
            ButtonGps.Visible = false;
        }

        // Client-side data: the node path with a leading backslash, URL-encoded, plus the smart
        // icon parameters and the entry name.
        popUpInfo.Attributes["data-subpath"] = Visi2Helper.UrlEncode("\\" + _hbMeteo.HouseBasePathRelative);
        popUpInfo.Attributes["data-params"] = SmartIconHelper.CreateUrl(_hbMeteo, Application);
        popUpInfo.Attributes["data-entryname"] = _hbMeteo.EntryName;

        // Registered under the key register, so it is emitted once per request. After 200 ms it
        // calls AdjustSizes, and it fades the button container from 0.1 to full opacity over 300
        // ms.
        ScriptManager.RegisterStartupScript(Page, GetType(), "register", "setTimeout(AdjustSizes,200);$('.ib_mobile_ButtonContainer').css('opacity','0.1').animate({opacity:1},300);", true);
    }

    /// <summary>
    /// Splits on both slash kinds and rejects any segment longer than one character that consists
    /// only of spaces and dots. For example, a/../b yields the segment .., which trims to empty and
    /// raises HTTP 400. A single . passes, and a null decoded value is returned as it is.
    /// </summary>
    private static string GetRelativeNodePath(string encodedPath)
    {
        string path = HttpUtility.UrlDecode(encodedPath);
        if (path != null)
        {
            foreach (string segment in path.Split('\\', '/'))
            {
                if (segment.Length > 1 && segment.Trim(' ', '.').Length == 0)
                {
                    throw new HttpException(400, "Invalid path.");
                }
            }
        }
        return path;
    }

    /// <summary>
    /// The data page URL carries the entry name and the encoded Referer, and the top window's
    /// setUrlOfCurrentIframe loads it.
    /// </summary>
    protected void ButtonDataClicked(object sender, EventArgs e)
    {
        string url = "../Assistants/SetMeteo/ShowMeteoData.aspx";
        url = url + "?entryname=" + Visi2Helper.UrlEncode(_hbMeteo.EntryName);
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // The target page comes from the ConfigPage of the Meteo entry in PopUpInfo rather than
        // from a fixed path.
        string url = PopUpInfo.Get(PopUpType.Meteo).ConfigPage;
        url = url + "?entryname=" + Visi2Helper.UrlEncode(_hbMeteo.EntryName);
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }

    protected void ButtonDirectorClicked(object sender, EventArgs e)
    {
        string director = _hbMeteo.ReadText("LinkDirector", string.Empty, false);
        string path = Visi2Helper.UrlEncode("\\Actors\\Directors\\" + director);
        string url = "/Visi2/Panels/Computer/Assistants/SetDirector/PopUpDirector.aspx?path=" + path;
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        Response.Redirect(url);
    }

    protected void ButtonGpsClicked(object sender, EventArgs e)
    {
        // Opens the positioning page for this node's relative path, passing Referer so that page
        // can link back.
        string url = "/Visi2/Panels/Computer/Assistants/Positioning/Positions.aspx";
        url = url + "?path=" + Visi2Helper.UrlEncode(_hbMeteo.HouseBasePathRelative);
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }
}
