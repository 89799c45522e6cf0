/*
 * Variant of the map popup master page with the same title handling from the "path" query value,
 * which closes itself in the browser rather than through a postback.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.Security;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using HouseBaseData;

public partial class MasterPages_PopUpMap2 : System.Web.UI.MasterPage
{
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        string path = Request.QueryString["path"];
        if (!string.IsNullOrEmpty(path))
        {
            path = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(path);
            popup_title.InnerText = new HBNode(path).LocalizedDisplayName;
        }
        // The popup frame fades out over 300 ms, and parent.hidePopup runs after the same 300 ms
        // delay, so the fade finishes before the parent hides the popup.
        ButtonClose.ClientClick = "$('.popup_frame').fadeOut(300);setTimeout(function(){parent.hidePopup();},300);";
    }
    protected void ButtonTestClicked(object sender, System.EventArgs e)
        {
        }
}
