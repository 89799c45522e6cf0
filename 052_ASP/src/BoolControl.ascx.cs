/*
 * Exposes a checkbox's state as the strings "true" and "false"; setting any other string, "True"
 * included, unchecks it.
 */
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using Visi2;

public partial class UserControls_Config_BoolControl : System.Web.UI.UserControl
{
    public string SelectedValue
    {
        get { return CheckBox.Checked ? "true" : "false"; }
        set { CheckBox.Checked = value == "true"; }
    }
}
