/*
 * Handles a click on a numbered color button by looking up the matching ColorTable row, showing
 * its second column as the assistant button's text and its fourth column as its tooltip.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ColorChooserControl : System.Web.UI.UserControl
{
    protected void ButtonColorClicked(object sender, EventArgs e)
    {
        if (sender is UserControls_Button)
        {
            UserControls_Button button = (UserControls_Button)sender;
            int colorButtonInSession = -1;
            if (Session["lastColorButton"] != null && Session["lastColorButton"] is int)
            {
                colorButtonInSession = (int)Session["lastColorButton"];
            }
            // IDs of six characters or fewer, such as a bare "Button", are skipped, which keeps
            // the two-character suffix read below in range.
            if (ColorTable.Rows.Count > 0 && button.ID.Length > 6)
            {
                int colorNumber = colorButtonInSession;
                // The row index is the trailing one or two digits of the button ID, so "Button25" reads
                // row 25 and "Button2" row 2; a failed parse sets it to 0.
                string numberPart = button.ID.Substring((button.ID.Length - 2));
                if (!char.IsDigit(numberPart[0])) numberPart = numberPart.Substring(1);
                int.TryParse(numberPart, out colorNumber);
                string label = "";
                string subject = "";
                // A row number past the end leaves label and subject empty, so the assistant
                // button is cleared.
                if (ColorTable.Rows.Count > colorNumber)
                {
                    label = ColorTable.Rows[colorNumber][1].ToString();
                    subject = ColorTable.Rows[colorNumber][3].ToString();
                }
                // A 30-character label shows as its first 24 characters plus "..", while a
                // 25-character label is kept whole.
                ButtonColorAssistant.Text = (label.Length > 25) ? label.Substring(0, 24) + ".." : label;
                ButtonColorAssistant.ToolTip = subject;
            }
        }
    }
}
