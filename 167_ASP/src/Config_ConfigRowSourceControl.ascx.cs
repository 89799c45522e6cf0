/*
 * Shows one configured source as a row, with its entry name as title and its "Description" text as
 * subtitle, and lets the user edit or delete it. The host must set Hba before Page_Load and
 * UpdatePanel before a delete is handled. Edit redirects to the external-source page, and delete
 * removes the source folder and then posts back the host's update panel.
 */
using System;

public partial class Panels_Computer_Media_Config_ConfigRowSourceControl : System.Web.UI.UserControl
{
    private InterfacesAndClasses.HouseBaseAccess _hba;
    private System.Web.UI.UpdatePanel _updatePanel;

    protected void Page_Load(object sender, EventArgs e)
    {
        this.ConfigRowSource.Title = this.Hba.EntryName;
        this.ConfigRowSource.Subtitle = Hba.ReadText("Description", string.Empty);
        // The trailing "return false" cancels the button's own client postback, and the confirm
        // message is URL-encoded before it is placed in the script string.
        this.ButtonDeleteSource.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_SOURCE) + "'); return false;";
    }

    public InterfacesAndClasses.HouseBaseAccess Hba
    {
        get { return _hba; }
        set { _hba = value; }
    }
    public System.Web.UI.UpdatePanel UpdatePanel
    {
        get { return _updatePanel; }
        set { _updatePanel = value; }
    }

    protected void ButtonEditSourceClicked(object sender, EventArgs e)
    {
        // BackAds carries the current raw URL, encoded so its own query string survives inside
        // this one.
        Response.Redirect("ConfigExternalSource.aspx?Path=" + Visi2Helper.UrlEncode(Hba.HauseBasePath) + "&BackAds=" + Visi2Helper.UrlEncode(Request.RawUrl));
    }

    protected void ButtonDeleteSourceClicked(object sender, EventArgs e)
    {
        // The existence check means an already removed folder is skipped rather than passed to the
        // recursive delete.
        if (System.IO.Directory.Exists(Hba.HauseBasePath))
        {
            HouseBaseData.IOAccess.DirectoryDelete(Hba.HauseBasePath, true);
        }

        // _updatePanel must have been set by the host, otherwise building this script throws a
        // NullReferenceException.
        System.Web.UI.ScriptManager.RegisterStartupScript(this, typeof(string), "manualPostBack", "__doPostBack('" + _updatePanel.ClientID + "', '');", true);

    }
}
