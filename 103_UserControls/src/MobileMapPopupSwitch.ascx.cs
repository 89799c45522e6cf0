/*
 * Popup control that keeps the HBSwitch node set through HbNode and returns it from the same
 * property; Page_Load does nothing.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Sensors;

public class Mobile_UserControls_MobileMapPopupSwitch : System.Web.UI.UserControl
{
    #region Members

    private HBSwitch _hbNode;

    #endregion

    #region Eventhandler

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    #endregion

    #region Instance Properties

    public HBSwitch HbNode
    {
        get { return _hbNode;}
        set { _hbNode = value; }
    }

    #endregion
}
