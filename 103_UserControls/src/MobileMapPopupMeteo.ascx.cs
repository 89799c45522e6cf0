/*
 * Meteo popup: on load it binds the HBMeteo to the meteograph, sets and hides the name label, and
 * asks the graph to update its size, adding a client resize trigger when not on a desktop.
 */
using HouseBaseData;
using HouseBaseData.Sensors;
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public class Mobile_UserControls_MobileMapPopupMeteo : System.Web.UI.UserControl
{
    #region Member

    protected Label MeteoLabel;
    protected ASP.panels_computer_assistants_setmeteo_meteograph_ascx MetoDisplayGraph;

    private bool _sizeAdjusted;

    #endregion

    #region Eventhandlers

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            _sizeAdjusted = false;
        }

        // With no node set, the graph and label are left untouched.
        if (HbNode == null)
        {
            return;
        }

        MetoDisplayGraph.Meteo = HbNode;
        MeteoLabel.Text = HbNode.DisplayName;
        MeteoLabel.Visible = false;
        // Both branches call UpdateSize while _sizeAdjusted is false; only the non-desktop branch
        // also queues triggerWindowResizeEvent() at startup.
        if (!_sizeAdjusted && (!IsDesktop))
        {
            
            MetoDisplayGraph.UpdateSize();
            ScriptManager.RegisterStartupScript(Page, GetType(), "ResizeWindow", "triggerWindowResizeEvent();", true); 
        }
        else if (!_sizeAdjusted && (IsDesktop))
        {
            
            MetoDisplayGraph.UpdateSize();
        }
    }

    #endregion

    #region Instance Properties

    public HBMeteo HbNode { get; set; }
    public bool IsDesktop { get; set; }

    #endregion

}
