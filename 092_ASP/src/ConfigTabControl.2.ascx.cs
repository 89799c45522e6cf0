using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigTabControl : System.Web.UI.UserControl
{
}
