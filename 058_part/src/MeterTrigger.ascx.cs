/*
 * Shows one meter trigger as a selectable box. Setting MeterTrigger copies the trigger's ID,
 * encoded name and display text into the box and applies its Active flag, while a null trigger
 * hides the box. Active is stored as "1" or "0" in a hidden field, next to the box's CSS class.
 */
using HouseBaseData;

using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Metering_MeterTrigger : System.Web.UI.UserControl
{
    private MeterTrigger metertrigger;

    #region PROPERTIES

    public MeterTrigger MeterTrigger
    {
        get
        {
            return metertrigger;
        }
        set
        {
            metertrigger = value;

            if (metertrigger != null)
            {
                // A trigger ID of 7 gives the box ID MeterTriggerBox_7. The name is HTML-encoded
                // but DisplayText is assigned as it is, so any markup in it renders.
                PanelBox.ID = "MeterTriggerBox_" + metertrigger.ID;
                ((Label)LabelTitle).Text = HttpUtility.HtmlEncode(metertrigger.Name);
                ((Label)LabelBoxInfo).Text = metertrigger.DisplayText;
                Active = metertrigger.Active;
            }
            else
            {
                PanelBox.Visible = false;
            }
        }
    }

    public bool Active
    {
        get
        {
            return ((HiddenField)PanelBox.FindControl("HiddenInputSelectedMeterTrigger")).Value == "1";
        }
        set
        {
            PanelBox.CssClass = "ibrIThumbnails" + (value ? " active boxSelected" : "");
            HiddenField hf = (HiddenField)PanelBox.FindControl("HiddenInputSelectedMeterTrigger");
            if (hf != null)
            {
                hf.Value = value == true ? "1" : "0";
            }
        }
    }

    
    #endregion

    #region EVENTS
    
    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {

    }

    #endregion
}
