using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Common_PopUpChooseIcon : Visi2PageBase
{
}
