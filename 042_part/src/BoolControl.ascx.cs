/*
 * A two-button on/off switch that keeps its state and colors in ViewState, so they survive
 * postbacks. Setting BoolValue repaints the buttons at once through updateView, which fills the
 * active button with OnColor or OffColor and leaves the other one white.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses;

public partial class UserControls_Config_BoolControl : System.Web.UI.UserControl
{

    #region -------------------------------------------------------- public properties

    public bool BoolValue
    {
        // Convert.ToBoolean turns a missing ViewState entry (null) into false, so a new control
        // reads as off.
        get { return Convert.ToBoolean(ViewState["BOOL"]); }
        // Set OnColor and OffColor before BoolValue, because updateView reads them at this moment
        // and a later color change does not repaint.
        set { ViewState["BOOL"] = value; updateView(); }
    }

    public String ButtonHeight
    {
        set { ViewState["BUTTON_HEIGHT"] = value; }
        // ToString is called on the stored value directly, so a value must be set before it is
        // read; the same holds for the width, font size and hover color.
        get { return ViewState["BUTTON_HEIGHT"].ToString(); }
    }

    public String ButtonWidth
    {
        set { ViewState["BUTTON_WIDTH"] = value; }
        get { return ViewState["BUTTON_WIDTH"].ToString(); }
    }

    public String FontSize
    {
        set { ViewState["FONT_SIZE"] = value; }
        get { return ViewState["FONT_SIZE"].ToString(); }
    }

    public String OnHoverColor
    {
        set { ViewState["HOVER"] = value; }
        get { return ViewState["HOVER"].ToString(); }
    }

    public String OnOffValue
    {
        // Stored as an attribute on the rendered table, not in ViewState.
        set { ConfigTable.Attributes.Add("input", value); }
        get { return ConfigTable.Attributes["input"]; }
    }

    public int OnWidth
    {
        // Returns the stored width minus 10, so 120 reads as 110. An unset width reads as -10
        // because Convert.ToInt16(null) is 0, and a stored value above 32767 throws
        // OverflowException.
        get { return Convert.ToInt16(ViewState["OnWidth"]) - 10; }
        set { ViewState["OnWidth"] = value; }
    }

    public int OffWidth
    {
        get { return Convert.ToInt16(ViewState["OffWidth"]) - 10; }
        set { ViewState["OffWidth"] = value; }
    }

    public String OnColor
    {
        set { ViewState["ON"] = value; }
        get { return Convert.ToString(ViewState["ON"]); }
    }

    public String OnText
    {
        get { return BoolOnButton.Text; }
        set { BoolOnButton.Text = value; }
    }

    public String OffColor
    {
        set { ViewState["OFF"] = value; }
        get { return Convert.ToString(ViewState["OFF"]); }
    }

    public String OffText
    {
        get { return BoolOffButton.Text; }
        set { BoolOffButton.Text = value; }
    }

    public new Boolean Enabled
    {
        // Enables or disables both buttons together; the getter reports only the on button.
        set 
        { 
            BoolOnButton.Enabled = value;
            BoolOffButton.Enabled = value;
        }
        get { return BoolOnButton.Enabled; }
    }

    #endregion

    #region -------------------------------------------------------- private methods

    void updateView()
    {
        // Only one button is painted as active; the other gets a white background and black text.
        if (BoolValue)
        {
            BoolOnButton.BackColor = System.Drawing.Color.FromName(OnColor);
            BoolOffButton.BackColor = System.Drawing.Color.White;

            BoolOnButton.ForeColor = System.Drawing.Color.White;
            BoolOffButton.ForeColor = System.Drawing.Color.Black;
        }
        else
        {
            BoolOnButton.BackColor = System.Drawing.Color.White;
            BoolOffButton.BackColor = System.Drawing.Color.FromName(OffColor);

            BoolOnButton.ForeColor = System.Drawing.Color.Black;
            BoolOffButton.ForeColor = System.Drawing.Color.White;
        }
    }

    #endregion
}
