/*
 * Popup master page that passes its page and session to Visi2Helper.SetLastAccessed and titles the
 * popup after a house base node. The node comes from the "path" query value, and the close button
 * registers a startup script from ScriptHelper.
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

public partial class MasterPages_PopUpMap : System.Web.UI.MasterPage
{
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        string path = Request.QueryString["path"];
        if (!string.IsNullOrEmpty(path))
        {
            // The decoded value is appended to HouseBasePath without a separator; for example,
            // "a%2Fb" becomes HouseBasePath + "a/b". With no path value, the title is left
            // unchanged.
            path = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(path);
            popup_title.InnerText = new HBNode(path).LocalizedDisplayName;
        }
    }
    protected void ButtonTestClicked(object sender, System.EventArgs e)
    {
    }

    protected void ButtonCloseClicked(object sender, System.EventArgs e)
    {
        // The script is registered under the key string.Empty for this type.
        Page.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScriptCloseMapPopUp());
    }
}
