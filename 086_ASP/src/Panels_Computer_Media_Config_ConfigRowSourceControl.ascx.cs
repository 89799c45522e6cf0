/*
 * Shows one data source as a config row and lets the user edit or delete it. The owner must set
 * HouseBase and UpdatePanel before Load. Edit redirects to the mixer pop-up with the folder path
 * and a return URL. Delete removes the folder and then posts back the update panel.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_ConfigRowSourceControl : System.Web.UI.UserControl
{
    private HouseBaseAccess hba;
    private UpdatePanel updatePanel;

    protected void Page_Load(object sender, EventArgs e)
    {
        // HouseBase is dereferenced without a null check, so it must be assigned before Load.
        ConfigRowSource.Title = HouseBase.EntryName;
        ConfigRowSource.Subtitle = HouseBase.ReadText("model", string.Empty);
    }
    public HouseBaseAccess HouseBase
    {
        get { return this.hba; }
        set { this.hba = value; }
    }

    public UpdatePanel UpdatePanel
    {
        get { return this.updatePanel; }
        set { this.updatePanel = value; }
    }
    protected void ButtonEditSourceClicked(object sender, EventArgs e)
    {
        Response.Redirect("~/Panels/Computer/Media/Config/PopUpNewMediaMixer.aspx?DataDirectory=" + Visi2Helper.UrlEncode(HouseBase.HauseBasePath) + "&AutoOpenSource=True&ReturnPath=" + Visi2Helper.UrlEncode(Request.RawUrl));
    }
    protected void ButtonDeleteSourceClicked(object sender, EventArgs e)
    {
        if (System.IO.Directory.Exists(HouseBase.HauseBasePath))
        {
            // Recursive delete removes the folder with everything in it.
            System.IO.Directory.Delete(HouseBase.HauseBasePath, true);
        }
        // After 100 ms the update panel posts back, so its content is rebuilt once the folder is
        // gone.
        ScriptManager.RegisterStartupScript(this, typeof(string), "Visi.net", "window.setTimeout(function(){__doPostBack('" + updatePanel.ClientID + "', '');},100);", true);
    }
}
