/*
 * Shows an info panel whose content comes from that panel's configuration folder. After the access
 * checks, it picks one display mode on first load: a stored JPG image, a stored GIF image, an
 * iframe on a configured URL, or an HTML snippet with its placeholders filled in. The containers
 * for the other modes are hidden. It can also add a timed page reload, and a config button sends
 * the user to the edit page. Page_Load creates the folder accessor on every request, and
 * ClickConfig reuses it.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using System.Collections.Generic;
using System.IO;

public partial class Panels_Computer_InfoPanel_ShowInfoPanel : Visi2PageBase
{
    /// <summary>
    /// Reader for the panel folder; set in Page_Load on every request, including postbacks, and
    /// read again in ClickConfig.
    /// </summary>
    HouseBaseAccess housebaseaccess;

    protected void Page_Load(object sender, System.EventArgs e)
    {
        // The panel name from the query string is passed with the right, so the check covers this
        // specific panel.
        SecurityHelper.CheckRight("pan_inf_sho", Request.QueryString["Panel"]);
        
        // Removing the control only hides the button; ClickConfig checks the right again before
        // redirecting.
        if (!SecurityHelper.HasRight("comp_pan_inf_con")) ButtonConfig.Parent.Controls.Remove(ButtonConfig);    // remove the button if no access

        Visi2Helper.SetLastAccessed(Page, Session);

        // The folder is chosen by the raw "Panel" query value, so each panel name maps to its own
        // subfolder under Panels/PC_InfoWeb.
        housebaseaccess = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb", Request.QueryString["Panel"]));
        // Content and styles are set only on the first GET; on postbacks the controls keep their
        // values from view state.
        if (!IsPostBack)
        {
            // Set static content
            title.InnerText = housebaseaccess.ReadText("Description", Request.QueryString["Panel"]);
            
            // The order of these checks decides the mode: a JPG wins over a GIF, either image wins
            // over a URL, and the script is used only when none of these is present.
            if (File.Exists(housebaseaccess.HauseBasePath + "siteimg.jpg"))
            {
                // image as jpg
                div_siteurl.Attributes["style"] = "visibility:hidden; width:0px; height: 0px;";
                div_sitescript.Attributes["style"] = "width:" + HouseBaseAccess.DEFAULT_INFO_PANEL_IMG_WIDTH + "px; height:" + HouseBaseAccess.DEFAULT_INFO_PANEL_IMG_HEIGHT + "px;";
                // The browser path is the client base prefix joined to the folder path, so the
                // image is served from the same folder it was found in.
                img_content.Src = Visi2Helper.HausebasePathForBrowserClient + housebaseaccess.HauseBasePath + "siteimg.jpg";
            }
            else if (File.Exists(housebaseaccess.HauseBasePath + "siteimg.gif"))
            {
                // image as gif
                div_siteurl.Attributes["style"] = "visibility:hidden; width:0px; height: 0px;";
                div_sitescript.Attributes["style"] = "width:" + HouseBaseAccess.DEFAULT_INFO_PANEL_IMG_WIDTH + "px; height:" + HouseBaseAccess.DEFAULT_INFO_PANEL_IMG_HEIGHT + "px;";
                img_content.Src = Visi2Helper.HausebasePathForBrowserClient + housebaseaccess.HauseBasePath + "siteimg.gif";
            }
            else if (!String.IsNullOrEmpty(housebaseaccess.ReadText("SiteUrl", string.Empty)))
            {
                // iframe
                img_content.Attributes["style"] = "visibility:hidden; width:0px; height: 0px;";
                div_sitescript.Attributes["style"] = "visibility:hidden; width:0px; height: 0px;";

                // read site url
                string url = housebaseaccess.ReadText("SiteUrl", string.Empty);
                // Each #NAME# token is replaced with the value of the setting with the same name;
                // a missing setting replaces it with an empty string.
                url = url.Replace("#SERVER#", housebaseaccess.ReadText("SERVER", string.Empty));
                url = url.Replace("#HOUSEBASE#", housebaseaccess.ReadText("HOUSEBASE", string.Empty));
                url = url.Replace("#USERID#", housebaseaccess.ReadText("USERID", string.Empty));
                url = url.Replace("#USER#", housebaseaccess.ReadText("USER", string.Empty));
                url = url.Replace("#PASSWD#", housebaseaccess.ReadText("PASSWD", string.Empty));
                url = new UriBuilder(url).Uri.AbsoluteUri;
                iframe_siteurl.Attributes["src"] = url;
                // change width in html
                int width;
                // If the stored width does not parse, TryParse leaves 0 and the default style
                // stays.
                int.TryParse(housebaseaccess.ReadText(HouseBaseAccess.SITE_SCRIPT_NAME_WIDTH, HouseBaseAccess.DEFAULT_INFO_PANEL_FRAME_WIDTH), out width);
                if (width > 0) div_siteurl.Attributes["style"] = "width:" + width + "px; height: " + HouseBaseAccess.DEFAULT_INFO_PANEL_FRAME_HEIGHT_WO_SIZE + "px;";
            }
            else
            {
                // own script
                img_content.Attributes["style"] = "visibility:hidden; width:0px; height: 0px;";
                div_siteurl.Attributes["style"] = "visibility:hidden; width:0px; height: 0px;";

                string siteScript = housebaseaccess.ReadText(HouseBaseAccess.SITE_SCRIPT_NAME, HouseBaseAccess.DEFAULT_INFO_PANEL_SITE_SCRIPT);

                // When no script is stored, ReadText returns the default, and the div keeps
                // whatever markup the page already has.
                if (siteScript != HouseBaseAccess.DEFAULT_INFO_PANEL_SITE_SCRIPT)
                {
                    // replace predefined values
                    siteScript = siteScript.Replace(HouseBaseAccess.PATH_HAUSEBASE_NAME, housebaseaccess.HauseBasePath);
                    // All date and time tokens use the server clock at render time with the fixed
                    // US formats.
                    siteScript = siteScript.Replace(HouseBaseAccess.SITE_DATE_SHORT_PLACEHOLDER, DateTime.Now.ToString(HouseBaseAccess.SITE_DATE_SHORT_FORMAT_US));
                    siteScript = siteScript.Replace(HouseBaseAccess.SITE_DATE_FULL_PLACEHOLDER, DateTime.Now.ToString(HouseBaseAccess.SITE_DATE_FULL_FORMAT_US));
                    siteScript = siteScript.Replace(HouseBaseAccess.SITE_DATE_WEEK_PLACEHOLDER, DateTime.Now.ToString(HouseBaseAccess.SITE_DATE_WEEK_FORMAT_US));
                    siteScript = siteScript.Replace(HouseBaseAccess.SITE_DATE_CALENDAR_WEEK_PLACEHOLDER, DateTime.Now.ToString(HouseBaseAccess.SITE_DATE_CALENDAR_WEEK_FORMAT_US));
                    siteScript = siteScript.Replace(HouseBaseAccess.SITE_TIME_FULL_PLACEHOLDER, DateTime.Now.ToString(HouseBaseAccess.SITE_TIME_FULL_FORMAT_US));
                    siteScript = siteScript.Replace(HouseBaseAccess.SITE_TIME_SHORT_PLACEHOLDER, DateTime.Now.ToString(HouseBaseAccess.SITE_TIME_SHORT_FORMAT_US));
                    siteScript = siteScript.Replace(HouseBaseAccess.SITE_TIME_HOUR_PLACEHOLDER, DateTime.Now.ToString(HouseBaseAccess.SITE_TIME_HOUR_FORMAT_US));

                    siteScript = siteScript.Replace(HouseBaseAccess.SERVER_NAME, housebaseaccess.ReadText(HouseBaseAccess.SERVER_NAME, string.Empty));
                    siteScript = siteScript.Replace(HouseBaseAccess.HOUSEBASE_NAME, housebaseaccess.ReadText(HouseBaseAccess.HOUSEBASE_NAME, string.Empty));
                    siteScript = siteScript.Replace(HouseBaseAccess.USER_ID_NAME, housebaseaccess.ReadText(HouseBaseAccess.USER_ID_NAME, string.Empty));
                    siteScript = siteScript.Replace(HouseBaseAccess.USER_NAME, housebaseaccess.ReadText(HouseBaseAccess.USER_NAME, string.Empty));
                    siteScript = siteScript.Replace(HouseBaseAccess.USER_PASSWD, housebaseaccess.ReadText(HouseBaseAccess.USER_PASSWD, string.Empty));                    

                    // The filled script is written as raw HTML, not encoded, so its tags and
                    // scripts run in the page.
                    div_sitescript.InnerHtml = siteScript;
                }

                // change width in html
                int width;
                // Uses the same width setting as the iframe branch, but with a different default
                // and height.
                int.TryParse(housebaseaccess.ReadText(HouseBaseAccess.SITE_SCRIPT_NAME_WIDTH, HouseBaseAccess.DEFAULT_INFO_PANEL_SITE_SCRIPT_WIDTH), out width);
                if (width > 0) div_sitescript.Attributes["style"] = "width:" + width + "px; height: " + HouseBaseAccess.DEFAULT_INFO_PANEL_SITE_SCRIPT_HEIGHT + "px;";
            }

            // refresh?
            int refreshRate;
            // A missing or invalid value gives 0, which turns off reloading.
            int.TryParse(housebaseaccess.ReadText("RefreshInSec", "0"), out refreshRate);
            if (refreshRate > 0)
            {
                // Refresh every x seconds    
                int seconds = refreshRate * 1000;
                // The reload is registered only on first load, but each reload is a fresh GET, so
                // the timer is set up again every time.
                ClientScript.RegisterStartupScript(GetType(), string.Empty, "setInterval('location.reload(true)',"+ seconds + ")", true);
            }

            // url creatable?
            if (!housebaseaccess.ReadBooleanText("siteurl_createurl", "false"))
            {
                // When URL creation is off, these handlers override the browser status text while
                // the pointer is over the iframe.
                iframe_siteurl.Attributes["onmouseout"] = "window.status =''; return true";
                iframe_siteurl.Attributes["onmouseover"] = "window.status = this.href; return true";
            }
        }     
    }

    /// <summary>
    /// Page_Load runs before this handler on the postback, so housebaseaccess is already set.
    /// </summary>
    protected void ClickConfig(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("comp_pan_inf_con");

        // The current URL is encoded into "back" so the edit page can return here with the same
        // panel.
        Response.Redirect("EditInfoPanel.aspx?panel=" + housebaseaccess.EntryName + "&back=" + Visi2Helper.UrlEncode(Request.Url.ToString()));
    }
}
