/*
 * Fills a map popup for one item on every page load: a thumbnail or placeholder image, the item's
 * name, the GPS button's visibility and a positioning-page address stored on the item's div.
 * HbNode must be assigned before Page_Load, since UpdateData reads it without a null check.
 */
using HouseBaseData.Sensors;
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Mobile_UserControls_MobileMapPopupItem : System.Web.UI.UserControl
{
    #region Properties
    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }
    #endregion

    #region Events
    protected void Page_Load(object sender, EventArgs e)
    {
        // Runs on every load, postbacks included, so the controls always reflect the current
        // HbNode.
        UpdateData();
    }
    #endregion

    #region hbNode
    private HBItem _hbNode;

    public HBItem HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }
    #endregion

    #region Private functions
    private void UpdateData()
    {
        // Picture
        if (_hbNode.HasPicture)
        {
            Image.Src = "/Visi2/_Library/CreateThumbnail.aspx?path=" + Visi2Helper.UrlEncode(_hbNode.PicturePath) + "&Width=215&Height=215";
        }
        else
        {
            Image.Src = "/Visi2/img/popup-item.jpg";
            // The placeholder is forced into the same 215 by 215 box as the thumbnail so the popup
            // layout matches.
            Image.Attributes["style"] = "width:215px;height:215px";
        }
        // Name
        LabelTitle.Text = _hbNode.DisplayName;
        // Buttons
        if (_hbNode.HasActPosition == false)
        {
            ButtonGps.Visible = false;
        }
        // URL
        string url = "/Visi2/Panels/Computer/Assistants/Positioning/Positions.aspx";
        url = url + "?path=" + Visi2Helper.UrlEncode(_hbNode.HouseBasePathRelative);
        // BackAds carries the current page's full address, encoded as a query value.
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Request.Url.AbsoluteUri);
        // The address is stored as a data attribute, not rendered as a link.
        DivItem.Attributes["data-src"] = url;

    }
    #endregion
}
