/*
 * Code-behind for a pop-up page that shows six product images and handles two postbacks. Each
 * handler builds a Visi2Helper from the current request and response and writes shop parameters
 * through SetShopParameter. It then registers a script that makes the top window switch to the
 * Topo tab.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Map_PopUpBuy : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // Runs on every request, postbacks included, since no IsPostBack check guards it.
        ImageCello.ImageUrl = "/Visi2/Theme/Symbols/Cello_Black_150x145.png";
        ImageCello2r.ImageUrl = "/Visi2/Theme/Symbols/Cello_Black_150x145.png";
        ImageHueLamp.ImageUrl = "/Visi2/Theme/Symbols/HueColor_145x145.jpg";
        ImageHueStarter.ImageUrl = "/Visi2/Theme/Symbols/Hue_Starter_290x145.png";
        ImageHueStripe.ImageUrl = "/Visi2/Theme/Symbols/HueLight_245x145.jpg";
        ImageMyStrom.ImageUrl = "/Visi2/Theme/Symbols/mystrom.png";

    }

    protected void hiddenPostBack_OnClick(object sender, EventArgs e)
    {
        Visi2Helper visi2Helper = new Visi2Helper(this.Request, this.Response);
        visi2Helper.SetShopParameter("SelectedProduct", this.HiddenSelectedProduct.Value);
        string stage = "top.setTab('Topo', false);";
        // Both handlers use this script key, and the true flag makes ScriptManager add the script
        // tags itself.
        ScriptManager.RegisterStartupScript(this, this.GetType(), "popUpawayReloadTopo", stage, true);
    }

    protected void ButtonCancel_OnClick(object sender, EventArgs e)
    {
        Visi2Helper visi2Helper = new Visi2Helper(this.Request, this.Response);
        visi2Helper.SetShopParameter("SelectedProduct", "");
        visi2Helper.SetShopParameter("NormalIntegrate", "");
        visi2Helper.SetShopParameter("ReturnToNormalMode", "normal");
        string stage = "top.setTab('Topo', false);";
        ScriptManager.RegisterStartupScript(this, this.GetType(), "popUpawayReloadTopo", stage, true);
    }
}
