using System;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// Display a ConfigGroupControl without any special format
/// </summary>
public partial class UserControls_Config_ConfigRowEmptyControl : System.Web.UI.UserControl
{
    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {
    }
}
