/*
 * Shows a popup for the house base entry named by the "path" query value. Page_Load checks that
 * the path stays within the house base, keeps the referrer from the first request, and hides the
 * config button for users without the SensorSettings_Edit right. The button handler sends the top
 * frame to the RCU config page, passing the entry name and that referrer.
 */
using System;
using Resources;

public partial class Panels_Computer_Assistants_SetRCU_PopUpRCU : Visi2PageBase
{

    private InterfacesAndClasses.HouseBaseAccess houseBaseAccess;

    protected void Page_Load(object sender, EventArgs e)
    {
        string path = Visi2Helper.HouseBasePath + System.Web.HttpUtility.UrlDecode(Request.QueryString["path"]);
        if (!Visi2Helper.IsPathWithinHouseBasePath(path))
        {
            throw new System.Web.HttpException(400, "Invalid path.");
        }
        houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(path);

        if (!IsPostBack)
        {
            // The referrer is taken only on the first request, because on a postback the referrer
            // is this popup itself.
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        if (!SecurityHelper.HasRight("SensorSettings_Edit"))
        {
            ButtonCfg.Visible = false;
        }
    }

    #region button handler

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        string configurl = PopUpInfo.Get(PopUpType.RcU).ConfigPage;
        configurl += "?entryname=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
        configurl += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + configurl + "');", true);
    }
    #endregion
}
