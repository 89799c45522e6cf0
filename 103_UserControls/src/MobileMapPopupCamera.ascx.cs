/*
 * Shows a camera node in a popup: Init builds an image URL from the node's entry name and the
 * global MMIName, stores it and the display name as data attributes on DivCamera, and points Image
 * at that URL.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData.Sensors;
using HouseBaseData;

public partial class Mobile_UserControls_MobileMapPopupCamera : System.Web.UI.UserControl
{
    #region Members

    private HBCamera _hbNode;

    protected HtmlImage Image;
    protected HtmlGenericControl DivCamera;

    #endregion

    #region Eventhandler
    /// <summary>
    /// Runs before Page_Load, so HbNode must be set before this control's Init phase; a null node
    /// throws here because nothing guards _hbNode.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {

        DivCamera.Attributes["data-src"] = "/Visi2/_Library/Cam.ashx?cam=" + _hbNode.EntryName + "&MMIName=" + GlobalParameters.MMIName + "&time=";
        DivCamera.Attributes["data-desc"] = _hbNode.DisplayName;

        Image.Src = DivCamera.Attributes["data-src"];

     
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateData();
    }

    #endregion

    #region Instance Properties

    public HBCamera HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }
    #endregion

    #region Private Methods

    private void UpdateData()
    {
           
    }

    #endregion
}
