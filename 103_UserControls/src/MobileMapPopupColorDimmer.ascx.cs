/*
 * Popup for a color dimmer: on each load it hands the HBDimmer set through HbNode to the dimmer
 * widget.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData.Actors;

public partial class Mobile_UserControls_MobileMapPopupColorDimmer : System.Web.UI.UserControl
{
    #region Members

    protected Panels_Computer_Dashboard_WidgetDimmer WidgetDimmer;
    protected HtmlGenericControl DivValue;
    protected HtmlGenericControl DivColor;

    private HBDimmer _hbNode;

    #endregion

    #region Eventhandlers

    /// <summary>
    /// HbNode must be set before Load fires; otherwise the widget receives null.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e){WidgetDimmer.Dimmer = _hbNode;}

    #endregion

    #region Instance Properties

    public HBDimmer HbNode
    {
        get { return _hbNode;}
        set { _hbNode = value; }
    }
    #endregion
}
