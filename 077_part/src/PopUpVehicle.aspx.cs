/*
 * Code-behind for a vehicle popup. It loads the vehicle named by the path query value, refuses
 * nodes outside the house base root or nodes that do not exist, and shows a bike or car picture.
 * The configuration button is hidden without the SensorSettings_Edit right, and the GPS button is
 * hidden when the vehicle has no current position. Both buttons use a startup script to navigate
 * the top frame's current iframe, passing on the remembered return address so the target page can
 * lead back.
 */
using System;

using System.IO;
using System.Web;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Sensors;

using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Assistants_SetVehicle_PopUpVehicle : Visi2PageBase
{
    private HouseBaseData.Sensors.HBVehicle _hbVehicle = null;

    /// <summary>
    /// Kept in ViewState so the return address captured on the first request survives the postbacks
    /// caused by the buttons.
    /// </summary>
    private string referer
    {
        get { return ViewState["referer"] as string ?? string.Empty; }
        set { ViewState["referer"] = value; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!String.IsNullOrEmpty(Request.QueryString["path"]))
        {
            _hbVehicle = new HouseBaseData.Sensors.HBVehicle(Visi2Helper.HouseBasePath + Visi2Helper.UrlDecode(Request.QueryString["path"]));
            if (!_hbVehicle.IsNodeWithinHouseBaseRoot)
                throw new AccessViolationException("Access denied!");
        }

        // Also reached when the path query value is missing, because _hbVehicle then stays null.
        if (_hbVehicle == null || !_hbVehicle.Exists())
            throw new DirectoryNotFoundException("Node not found");

        if (!IsPostBack)
        {
          // Only on the first request. An explicit BackAds value wins over the browser's referrer,
          // and if neither is present the result is an empty string.
          if (!string.IsNullOrEmpty(Request.QueryString["BackAds"]))
            referer = Visi2Helper.UrlDecode(Request.QueryString["BackAds"]);
          else
            referer = Request.UrlReferrer != null? Request.UrlReferrer.ToString(): string.Empty;
        }

        // Einstellungen S10 nur Admin sichtbar;
        if (!SecurityHelper.HasRight("SensorSettings_Edit", null)) 
          this.ButtonCfg.Visible = false;

        if (!_hbVehicle.HasActPosition)
          this.ButtonGps.Visible = false;

        InitImage();
    }

    private void InitImage()
    {
        HtmlGenericControl img = new HtmlGenericControl("img");
        if (_hbVehicle.IsBike)
            img.Attributes["src"] = @"/Visi2/img/popup-bike.jpg";
        else
            img.Attributes["src"] = @"/Visi2/img/popup-car.jpg";
        img.Attributes["style"] = @"width:216px;height:108px;position:absolute;top:0px";

        this.ContentDiv.Controls.Add(img);
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // Naviagtion zu Naviagtionziel des Popups;
        string navi = PopUpInfo.Get(PopUpType.Popup_Vehicle).ConfigPage;
        // Passes the bare entry name rather than a path, followed by the remembered return
        // address.
        navi += "?entryname=" + Visi2Helper.UrlEncode(_hbVehicle.EntryName);
        navi += "&BackAds=" + Visi2Helper.UrlEncode(referer);

        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + navi + "');", true);
    }

    protected void ButtonGpsClicked(object sender, EventArgs e)
    {
      // Aufruf Position-Page;
      string navi = @"/Visi2/Panels/Computer/Assistants/Positioning/Positions.aspx";
      // The positions page gets the vehicle's house-base-relative path, unlike the config page,
      // which gets only the entry name.
      navi += @"?path=" + Visi2Helper.UrlEncode(_hbVehicle.HouseBasePathRelative);
      navi += "&BackAds=" + Visi2Helper.UrlEncode(referer);

      ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + navi + "');", true);
    }
}
