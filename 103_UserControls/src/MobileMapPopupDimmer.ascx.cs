/*
 * Popup for a plain dimmer: Page_Load passes the node held in HbNode to the single dimmer widget,
 * so HbNode has to be assigned before the Load phase.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData.Actors;

public class Mobile_UserControls_MobileMapPopupDimmer : System.Web.UI.UserControl
{
    #region Members

    protected Panels_Computer_Dashboard_WidgetDimmer WidgetDimmer;
    protected HtmlGenericControl DivValue;

    private HBDimmer _hbNode;

    #endregion

    #region Eventhandlers

    protected void Page_Load(object sender, EventArgs e) { WidgetDimmer.Dimmer = _hbNode; }

    #endregion

    #region Instance Properties

    public HBDimmer HbNode
    {
        get { return _hbNode;}
        set { _hbNode = value; }
    }
    #endregion
}
