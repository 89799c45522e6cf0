/*
 * Holds a numeric color value for a user control and flips the ButtonRed icon between a normal and
 * a grey CSS class on each click. The host page reads and writes the value through GetValue and
 * SetValue.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class UserControls_Config_ColorChooserControl : System.Web.UI.UserControl
{
    /// <summary>
    /// An instance field, so it is set to 0 only on the first request; on later requests it holds
    /// whatever SetValue stored during that request.
    /// </summary>
    Int16 currentColor;

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            currentColor = 0;
            ButtonRed.CssClass = "CConfigColorChooserIcon";
        }
    }

    protected void OnClickColorButton(object sender, EventArgs e)
    {
        try
        {
            // The sender's class picks the new class, but only ButtonRed is changed; a sender with
            // any other class leaves ButtonRed unchanged.
            switch (((Button)sender).CssClass)
            {
                case "CConfigColorChooserIcon":
                    ButtonRed.CssClass = "CConfigColorChooserIconGrey";
                    break;

                case "CConfigColorChooserIconGrey":
                    ButtonRed.CssClass = "CConfigColorChooserIcon";
                    break;
            }
        }
        catch
        {
            // Reached if sender is not a Button and the cast throws, which puts ButtonRed back to
            // the normal class.
            ButtonRed.CssClass = "CConfigColorChooserIcon";
        }
    }

    public Int16 GetValue()
    {
        return currentColor;
    }

    public void SetValue(Int16 color)
    {
        currentColor = color;
    }
}
