/*
 * Code-behind for the sharing tab that syncs the "Alexa" sharing element of Node with the toggle.
 * On first load it reads the element's Allowed flag into AlexaBool, Save writes the toggle back,
 * and the button sends the current iframe to the sharing assistant page.
 */
using System;
using System.Web;
using System.Web.Configuration;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Sharing;
using Resources;

public class UserControls_Config_ConfigTabShare : System.Web.UI.UserControl {
    protected ASP.usercontrols_button_ascx RedirectToSharingTab;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRow1;
    protected System.Web.UI.HtmlControls.HtmlGenericControl imageApi;
    protected System.Web.UI.WebControls.Label AlexaDesc;
    protected System.Web.UI.WebControls.Label AlexaSupport;
    protected ASP.usercontrols_config_boolcontrol_ascx AlexaBool;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigShareAlexa;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabShare;

    public HBNode Node { get; set; }

    private HBSharing Sharing { get; set; }

    protected void Page_Load(object sender, EventArgs e) {
        // Created on every request, postbacks included, because Save relies on it; calling Save
        // before Page_Load would find Sharing null.
        Sharing = new HBSharing(new HBRoot(Visi2Helper.HouseBasePath));
        // Loads the value only on first load, so on postback the toggle keeps what the user chose.
        if (!IsPostBack) {
            ShareElement element = Sharing.GetElement("Alexa", Node, true);
            AlexaBool.BoolValue = element.Allowed;
        }
    }

    public void Save() {
        Sharing.AddOrUpdateElement("Alexa", Node, AlexaBool.BoolValue);
    }

    protected void RedirectToSharingTab_OnClick(object sender, EventArgs e) {
        string url = "../Assistants/Sharing/Sharing.aspx";
        // The current raw URL is encoded into BackAds so the target page has a way to return here.
        url = url + "?BackAds=" + Visi2Helper.UrlEncode(Request.RawUrl);
        System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "showSharingPage", "top.setUrlOfCurrentIframe('" + url + "');", true);
    }
}
