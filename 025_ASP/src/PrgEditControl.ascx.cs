/*
 * Text reads and writes the literal's text directly, with no backing field.
 */
using System.Web.UI;
using System.Web.UI.WebControls;


public partial class UserControls_Config_PrgEditControl : System.Web.UI.UserControl
{
    public string Text
    {
        set { ltrl.Text = value; }
        get { return ltrl.Text; }
    }
}
