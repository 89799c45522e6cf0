using System.Web.UI;
using System.Web.UI.HtmlControls;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

public partial class mobile_Assistants_SunSwitch_SunswitchConfig : Page
{
}
