/*
 * Handles the item pop-up. Each request reads the item path from the query string, resolves it
 * under the HouseBase root and refuses nodes outside that root or missing ones. On first load it
 * remembers the page to return to. It then hides buttons the user cannot or need not use, and
 * fills the picture and coordinate caption. Both button handlers build a URL carrying the item and
 * that back address, and register a startup script asking the top window to load it in the current
 * iframe. _hbItem is set in Page_Load and is read by every later method.
 */
using System;
using System.Web.UI;
using HouseBaseData.Sensors;
using HouseBaseData;
using System.IO;
using System.Web.Profile;
using ASP;
using System.Web.UI.WebControls;
using System.Globalization;

public class Panels_Computer_Assistants_SetItem_PopUpItem : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected Image ImageItemPicture;
    protected Label LabelItem;
    protected usercontrols_button_ascx ButtonCfg;
    protected usercontrols_button_ascx ButtonGps;
    /// <summary>
    /// Stays null when the "path" query value is missing, which makes Page_Load throw.
    /// </summary>
    private HBItem _hbItem;

    protected new DefaultProfile Profile
    {
        get { return ((DefaultProfile) Context.Profile); }
    }

    protected new global_asax ApplicationInstance
    {
        get { return ((global_asax) Context.ApplicationInstance); }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        ScriptManager sm = ScriptManager.GetCurrent(Page);
        AddScriptReference(sm, "~/scripts/positioning/positions.js?rev16382");
        AddScriptReference(sm, "https://maps.googleapis.com/maps/api/js?v=3&key=YOUR_GOOGLE_MAPS_API_KEY&liberies=geometry");

        // Queues findOutAddresses() to run when the page starts on the client.
        ScriptManager.RegisterStartupScript(Page, GetType(), "updateaddresses", "findOutAddresses();", true);
    }

    private void AddScriptReference(ScriptManager sm, string path)
    {
        ScriptReference sr = new ScriptReference(path);
        if (!sm.Scripts.Contains(sr))
        {
            sm.Scripts.Add(sr);
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(Request.QueryString["path"]))
        {
            var queryPath = Visi2Helper.UrlDecode(Request.QueryString["path"]);
            var absolutePath = Visi2Helper.HouseBasePath + queryPath;
            _hbItem = new HBItem(absolutePath);
            // Checked before Exists, so a node outside the root is refused whether or not it
            // exists.
            if (!_hbItem.IsNodeWithinHouseBaseRoot)
            {
                throw new AccessViolationException("Access denied!");
            }
        }
        if (_hbItem == null || !_hbItem.Exists())
        {
            throw new DirectoryNotFoundException("Node not found");
        }

        // Captured only on first load, so postbacks from the buttons keep the original back
        // address. BackAds takes precedence over the browser referrer, and a missing referrer
        // gives an empty string.
        if (!Page.IsPostBack)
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

        if (!_hbItem.HasActPosition)
        {
            ButtonGps.Visible = false;
        }

        InitImage();
    }

    private void InitImage()
    {
        if (_hbItem.HasPicture)
        {
            // The thumbnail is requested at 215 by 215 to fill the square box in the markup.
            ImageItemPicture.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + Visi2Helper.UrlEncode(_hbItem.PicturePath) + "&Width=215&Height=215";
        }
        else
        {
            ImageItemPicture.Attributes["style"] = "width:215px;height:215px;position:absolute;top:0px";
            ImageItemPicture.ImageUrl = "/Visi2/img/popup-item.jpg";
        }

        if (_hbItem.HasActPosition)
        {
            var position = _hbItem.ActPosition;
            // Clicking the coordinates fires the location button's client-side click, so it acts
            // like ButtonGps.
            string script = "$('#" + ButtonGps.GetImageButton().ClientID + "').click();";

            // Invariant culture with five decimals keeps a dot as the decimal mark in the
            // comma-separated pair; for example, 50.1 and 14.4 become "50.10000,14.40000".
            LabelItem.Text = "<a onclick=\"" + script + "\"><span onclick=\"" + script + "\" style='cursor:pointer' class='coordinates resolve'>" + position.Latitude.ToString("0.00000", CultureInfo.InvariantCulture) + "," + position.Longitude.ToString("0.00000", CultureInfo.InvariantCulture) + "</span></a>";
        }
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        //-------zvol konfiguracni stranku podle odkazovane polozky
        string adress = PopUpInfo.Get(PopUpType.Item).ConfigPage;

        //-------sestav url
        adress += "?entryname=" + Visi2Helper.UrlEncode(_hbItem.EntryName);
        adress += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        // The boolean is appended as "True" or "False".
        adress += "&HasPosition=" + _hbItem.HasActPosition;

        //-------zobraz odkazovanou konfiguracni stranku v doleni
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + adress + "');", true);
    }

    protected void ButtonGpsClicked(object sender, EventArgs e)
    {
        // Opens the positioning page for the item's path relative to the HouseBase root, passing
        // the same back address.
        string adress = "/Visi2/Panels/Computer/Assistants/Positioning/Positions.aspx";
        adress += "?path=" + Visi2Helper.UrlEncode(_hbItem.HouseBasePathRelative);
        adress += "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + adress + "');", true);
    }
}
