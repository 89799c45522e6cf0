/*
 * Popup for a dimmer with color temperature: on each load it hands the same HBDimmer to both the
 * brightness widget and the color temperature widget.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using HouseBaseData.Actors;
using ASP;

public class Mobile_UserControls_MobileMapPopupCctDimmer : System.Web.UI.UserControl
{
    #region Members

    protected Panels_Computer_Dashboard_WidgetDimmer WidgetDimmer;
    protected HtmlGenericControl DivValue;
    protected Panels_Computer_Dashboard_WidgetColorTemperature WidgetColorTemperature;
    protected HtmlGenericControl DivTemperature;
    protected HtmlGenericControl DivColor;

    private HBDimmer _hbNode;

    #endregion

    #region Eventhandlers

    /// <summary>
    /// HbNode must be assigned before Load; a null node is passed on unchanged to both widgets.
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
