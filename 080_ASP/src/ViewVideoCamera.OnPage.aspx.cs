/*
 * Holds two click handlers for the camera view. One sends the current iframe to the camera
 * configuration page for Cam's entry. The other opens CameraWindow.aspx for that camera in a
 * separate browser window.
 */
using System;





using InterfacesAndClasses;
using ScriptRunner;
using HouseBaseData;

public partial class Panels_Computer_Assistants_VideoCamera_ViewVideoCamera : System.Web.UI.Page
{
    #region MAIN
    protected void ButtonCfg_OnClick(object sender, EventArgs e)
    {
        string popUpUrl = PopUpInfo.Get(PopUpType.ConfigCamera).ConfigPage;
        popUpUrl += "?entryname=" + Visi2Helper.UrlEncode(Cam.EntryName);
        popUpUrl += "&BackAds=" + Visi2Helper.UrlEncode(BackAds);

        Page.ClientScript.RegisterStartupScript(GetType(), "OpenConfig", "top.setUrlOfCurrentIframe('" + popUpUrl + "');", true);
    }
    protected void ButtonWindow_OnClick(object sender, EventArgs e)
    {
        string urlOfFrame = "CameraWindow.aspx?cam=" + Visi2Helper.UrlEncode(Cam.EntryName);
        string target = "SeperateWindow_" + Cam.EntryName;

        // The window name contains the entry name, so clicking again for the same camera reuses
        // its window.
        Response.Write("<script>window.open('" + urlOfFrame + "','" + target + "', 'height=500, width=900', true);</script>");
    }
    #endregion
}
