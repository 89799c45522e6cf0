/*
 * Presents a text box as a date, reads it back as a DateTime and accepts raw text for it; each
 * load registers a datepicker script whose key includes ClientID, so every instance gets its own.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;

public class Panels_Computer_Assistants_TimeSwitch_DateControl : UserControl
{
    protected TextBox TextBoxDate;

    public DateTime Date {
        get
        {
            // Reads fixed positions: day from characters 0-1, month from 3-4, year from 6 to the
            // end; text shorter than seven characters or not numeric there throws.
            return new DateTime(int.Parse(TextBoxDate.Text.Substring(6)), int.Parse(TextBoxDate.Text.Substring(3, 2)), int.Parse(TextBoxDate.Text.Substring(0, 2)));
        }
    }

    public string DateTextbox {
        set {
            TextBoxDate.Text = value;
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(this, GetType(), "datepicker" + ClientID, "$('#" + TextBoxDate.ClientID + "').datepicker();", true);
    }
}
