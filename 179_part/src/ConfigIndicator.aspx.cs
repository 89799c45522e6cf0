using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

using InterfacesAndClasses;


public partial class Panels_Computer_Assistants_SetIndicator_ConfigIndicator : System.Web.UI.Page
{

}
