/*
 * Drives a config page that shows or hides a configuration container according to the
 * ShowConfigPanel flag. The first request sets up tabs and dialog state, then Refresh copies the
 * flag into the checkbox and container; toggling the checkbox writes the flag back and refreshes
 * again.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using CrossCutting.Web;
using Core.Common;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : CrossCutting.Web.ModalUserControlPage
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // Setup runs only on the first request; postbacks keep the tabs and dialog state already
        // set.
        if (!IsPostBack)
        {
            pt.ClearTabs();
            pt.AddTab("Data","PanelData.aspx","UpdateContext",true);
            pt.AddTab("Config","PanelConfig.aspx");
            pt.SetEditableMode(true);
            pt.SetTabBehavior(PageTabs.TabBehaviors.RESET_MODAL);


            this.LoadDialogState(false);

            Refresh();

            Server.ScriptTimeout = 1000;
        }
    }



    /// <summary>
    /// Refresh panel config data
    /// </summary>
    public void Refresh()
    {

        // The checkbox and the container both read the same flag, so they stay in step.
        cbx_showconfig.Checked = ShowConfigPanel;

        divConfigContainer.Visible = ShowConfigPanel;

    }



    protected void cbx_showconfig_CheckedChanged(object sender, EventArgs e)
    {
        ShowConfigPanel = cbx_showconfig.Checked;

        CheckBoxIsSimpleTouchpanel.Checked = false; //Simple mode

        this.ConfigPanelShow();
    }

    /// <summary>
    /// Show/hide config panel
    /// </summary>
    public bool ConfigPanelShow()
    {
        Refresh();
        return true;
    }
    protected void btnRefresh_Click(object sender, EventArgs e)
    {

    }
}
