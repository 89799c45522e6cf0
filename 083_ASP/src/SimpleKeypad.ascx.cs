using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.Profile;

public partial class UserControls_SimpleKeypad : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // OkClick is raised only by the OK buttons, whose Click the control's markup wires to
        // ButtonOkClicked; other postbacks of the page do not raise it.
    }

    protected void ButtonOK_Click(object sender, EventArgs e)
    {

    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        // Null when nothing subscribed; the raise is then skipped.
        if (OkClick != null)
            OkClick(sender, e);
    }

    public event EventHandler OkClick;

    public string KeyPadText
    {
        get
        {
            return KeyPadTextBox.Text;
        }
    }

    protected void TextChanged(object sender, EventArgs e)
    {

    }

}
