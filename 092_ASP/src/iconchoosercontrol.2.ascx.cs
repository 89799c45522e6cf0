using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Data.SqlClient;
using HouseBaseData;
using System.Web.UI.WebControls.Expressions;


public partial class UserControls_Config_IconChooserControl : System.Web.UI.UserControl
{

}
