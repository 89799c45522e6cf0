/*
 * Holds a template, settable from markup or code, as this row control's content.
 */
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigRowControl : System.Web.UI.UserControl
{
    public ITemplate Content { get; set; }
}
