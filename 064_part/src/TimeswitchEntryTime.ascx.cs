/*
 * Copies an entry's on and off times into a left and a right label, and Time must be set before
 * Page_Load.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class mobile_Assistants_Timeswitch_TimeswitchEntryTime : System.Web.UI.UserControl
{
    #region Properties
    public global::HouseBaseData.Controls.HBTimeSwitch.Time Time { get; set; }
    #endregion

    protected void Page_Load(object sender, EventArgs e)
    {
        // A blank time leaves the label's existing text unchanged.
        if(!string.IsNullOrWhiteSpace(Time.TimeOn))
        {
            LabelLeft.Text = Time.TimeOn;
        }

        if(!string.IsNullOrWhiteSpace(Time.TimeOff))
        {
            LabelRight.Text = Time.TimeOff;
        }
    }
}
