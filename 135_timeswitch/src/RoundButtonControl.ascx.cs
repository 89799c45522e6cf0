/*
 * Renders one hour option whose text is an hour number. On load it compares that hour with the
 * server's current hour, disables the option for past hours and adds a button coloured by
 * PressColor. Its click handler opens a client-side hour dialog and unchecks the active box on the
 * identity page. BtnText and Text both read and write the same text1 label.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Drawing;
using System.Web.UI.HtmlControls;

using System.Web.Configuration;
using Newtonsoft.Json;
using System.Data.SqlClient;

public partial class Panels_Computer_Assistants_IdentityManagement_RoundButtonControl : System.Web.UI.UserControl
{

    public string BtnText
    {
        get { return text1.Text; }
        set { text1.Text = value; }
    }

    public string Country
    {
        get { return option1.Value; }
        set { option1.Value = value; }
    }

    public string Text
    {
        get { return text1.Text; }
        set { text1.Text = value; }
    }

    public Panels_Computer_Assistants_IdentityManagement_RoundButtonControl()
    {
        PressColor = "64D22D"; // Default value
    }

    public string PressColor { get; set; }


    protected void Page_Load(object sender, EventArgs e)
    {
        // Text must hold an integer hour. E.g. "9" at 14:05 server time gives 9 < 14, so the
        // option is disabled and gets a disabled class, while "14" or later stays enabled.
        int hour = Convert.ToInt32(Text);

        DateTime time = DateTime.Now;
        // HH is the 24-hour clock, so hours compare in the range 0 to 23.
        HourTxt.Text = time.ToString("HH");

        if(hour < Convert.ToInt32(HourTxt.Text))
        {
            option1.Disabled = true;
            option1.Attributes["class"] += " disabled";
        }
        else if (option1.Disabled)
        {
            // Only the class is stripped; the Disabled flag itself stays true.
            option1.Attributes["class"] = option1.Attributes["class"]?.Replace(" disabled", "");
        }

        if (option1 != null)
        {
            // A colour without '#', such as the default 64D22D, gets one prefixed, giving #64D22D;
            // empty or already prefixed values pass through unchanged.
            var button = new Button
            {
                ID = "text1Button",
                BackColor = ColorTranslator.FromHtml(string.IsNullOrEmpty(PressColor) || PressColor.StartsWith("#") ? PressColor : "#" + PressColor)
            };
            option1.Controls.Add(button);
        }
    }

    protected void Button_OpenModal(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(
            Page, GetType(), "Start", "openHour('" + ((Page)Page).Server.UrlEncode(text1.Text) + "');", true
        );

        ((Panels_Computer_Assistants_IdentityManagement_ConfigIdentity)PanelsDashboard.Values.Page).UncheckEntryActive();
    }
}
