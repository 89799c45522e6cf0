/*
 * User control whose Color property reads and writes its TextBoxColor text, with typed access to
 * the request's profile and application object.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

using InterfacesAndClasses2;
using InterfacesAndClasses;

public class UserControls_Config_ColorControl : System.Web.UI.UserControl
{
    protected TextBox TextBoxColor;

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// The value is kept only in the text box, so TextBoxColor must be set before either accessor
    /// runs.
    /// </summary>
    public string Color
    {
        set
        {
            TextBoxColor.Text = value;
        }
        get
        {
            return TextBoxColor.Text;
        }
    }

    protected DefaultProfile Profile
    {
        get
        {
            // Throws InvalidCastException if the context's profile is not a DefaultProfile.
            return (DefaultProfile)Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }

}
