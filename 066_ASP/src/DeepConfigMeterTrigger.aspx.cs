/*
 * Lets the user edit the detailed settings of one meter trigger: description, delay and block
 * times, main program, rule and value type. Page_Init reads the meter name, the trigger name and
 * the isConsumption flag from the query string. It resolves the meter and then the trigger from
 * either its Consumption or its Production side. On the first load it copies the trigger's values
 * into the controls. Master_SaveClicked writes the control values back into the same trigger
 * object, and DeleteTriggerButton_OnClick removes that trigger by name. Both handlers depend on
 * Page_Init having filled _meter and _trigger on the same request.
 */
using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Sensors.Meters;
using Resources;

public partial class Panels_Computer_Assistants_Metering_DeepConfigMeterTrigger : Visi2PageBase
{
    /// <summary>
    /// Holds the decoded Meter query value; _meter and _trigger are resolved from the query string
    /// again on every request, so the save and delete handlers rely on Page_Init having run first.
    /// </summary>
    private string _entryname;
    private HBMeter _meter;
    private HBMeterTrigger _trigger;

    /// <summary>
    /// False unless the isConsumption query value says otherwise, so by default the trigger is
    /// looked up in and deleted from Production.
    /// </summary>
    private bool IsConsumption { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
        Master.SaveClicked += Master_SaveClicked;
        DeleteTriggerButton.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_METEO_TRIGGER_MSG_CONFIRM_DELETE) + "'); return false;";

        if (!string.IsNullOrEmpty(Request.QueryString["Meter"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["Meter"]);
            _meter = HBMeter.GetMeterByName(_entryname);

            if (!string.IsNullOrEmpty(Request.QueryString["isConsumption"]))
            {
                // bool.Parse accepts only "true" or "false", in any letter case, and throws on any
                // other text.
                IsConsumption = bool.Parse(Visi2Helper.UrlDecode(Request.QueryString["isConsumption"]));
            }
            if (IsConsumption)
            {
                if (!string.IsNullOrEmpty(Request.QueryString["trigger"]))
                {
                    _trigger = _meter.Consumption.FindTriggerByName(Request.QueryString["trigger"]);
                }
            }
            else
            {
                if (!string.IsNullOrEmpty(Request.QueryString["trigger"]))
                {
                    _trigger = _meter.Production.FindTriggerByName(Request.QueryString["trigger"]);
                }
            }
        }

        // Without a resolved meter, the page leaves the back address, the title and all controls
        // unset.
        if (_meter == null) return;

        Master.SetBackAds = Visi2Helper.UrlEncode("ConfigMeterTrigger?Meter=" + Visi2Helper.UrlEncode(_meter.EntryName));
        ConfigTabMeteoTrigger.Title = _trigger.EntryName + " " + Resource.CONFIGURE;


        // The chooser lists are rebuilt on every request, postbacks included, so SetSelected and
        // GetSelectedElement always work on the same element IDs.
        SetUpBlockAndDelayChooser();

        // Stored values go into the controls only on the first load, so a postback keeps what the
        // user entered.
        if (!IsPostBack)
        {
            SetUpValueTypeDropdown(_trigger.Value);
            DescTrigger.Text = _trigger.Description;

            // Stored times are seconds; values above 60 are shown as minutes with an "m" suffix.
            // The division is integer, so 150 becomes 2 and selects "2m", while 60 stays "60".
            int val = _trigger.DelayTime;
            bool isMinValue = false;
            if (val > 60)
            {
                isMinValue = true;
                val = (int)Math.Round((double)(val / 60));
            }
            DelayTimeChooser.SetSelected(val + (isMinValue ? "m" : ""));

            val = _trigger.BlockTime;
            isMinValue = false;
            if (val > 60)
            {
                isMinValue = true;
                val = (int)Math.Round((double)(val / 60));
            }
            BlockTimeChooser.SetSelected(val + (isMinValue ? "m" : ""));

            PrgMain.ProgramTextBox.Text = _trigger.Prg;
            PrgRule.ProgramTextBox.Text = _trigger.Rule;
            DropDownValueType.SelectedValue = _trigger.Value;
        }
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        // Writes the control values into the trigger object resolved in Page_Init.
        _trigger.Description = DescTrigger.Text;

        int valueInSeconds;
        // If a chooser value does not parse, the stored time is left unchanged.
        if (GetValueOfChooser(DelayTimeChooser.GetSelectedElement(), out valueInSeconds))
        {
            _trigger.DelayTime = valueInSeconds;
        }
        if (GetValueOfChooser(BlockTimeChooser.GetSelectedElement(), out valueInSeconds))
        {
            _trigger.BlockTime = valueInSeconds;
        }

        _trigger.Prg = PrgMain.ProgramTextBox.Text;
        _trigger.Rule = PrgRule.ProgramTextBox.Text;
        // The "-" separator entries are never stored as a value type.
        if (DropDownValueType.SelectedValue != "-")
        {
            _trigger.Value = DropDownValueType.SelectedValue;
        }
    }

