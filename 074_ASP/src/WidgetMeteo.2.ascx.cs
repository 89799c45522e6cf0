using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Dashboard_WidgetMeteo : System.Web.UI.UserControl
{
}
