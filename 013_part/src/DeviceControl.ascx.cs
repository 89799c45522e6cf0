/*
 * A user control that fills its labels and a tooltip for one device from properties the parent
 * sets before Page_Load, and turns a duplicate device's text red.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Diagnosis_DeviceControl : System.Web.UI.UserControl
{
    public string Title { get; set; }
    public bool IsActor { get; set; }
    public string Address { get; set; }
    public string DeviceType { get; set; }
    public string DeviceName { get; set; }
    public string DeviceDescription { get; set; }

    public bool IsDuplicate { get; set; }
    protected void Page_Load(object sender, EventArgs e)
    {
        // The DeviceContent element takes the device address as its title.
        DeviceContent.Title = Address;

        LabelDeviceTypeActorOrSensor.Text = this.IsActor ? Resources.Resource.ACTOR : Resources.Resource.SENSOR;
        // With name "Pump" and description "Main", the tooltip reads "Pump (Main)".
        this.rightDiv.ToolTip = this.DeviceName + " (" + this.DeviceDescription + ")";

        if(this.IsDuplicate)
        {
            // This adds to any inline style already set, and !important lets the red override
            // other color rules.
            LabelDeviceName.Attributes["style"] += " color:red !important;";
            LabelDeviceType.Attributes["style"] += " color:red !important;";
            LabelDeviceTypeActorOrSensor.Attributes["style"] += " color:red !important;";
            LabelDeviceDescription.Attributes["style"] += " color:red !important;";
        }

        // Encoding makes markup characters in the device fields show as literal text.
        this.LabelDeviceType.Text = HttpUtility.HtmlEncode(this.DeviceType);
        this.LabelDeviceName.Text = HttpUtility.HtmlEncode(this.DeviceName);
        this.LabelDeviceDescription.Text = HttpUtility.HtmlEncode(this.DeviceDescription);
    }
}
