using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

using InterfacesAndClasses;
using Microsoft.Win32;
using System.Resources;

using HouseBaseData;

using Visi2And20.Core.Entity;


using System.Data.SqlClient;

using Visi2And20.Core.Service;

public partial class Panels_Computer_Assistants_Common_PopUpChangeShutterType : Visi2PageBase
{
}
