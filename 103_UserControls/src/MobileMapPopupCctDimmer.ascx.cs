using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using HouseBaseData.Actors;
using ASP;

/// <summary>
/// Popup panel for a CCT dimmer. The same node drives both the brightness widget and the
/// colour-temperature widget.
/// </summary>
public class Mobile_UserControls_MobileMapPopupCctDimmer : System.Web.UI.UserControl
{
    #region Members

    protected panels_computer_dashboard_widgetdimmer_ascx WidgetDimmer;
    protected HtmlGenericControl DivValue;
    protected panels_computer_dashboard_widgetcolortemperature_ascx WidgetColorTemperature;
    protected HtmlGenericControl DivTemperature;
    protected HtmlGenericControl DivColor;

    private HBDimmer _hbNode;

    #endregion

    #region Eventhandlers

    /// <summary>
    /// Both widgets must be handed the node on every load, so HbNode has to be assigned beforehand.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e) { WidgetDimmer.Dimmer = _hbNode; WidgetColorTemperature.Dimmer = _hbNode; }

    #endregion

    #region Instance Properties

    public HBDimmer HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }
    #endregion
}
