/*
 * Popup control that stores the HBRelais node passed through HbNode and returns it from the same
 * property; Page_Load does no work.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Sensors;
using HouseBaseData.Actors;

public class Mobile_UserControls_MobileMapPopupRelais : System.Web.UI.UserControl
{
    #region Member
    HBRelais _hbNode;
    #endregion

    #region Eventhandler

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    #endregion

    #region Instance Properties

    public HBRelais HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }

    #endregion
}
