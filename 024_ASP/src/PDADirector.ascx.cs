/*
 * Shows one numeric setpoint stored in a house-base entry, lets the user step it up or down, and
 * lists that entry's presets as symbol buttons. Page_Load builds the access object from EntryName,
 * fills in the title, value, unit and active preset, and then adds the preset buttons. Each step
 * button passes a signed step size to set_value, which clamps the new value, writes it back and
 * shows it again. A preset click passes the preset's name to SetDirectorPreset, reloads the shown
 * values and fires a client-side click on the update panel.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class PDA_UserControls_PDADirector : System.Web.UI.UserControl
{
    private string entryName;

    private InterfacesAndClasses.HouseBaseAccess houseBaseAccess;

    protected void Page_Load(object sender, EventArgs e)
    {
        // entryName is URL-decoded and appended to HouseBasePath, so EntryName has to be set
        // before this control loads.
        this.houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(Visi2Helper.HouseBasePath + "\\" + Visi2Helper.UrlDecode(this.entryName));

        this.load_values();
        this.load_presets();

        ButtonUp.Text = Visi2Helper.UrlEncode("+0.1");
        ButtonUp2.Text = Visi2Helper.UrlEncode("+1.0");
        ButtonDown.Text = Visi2Helper.UrlEncode("-0.1");
        ButtonDown2.Text = Visi2Helper.UrlEncode("-1.0");
    }

    private void load_values()
    {
        string houseBaseAccessName = this.houseBaseAccess.ReadText("EntryGUIName", string.Empty);
        // If the GUI name is missing or only whitespace, the entry's own name is used as the
        // title.
        if (string.IsNullOrEmpty(houseBaseAccessName) || houseBaseAccessName.Trim() == string.Empty)
        {
            houseBaseAccessName = this.houseBaseAccess.EntryName;
        }
        pda_map_element_title.InnerText = houseBaseAccessName;

        this.load_value_settings();

        this.LabelUnit.Text = this.houseBaseAccess.ReadText("Unit", "°");
        this.ContentPreset.InnerText = this.houseBaseAccess.ReadText("PresetActive", string.Empty);
    }

    private void load_value_settings()
    {
        // When Value is missing, 20.0 is shown as "20.0" with the default "0.0" format; a stored
        // NumberFormat replaces that format.
        float value = float.Parse(this.houseBaseAccess.ReadText("Value", "20.0"));
        string format = "0.0";
        if (this.houseBaseAccess.ExistsText("NumberFormat"))
        {
            format = this.houseBaseAccess.ReadText("NumberFormat", string.Empty);
        }
        this.LabelValue.Text = value.ToString(format);
    }

    private void set_value(float newValue)
    {
        // The stricter of ValueMin and DefaultValueMin is used as the lower limit. With neither
        // set, float.MinValue loses to 0, so the minimum is 0.
        float minValue = this.houseBaseAccess.ReadFloatText("ValueMin", float.MinValue);
        if (this.houseBaseAccess.ReadFloatText("DefaultValueMin", 0.0f) > minValue)
        {
            minValue = this.houseBaseAccess.ReadFloatText("DefaultValueMin", 0.0f);
        }

        // In the same way, the upper limit falls to 999 when neither ValueMax nor DefaultValueMax
        // is set, which gives a default range of 0 to 999.
        float maxValue = this.houseBaseAccess.ReadFloatText("ValueMax", float.MaxValue);
        if (this.houseBaseAccess.ReadFloatText("DefaultValueMax", 999.0f) < maxValue)
        {
            maxValue = this.houseBaseAccess.ReadFloatText("DefaultValueMax", 999.0f);
        }

        float value = float.Parse(this.houseBaseAccess.ReadText("Value", "20.0"));
        // Example: a stored value of 20.0 plus a step of 0.1 gives 20.1. If the maximum is 20, the
        // value is cut back to 20.
        value = value + newValue;

        if (value > maxValue)
        {
            value = maxValue;
        }

        // The minimum is checked after the maximum, so if the minimum is larger than the maximum,
        // the minimum wins.
        if (value < minValue)
        {
            value = minValue;
        }

        this.houseBaseAccess.WriteText("Value", value + string.Empty);

        // The value is read back from the entry, so the label shows what was actually stored.
        this.load_value_settings();
    }

    #region Presets

    private void load_presets()
    {
        string presetsPath = System.IO.Path.Combine(this.houseBaseAccess.HauseBasePath, "Presets");

        if (System.IO.Directory.Exists(presetsPath))
        {
            int i = 0;

            // Each subdirectory of Presets is read as one preset entry.
            string[] presetsPaths = System.IO.Directory.GetDirectories(System.IO.Path.Combine(this.houseBaseAccess.HauseBasePath, "Presets"));
            foreach (string presetsPath_i in presetsPaths)
            {
                InterfacesAndClasses.HouseBaseAccess haPreset = new InterfacesAndClasses.HouseBaseAccess(presetsPath_i);

                UserControls_Button button = (UserControls_Button)this.LoadControl("~/usercontrols/Button.ascx");
                button.Type = "ImageSymbol";
                button.Width = 30;
                button.Height = 30;
                button.Tooltip = haPreset.EntryName;

                string iconType = haPreset.ReadText("IconType", string.Empty);

                // The icon type is trimmed and matched without regard to case; any type not listed
                // here leaves Symbol unset.
                switch (iconType.Trim().ToLower())
                {
                    case "home":
                        button.Symbol = "1F3E0";
                        break;

                    case "subjectsun":
                        button.Symbol = "2600";
                        break;

                    case "cloudsun":
                        button.Symbol = "26C5";
                        break;

                    case "cloud":
                        button.Symbol = "2601";
                        break;

                    case "bed":
                        button.Symbol = "1F6CF";
                        break;

                    case "ontheway":
                        button.Symbol = "1F3C3";
                        break;

                    case "frost":
                        button.Symbol = "2744";
                        break;
                }

                button.Click += new System.EventHandler(this.button_OnPresetClick);
                // The button of the currently active preset starts pressed, and the name
                // comparison ignores case.
                if (haPreset.EntryName.ToLower() == this.houseBaseAccess.ReadText("PresetActive", string.Empty).ToLower())
                {
                    button.Pressed = true;
                }
                this.PlaceHolderPresets.Controls.Add(button);
                this.PlaceHolderPresets.Controls.Add(new LiteralControl("<br />"));

                // Because i is incremented after the test, the loop stops once i reaches 6, so no
                // more than seven preset buttons are added.
                if (i++ >= 6)
                {
                    break;
                }
            }
        }
    }

    private void button_OnPresetClick(object sender, EventArgs e)
    {
        // The click comes from a control inside the Button user control, so its parent is the
        // preset button. That button's Tooltip holds the preset's entry name.
        UserControls_Button button = (UserControls_Button)((Control)sender).Parent;
        string clickedPreset = button.Tooltip;

        Visi2Helper.ScriptRunner.SetDirectorPreset(clickedPreset);

        this.load_values();

        // The startup script clicks the UpdatePanel's client element so the panel refreshes after
        // the preset changes.
        ScriptManager.RegisterStartupScript(this.UpdatePanel, typeof(string), "update_panel_trigger", "document.getElementById('" + this.UpdatePanel.ClientID + "').click();", true);
    }

    #endregion

    public string EntryName
    {
        get
        {
            return this.entryName;
        }

        set
        {
            this.entryName = value;
        }
    }

    protected void ButtonUpClick(object sender, EventArgs e)
    {
        // The small step reads ValueStep (default 0.1) and the big step reads ValueBigStep
        // (default 1.0). The down handlers negate the same sizes.
        this.set_value(this.houseBaseAccess.ReadFloatText("ValueStep", 0.1f));
    }

    protected void ButtonUp2Click(object sender, EventArgs e)
    {
        this.set_value(this.houseBaseAccess.ReadFloatText("ValueBigStep", 1.0f));
    }

    protected void ButtonDownClick(object sender, EventArgs e)
    {
        this.set_value(-this.houseBaseAccess.ReadFloatText("ValueStep", 0.1f));
    }

    protected void ButtonDown2Click(object sender, EventArgs e)
    {
        this.set_value(-this.houseBaseAccess.ReadFloatText("ValueBigStep", 1.0f));
    }
}
