/*
 * Popup whose three buttons each open a different web page in a new window and then close the
 * popup. All three go through CloseWindow, which does the work in client script on the page that
 * answers the postback.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class Panels_Computer_Main_PopUpUnlicensed : Visi2PageBase
{
    Visi2Helper visi2Helper;

    protected void Page_Load(object sender, EventArgs e)
    {
        this.visi2Helper = new Visi2Helper(this.Request);
    }

    protected void ButtonBuyLicenseClicked(object sender, EventArgs e)
    {
        // STATUS_LEVEL_PROFESSIONAL is appended as the last query value of the store address.
        this.CloseWindow("http://www.vendor.example/store.aspx?uid=10&afl=" + Visi2Helper.STATUS_LEVEL_PROFESSIONAL);
    }

    protected void ButtonBuyServerClicked(object sender, EventArgs e)
    {
        this.CloseWindow("http://server.vendor.example");
    }

    protected void ButtonSearchIntegratorClicked(object sender, EventArgs e)
    {
        this.CloseWindow("http://demo.vendor.example/integrators.aspx");
    }

    private void CloseWindow(string url)
    {
        // The new page opens at once and the top window closes 500 ms later. The fixed key "close"
        // registers only one such script per page type and request.
        this.ClientScript.RegisterStartupScript(this.GetType(), "close", "setTimeout(function() {top.window.close()},500);window.open('" + url + "');", true);
    }
}
