using HouseBaseData.Sensors;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Mobile_UserControls_MobileMapPopupTunableWhiteDimmer : System.Web.UI.UserControl
{
}
