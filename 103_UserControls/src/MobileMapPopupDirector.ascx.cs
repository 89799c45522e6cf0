/*
 * Popup for an HBDirector node whose label shows the node's Unit text, read during Load.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Actors;

public partial class Mobile_UserControls_MobileMapPopupDirector : System.Web.UI.UserControl
{
    #region Members

    private HBDirector _hbNode;

    protected Label UnitLabel;

    #endregion

    #region Eventhandlers

    protected void Page_Load(object sender, EventArgs e)
    {
        // Reads the Unit entry with °C and false as further arguments; an unset HbNode throws
        // here.
        UnitLabel.Text = _hbNode.ReadText("Unit", "°C", false); 
    }

    #endregion

    #region Instance Properties

    public HBDirector HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }

    #endregion

}
