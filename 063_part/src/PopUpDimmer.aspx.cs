/*
 * Opens a popup for one dimmer node named by the "path" query string. Page_Init builds the node,
 * publishes its subpath, parameters and entry name as data attributes, and loads the mobile popup
 * control that matches the node's type. It also registers client scripts that resize the parent
 * popup and hook up popup events. The config button is hidden without the ActorSettings_Edit
 * right. Clicking it opens the dimmer config page with the entry name and the referrer saved on
 * the first request.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Actors;

public partial class Panels_Computer_Assistants_SetDimmer_PopUpDimmer : Visi2PageBase
{
    #region Properities
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }
    #endregion

    /// <summary>
    /// Rebuilt in Page_Init on every request, so ButtonCfgClicked can read it on postback.
    /// </summary>
    HBDimmer _hbNode;
    protected void Page_Init(object sender, EventArgs e)
    {
        // The decoded path is checked for dot-only segments and then appended to the base path by
        // plain concatenation.
        _hbNode = new HBDimmer(Visi2Helper.HouseBasePath + GetRelativeNodePath(HttpUtility.UrlDecode(Request.QueryString["path"])));
        this.popUpInfo.Attributes["data-subpath"] = Visi2Helper.UrlEncode("\\" + _hbNode.HouseBasePathRelative);
        popUpInfo.Attributes["data-params"] = SmartIconHelper.CreateUrl(_hbNode, Application);
        popUpInfo.Attributes["data-entryname"] = _hbNode.EntryName;

        // ColorDim registers no resize script, so that popup keeps its current size; an unknown
        // type falls back to the plain dimmer control with the same resize call as Dim.
        switch (_hbNode.HouseBaseType)
        {
            case HouseBaseData.Enum.HouseBaseType.Dim:
                Mobile_UserControls_MobileMapPopupDimmer mobiledimmer = ((Mobile_UserControls_MobileMapPopupDimmer)LoadControl("~/mobile/UserControls/MobileMapPopupDimmer.ascx"));
                mobiledimmer.HbNode = _hbNode;
                PlaceHolder.Controls.Add(mobiledimmer);
                string script = "parent.resizeMainPopUp(" + 300 + ", " + 180 + ", null,null,true);";
                // Every branch uses the key "ResizePopUp"; only one branch runs per request.
                ClientScript.RegisterStartupScript(GetType(), "ResizePopUp", script, true);
                break;
            case HouseBaseData.Enum.HouseBaseType.ColorDim:
                Mobile_UserControls_MobileMapPopupColorDimmer mobilecolordimmer = ((Mobile_UserControls_MobileMapPopupColorDimmer)LoadControl("~/mobile/UserControls/MobileMapPopupColorDimmer.ascx"));
                mobilecolordimmer.HbNode = _hbNode;
                PlaceHolder.Controls.Add(mobilecolordimmer);
                break;
            case HouseBaseData.Enum.HouseBaseType.TunableWhiteDimmer:
                Mobile_UserControls_MobileMapPopupTunableWhiteDimmer mobiletunablewhitedimmer = ((Mobile_UserControls_MobileMapPopupTunableWhiteDimmer)LoadControl("~/mobile/UserControls/MobileMapPopupTunableWhiteDimmer.ascx"));
                mobiletunablewhitedimmer.HbNode = _hbNode;
                PlaceHolder.Controls.Add(mobiletunablewhitedimmer);
                string script2 = "parent.resizeMainPopUp(" + 300 + ", " + 240 + ", null,null,true);";
                ClientScript.RegisterStartupScript(GetType(), "ResizePopUp", script2, true);
                break;
            case HouseBaseData.Enum.HouseBaseType.CctDimmer:
                Mobile_UserControls_MobileMapPopupCctDimmer cctDimmer = ((Mobile_UserControls_MobileMapPopupCctDimmer)LoadControl("~/mobile/UserControls/MobileMapPopupCctDimmer.ascx"));
                cctDimmer.HbNode = _hbNode;
                PlaceHolder.Controls.Add(cctDimmer);
                string script3 = "parent.resizeMainPopUp(" + 300 + ", " + 440 + ", null,null,true);";
                ClientScript.RegisterStartupScript(GetType(), "ResizePopUp", script3, true);
                break;
            default:
                Mobile_UserControls_MobileMapPopupDimmer mobiledimmerdefault = ((Mobile_UserControls_MobileMapPopupDimmer)LoadControl("~/mobile/UserControls/MobileMapPopupDimmer.ascx"));
                mobiledimmerdefault.HbNode = _hbNode;
                string script4 = "parent.resizeMainPopUp(" + 300 + ", " + 180 + ", null,null,true);";
                ClientScript.RegisterStartupScript(GetType(), "ResizePopUp", script4, true);
                PlaceHolder.Controls.Add(mobiledimmerdefault);
                break;
        }

        // After 50 ms the client calls registerPopupEvents, and the button container fades from
        // 0.1 to full opacity over 300 ms.
        ScriptManager.RegisterStartupScript(this.Page, GetType(), "register", "setTimeout(registerPopupEvents,50);$('.ib_mobile_ButtonContainer').css('opacity','0.1').animate({opacity:1},300);", true);

        if (!SecurityHelper.HasRight("ActorSettings_Edit"))
        {
            ButtonCfg.Visible = false;
        }

        // On a postback the browser's referrer would be this popup itself, so it is recorded only
        // on the first request.
        if (!IsPostBack)
        {
            // The referrer is stored in the view state of this page, so each request keeps its own.
            Referer = (Request.UrlReferrer != null) ? Request.UrlReferrer.ToString() : string.Empty;
        }
    }

    /// <summary>
    /// Event handler for the click event of the configuration button.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">Event arguments.</param>
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // The config page address comes from the dimmer popup info; entry name and back address
        // are appended URL-encoded.
        string address = PopUpInfo.Get(PopUpType.Dimmer).ConfigPage;

        address = address + "?entryname=" + Visi2Helper.UrlEncode(_hbNode.EntryName);
        address = address + "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        // Including UniqueID in the key keeps this script registration distinct from others on the
        // page.
        ScriptManager.RegisterStartupScript(this.Page, GetType(), "Cfg" + this.UniqueID, "top.setUrlOfCurrentIframe('" + address + "');", true);
    }

    /// <summary>
    /// Returns the relative node path if it does not step out of the HouseBase folder.
    /// </summary>
    private static string GetRelativeNodePath(string path)
    {
        // A null path is returned unchanged.
        if (path != null)
        {
            foreach (string segment in path.Split('\\', '/'))
            {
                string name = segment.Trim();
                // Each trimmed segment of two or more characters that are all dots, such as "..",
                // is rejected; a single "." or a name like "a..b" passes.
                if (name.Length > 1 && name.Trim('.').Length == 0)
                {
                    throw new HttpException(404, "Not Found");
                }
            }
        }
        return path;
    }

    /// <summary>
    /// Closes the pop up.
    /// </summary>
    private void ClosePopUp()
    {
    }
}