    /// <summary>
    /// Turns a chooser element ID into seconds: "5m" gives 5 * 60 = 300 and "30" gives 30. Any "m"
    /// is removed before parsing; if the rest is not an integer, it returns false with 0.
    /// </summary>
    private bool GetValueOfChooser(string valueOfChooser, out int calculatedInSeconds)
    {
        calculatedInSeconds = 0;

        string strValue = valueOfChooser;
        bool isMinValue = false;
        if (strValue.Contains("m"))
        {
            isMinValue = true;
            strValue = strValue.Replace("m", "");
        }
        int selectedValue;
        if (Int32.TryParse(strValue, out selectedValue))
        {
            if (isMinValue) selectedValue *= 60;
            calculatedInSeconds = selectedValue;
            return true;
        }
        return false;
    }

    private void SetUpBlockAndDelayChooser()
    {
        // One list serves both choosers: 0 to 60 seconds in steps of 5 (13 entries), then 1m to
        // 4m, then 5m to 60m in steps of 5, for 29 entries in all. The IDs are the strings
        // GetValueOfChooser parses.
        var elements = new List<UserControls_AnimatedListElements.ControlELement>();

        for (int i = 0; i <= 60; i += 5)
        {
            var element = new UserControls_AnimatedListElements.ControlELement
                {
                    Text = i + Resource.CHOICE_SECOND_SHORT,
                    ControlID = i.ToString()
                };
            elements.Add(element);
        }
        for (int i = 1; i <= 4; i++)
        {
            var element = new UserControls_AnimatedListElements.ControlELement
            {
                Text = i + Resource.CHOICE_MINUTE_SHORT,
                ControlID = i + "m"
            };
            elements.Add(element);
        }
        for (int i = 5; i <= 60; i += 5)
        {
            int value = i;
            var element = new UserControls_AnimatedListElements.ControlELement
            {
                Text = value + Resource.CHOICE_MINUTE_SHORT,
                ControlID = value + "m"
            };
            elements.Add(element);
        }

        BlockTimeChooser.Elements = elements;
        DelayTimeChooser.Elements = elements;
    }

    /// <summary>
    /// Adds 11 periods, each with Min, Avr and Max items and a "-" separator. Each value is prefix
    /// + period + kind, so prefix "X" with "1h" gives "X1hAvr".
    /// </summary>
    private void SetUpValueTypeDropdown(string prefix)
    {
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "Now"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "1h"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "4h"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "8h"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "12h"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "24h"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "3T"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "7T"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "30T"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "90T"));
        DropDownValueType.Items.AddRange(AddMinAvrMax(prefix, "1J"));
    }

    /// <summary>
    /// Only "Now" gets a localized label; every other period code is shown as it is.
    /// </summary>
    private static ListItem[] AddMinAvrMax(string prefix, string middle)
    {
        var items = new List<ListItem>(){
            new ListItem((middle == "Now" ? Resource.CONFIG_METEO_NOW : middle) + " - " + Resource.CONFIG_METEO_MIN, prefix + middle + "Min"),
            new ListItem((middle == "Now" ? Resource.CONFIG_METEO_NOW : middle) + " - " + Resource.CONFIG_METEO_AVR, prefix + middle + "Avr"),
            new ListItem((middle == "Now" ? Resource.CONFIG_METEO_NOW : middle) + " - " + Resource.CONFIG_METEO_MAX, prefix + middle + "Max"),
            new ListItem("-----", "-"),
        };
        return items.ToArray();
    }

    /// <summary>
    /// Deletes by name from the side chosen by IsConsumption. On success it goes back; otherwise it
    /// shows an alert through a startup script.
    /// </summary>
    protected void DeleteTriggerButton_OnClick(object sender, EventArgs e)
    {
        if (IsConsumption)
        {
            if (_meter.Consumption.DeleteTriggerByName(_trigger.EntryName))
            {
                Master.Back();
            }
            else
            {
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_METEO_MSG_ERR_TRIGGER_DELETE) + "');", true);
            }
        }
        else
        {
            if (_meter.Production.DeleteTriggerByName(_trigger.EntryName))
            {
                Master.Back();
            }
            else
            {
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_METEO_MSG_ERR_TRIGGER_DELETE) + "');", true);
            }
        }
    }
}
