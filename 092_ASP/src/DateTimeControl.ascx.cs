/*
 * Provides a date text box with a datepicker, plus hour and minute lists that are filled during
 * Init.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.Profile;
using HouseBaseData;
using InterfacesAndClasses;

public class UserControls_DateTimeControl : System.Web.UI.UserControl
{
    protected TextBox TextBoxDate;
    protected ListBox ListBoxHour;
    protected ListBox ListBoxMinute;

    protected void Page_Init(object sender, EventArgs e)
    {
        // Hours 00 to 23 and minutes 00 to 59 are zero-padded, so each item's text and value are
        // two digits.
        for (int i = 0; i < 24; i++) 
	    {
            ListBoxHour.Items.Add(new ListItem(i.ToString("00")));
	    }
        for (int i = 0; i < 60; i++)
        {
            ListBoxMinute.Items.Add(new ListItem(i.ToString("00")));
        }

        // The key includes this control's ClientID so each instance registers its own datepicker
        // script; passing true makes the script manager add the script tags.
        ScriptManager.RegisterStartupScript(this, this.GetType(), "datepicker" + this.ClientID, "$('#" + TextBoxDate.ClientID + "').datepicker();",true);
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    protected new DefaultProfile Profile
    {
        get
        {
            return (DefaultProfile)this.Context.Profile;
        }
    }
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)this.Context.ApplicationInstance;
        }
    }
}
