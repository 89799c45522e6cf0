/*
 * Declares the frame control's elements: an outer div holding a hidden info div and an iframe.
 */
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;

public partial class UserControls_Frame : System.Web.UI.UserControl
{
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivInnerInfo;
    // An HtmlGenericControl: Mono 6.8 has no HtmlIframe.
    protected System.Web.UI.HtmlControls.HtmlGenericControl IFrame;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivIFrame;
}
