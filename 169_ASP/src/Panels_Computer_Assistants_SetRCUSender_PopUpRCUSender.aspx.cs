/*
 * Popup for one RCU sender entry: Page_Load opens the entry named by the query-string path and
 * hides the configure button for users without the edit right; clicking it switches the current
 * iframe to the config page.
 */
using System;
using System.Web;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_SetRCUSender_PopUpRCUSender : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    private HouseBaseAccess houseBaseAccess;

    protected void Page_Load(object sender, EventArgs e) {
        // The decoded path is appended directly to the house base path and must stay within it,
        // otherwise the request fails with 400.
        string path = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(Request.QueryString["path"]);
        if (!Visi2Helper.IsPathWithinHouseBasePath(path)) {
            throw new HttpException(400, "Invalid path.");
        }
        houseBaseAccess = new HouseBaseAccess(path);
        if (!IsPostBack) {
            // Captured only on the first request, not on postbacks, and later passed to the config
            // page as BackAds.
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }
        if (!SecurityHelper.HasRight("ActorSettings_Edit", null)) {
            ButtonCfg.Visible = false;
        }
    }

    protected void ButtonCfgClicked(object sender, EventArgs e) {
        string url = PopUpInfo.Get(PopUpType.RCUSender).ConfigPage;
        url = url + "?entryname=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }
}
