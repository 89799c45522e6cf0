/*
 * Tunable white popup: on each load the same HBDimmer is handed to the brightness widget and to
 * the color temperature widget.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData.Actors;

public partial class Mobile_UserControls_MobileMapPopupTunableWhiteDimmer : System.Web.UI.UserControl
{
    #region Members

    private HBDimmer _hbNode;

    protected Panels_Computer_Dashboard_WidgetDimmer WidgetDimmer;
    protected HtmlGenericControl DivValue;
    protected Panels_Computer_Dashboard_WidgetColorTemperature WidgetColorTemperature;
    protected HtmlGenericControl DivTemperature;

    #endregion

    #region Eventhandlers

    /// <summary>
    /// HbNode has to be set before Load; if it is null, both widgets receive null.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        WidgetDimmer.Dimmer = _hbNode;
         WidgetColorTemperature.Dimmer = _hbNode;
    }

    #endregion

    #region Instance Properties

    public HBDimmer HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }
    #endregion
}
