/*
 * A pop-up for entering a meter reading by hand: the user picks Production or Consumption from a
 * single-choice button row and types a value. On Save, the text becomes the chosen series' current
 * value and is added to its one-hour and one-year histories, while Cancel only clears and hides
 * the pop-up. The host page must set Meter before Save is clicked, and it shows or hides the
 * dialog through PopUpVisible, which also toggles the blocker panel behind it.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;

using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Sensors.Meters;

public class Panels_Computer_Assistants_Metering_PopUpAddManualData : System.Web.UI.UserControl
{
    protected Panel ContentBlocker;
    protected Label PopUpTitle;
    protected UserControls_MultiButtonControl SelectButtons;
    protected Label DescriptionLabel;
    protected TextBox InputTextbox;
    protected UserControls_Button Save;
    protected UserControls_Button Cancel;
    protected Panel PopUpSimple;

    public HBMeter Meter { get; set; }
    public UserControls_Button SaveControl
    {
        get { return Save; }
    }

    public bool PopUpVisible
    {
        get { return PopUpSimple.Visible; }
        set
        {
            ContentBlocker.Visible = value;
            PopUpSimple.Visible = value;

            // The client scripts that bind the text box and move focus to it are registered only
            // when the pop-up is shown, and their fixed keys keep each one from being added twice
            // in one response.
            if (value == true)
            {
                ScriptManager.RegisterStartupScript(Page, GetType(), "Bind", "BindPopUpTextBox()", true);
                ScriptManager.RegisterStartupScript(Page, GetType(), "focus", "MoveFocus()", true);
            }
        }
    }
    public string TextBoxText
    {
        get { return InputTextbox.Text; }
        set { InputTextbox.Text = value; }
    }
    public string Title
    {
        get { return PopUpTitle.Text; }
        set { PopUpTitle.Text = value; }
    }
    public string Description
    {
        get { return DescriptionLabel.Text; }
        set { DescriptionLabel.Text = value; }
    }

    /// <summary>
    /// The button row is rebuilt on every load, postbacks included, so it is configured before
    /// SaveClicked_OnClick reads its selection; that handler compares against the names PRODUCTION
    /// and CONSUMPTION.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        SelectButtons.AllowMultipleSelection = false;
        SelectButtons.Width = 85;
        SelectButtons.Color = "000000";
        SelectButtons.SymbolColor = "FFFFFF";
        SelectButtons.SymbolOffsetY = 7;
        SelectButtons.Margin = 5;
        SelectButtons.Size = 60;
        SelectButtons.FontSize = "12";
        SelectButtons.OffsetY = 35;
        SelectButtons.Buttons = new List<UserControls_MultiButtonControl.ButtonElement>() {
            new UserControls_MultiButtonControl.ButtonElement() { Name = "PRODUCTION", Description = Resources.Resource.CONFIG_METERING_PRODUCTION, Symbol = "tmi-flash", TextColor = "9999999", TextPressedColor="FFFFFF", BGColor="000000", BGPressedColor=GlobalParameters.DefaultGreenColorAsHex },
            new UserControls_MultiButtonControl.ButtonElement() { Name = "CONSUMPTION", Description = Resources.Resource.CONFIG_METERING_CONSUMPTION, Symbol = "tmi-power", TextColor = "999999", TextPressedColor="FFFFFF", BGPressedColor=GlobalParameters.DefaultGreenColorAsHex}
        };
    }

    protected void SaveClicked_OnClick(object sender, EventArgs e)
    {
        // The selected button's Name is matched without regard to case; the two branches differ
        // only in the series they write and the marker passed to History.WriteText, "in" or "out".
        if (SelectButtons.GetSelected.Equals("CONSUMPTION", StringComparison.CurrentCultureIgnoreCase))
        {
            Meter.Consumption.History.WriteText("in", "", false);
            Meter.Consumption.HistoryNow = TextBoxText;
            Meter.Consumption.ActValue = TextBoxText;
            Meter.Consumption.AddValueToHistoryOneHour(TextBoxText);
            Meter.Consumption.AddValueToHistoryOneYear(TextBoxText);
        }
        else if (SelectButtons.GetSelected.Equals("PRODUCTION", StringComparison.CurrentCultureIgnoreCase))
        {
            Meter.Production.History.WriteText("out", "", false);
            Meter.Production.HistoryNow = TextBoxText;
            Meter.Production.ActValue = TextBoxText;
            Meter.Production.AddValueToHistoryOneHour(TextBoxText);
            Meter.Production.AddValueToHistoryOneYear(TextBoxText);
        }
        else
        {
            // When no type is chosen, nothing is written to the meter, and the message is
            // URL-encoded before it is placed in the script string.
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_METERING_ADD_DATA_MSG_CHOOSE_TYPE) + "');", true);
        }

        // This runs after all three branches, so a value typed without a chosen type is discarded
        // when the pop-up closes.
        InputTextbox.Text = string.Empty;
        PopUpVisible = false;
    }
    protected void DiscardClicked_OnClick(object sender, EventArgs e)
    {
        InputTextbox.Text = string.Empty;
        PopUpVisible = false;
    }


}
