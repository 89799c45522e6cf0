/*
 * Renders one time-switch entry as a button whose label and icon colour depend on which of its on
 * and off times are set; Time must be assigned before Page_Load, which reads it without a null
 * check.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class mobile_Assistants_Timeswitch_TimeSwitchTime : System.Web.UI.UserControl
{
    #region Properties
    public global::HouseBaseData.Controls.HBTimeSwitch.Time Time { get; set; }
    public int HiddenIndex { set { hiddenFieldIndex.Value = value.ToString(); } }
    public string HiddenName { set { hiddenFieldName.Value = value; } }
    #endregion

    protected void Page_Load(object sender, EventArgs e)
    {
        // Both times give "08:00 - 17:00", only one gives that time alone, and neither gives an
        // empty label.
        timeBtn.Text = timeBtn.Text = (string.IsNullOrEmpty(Time.TimeOn) ? "" : Time.TimeOn) + (string.IsNullOrWhiteSpace(Time.TimeOff) ? "" : (!string.IsNullOrEmpty(Time.TimeOn) ? " - " : "") + Time.TimeOff);

        // Green marks an on time only, while red covers an off time only or no times.
        if (string.IsNullOrEmpty(Time.TimeOn) || string.IsNullOrWhiteSpace(Time.TimeOff))
        {
            if (!string.IsNullOrEmpty(Time.TimeOn))
            {
                this.timeBtn.SetIcon("onlyIcon Green");
                this.timeBtn.Icon = "onlyIcon Green";
                
            }
            else
            {
                this.timeBtn.SetIcon("onlyIcon Red");
                this.timeBtn.Icon = "onlyIcon Red";
            }
        }
        else
        {
            this.timeBtn.Icon = "onlyIcon GreenRed";
        }

    }


}
