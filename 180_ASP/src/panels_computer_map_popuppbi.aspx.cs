/*
 * Drives a popup with three images and two buttons: Integrate sets the NormalIntegrate shop
 * parameter to "True", Cancel clears the selected product and that flag and sets
 * ReturnToNormalMode to "normal", and both register a startup script that switches the top window
 * to the Topo tab.
 */
using System;
using System.Web.UI;

public partial class Panels_Computer_Map_PopUpPlanBuyIntegrate : Visi2PageBase
{
    protected void Page_Load(object sender, System.EventArgs e)
    {
        ImagePlan.ImageUrl = "/Visi2/Theme/Symbols/Plan_52x74.png";
        ImageShop.ImageUrl = "/Visi2/Theme/Symbols/Shop_90x73.png";
        ImageIntegrate.ImageUrl = "/Visi2/Theme/Symbols/Connect_80x74.png";
    }

    protected void IntegrateButton_OnClick(object sender, System.EventArgs e)
    {
        Visi2Helper myVisi2Helper = new Visi2Helper(Request, Response);
        myVisi2Helper.SetShopParameter("NormalIntegrate", "True");
        // The console check keeps the log call from failing in browsers without a console object.
        String myAwayScript = "if(typeof console !== 'undefined')console.log('test');top.setTab('Topo', false);";
        ScriptManager.RegisterStartupScript(this, GetType(), "popUpawayReloadTopo", myAwayScript, true);
    }

    protected void ButtonCancel_OnClick(object sender, System.EventArgs e)
    {
        Visi2Helper myVisi2Helper = new Visi2Helper(Request, Response);
        myVisi2Helper.SetShopParameter("SelectedProduct", "");
        myVisi2Helper.SetShopParameter("NormalIntegrate", "");
        myVisi2Helper.SetShopParameter("ReturnToNormalMode", "normal");
        String myAwayScript = "top.setTab('Topo', false);";
        ScriptManager.RegisterStartupScript(this, GetType(), "popUpawayReloadTopo", myAwayScript, true);
    }
}
