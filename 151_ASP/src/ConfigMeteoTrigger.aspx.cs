/*
 * Code-behind for a page that edits one trigger of a meteo entry, both picked by the "entryname"
 * and "trigger" query parameters. Page_Init resolves the entry and trigger, fills both time
 * choosers on every request, and on first load copies the trigger's fields into the controls. On
 * postback it registers scripts to re-initialise the animated lists instead. The master page's
 * save event writes the control values back onto the same trigger object, and the delete button
 * removes it from its meteo entry.
 */
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_SetMeteo_ConfigMeteoTrigger : Visi2PageBase
{
    private string _entryname;
    private HBMeteo _meteo;
    private HBMeteoTriggers _trigger;
    protected void Page_Init(object sender, EventArgs e)
    {
        ((MasterPages_Config)this.Master).SaveClicked += Master_SaveClicked;
        // The confirm text is URL-encoded before it is placed inside the quoted JavaScript string
        // argument.
        DeleteTriggerButton.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_METEO_TRIGGER_MSG_CONFIRM_DELETE) + "'); return false;";
        if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
            _meteo = HBMeteo.FindByEntryName(_entryname);
            if (!string.IsNullOrEmpty(Request.QueryString["trigger"]))
            {
                _trigger = _meteo.FindTriggerByName(Request.QueryString["trigger"]);
                ConfigTabMeteoTrigger.Title = _trigger.EntryName + " " + Resources.Resource.CONFIGURE;
            }
        }
        // Without a resolved meteo entry the choosers, dropdown and scripts are all left unset.
        if (_meteo == null) return;

        // Runs before the IsPostBack branch, so both choosers get their elements on first load and
        // on postbacks alike.
        SetUpBlockAndDelayChooser();
        if (!IsPostBack)
        {
            SetUpValueTypeDropdown(_meteo.ValueType);
            DescTrigger.Text = _trigger.Description;
            int delayTime = _trigger.DelayTime;
            bool isMinute = false;
            // Only values strictly above 60 seconds are shown in minutes, so 60 stays "60",
            // matching the seconds element; 300 becomes "5m".
            if (delayTime > 60)
            {
                isMinute = true;
                delayTime = (int)Math.Round((double)(delayTime / 60), MidpointRounding.AwayFromZero);
            }
            DelayTimeChooser.SetSelected(delayTime + (isMinute ? "m" : ""));
            DelayTimeChooser.HandleBindingAndPostBackForMe = true;
            int blockTime = _trigger.BlockTime;
            bool isMinute2 = false;
            if (blockTime > 60)
            {
                isMinute2 = true;
                blockTime = (int)Math.Round((double)(blockTime / 60), MidpointRounding.AwayFromZero);
            }
            BlockTimeChooser.SetSelected(blockTime + (isMinute2 ? "m" : ""));
            BlockTimeChooser.HandleBindingAndPostBackForMe = true;

            PrgMain.ProgramTextBox.Text = _trigger.Prg;
            PrgRule.ProgramTextBox.Text = _trigger.Rule;
            // Selecting a value that is not in the list would throw in ASP.NET, so a stored value
            // that is not among the generated items leaves the default selection.
            if (DropDownValueType.Items.FindByValue(_trigger.Value) != null)
            {
                DropDownValueType.SelectedValue = _trigger.Value;
            }
        }
        else
        {
            // Only postbacks register these scripts; on first load the choosers are flagged to
            // handle their own binding instead.
            ScriptManager.RegisterStartupScript(this.Page, Page.GetType(), "initAnimateBlockTime", "InitAnimatedList('" + BlockTimeChooser.MainPanelClientID() + "',true,false);", true);
            ScriptManager.RegisterStartupScript(this.Page, Page.GetType(), "initAnimateDelayTime", "InitAnimatedList('" + DelayTimeChooser.MainPanelClientID() + "',false,true);", true);
        }
    }

    /// <summary>
    /// Copies each control back onto the trigger loaded in Page_Init, in the same units the
    /// choosers emit.
    /// </summary>
    private void Master_SaveClicked(object sender, EventArgs e)
    {
        _trigger.Description = DescTrigger.Text;

        int delayTime;
        // An element that does not parse leaves the stored delay unchanged rather than writing 0.
        if (GetValueOfChooser(DelayTimeChooser.GetSelectedElement(), out delayTime))
        {
            _trigger.DelayTime = delayTime;
        }
        int blockTime;
        if (GetValueOfChooser(BlockTimeChooser.GetSelectedElement(), out blockTime))
        {
            _trigger.BlockTime = blockTime;
        }
        _trigger.Prg = PrgMain.ProgramTextBox.Text;
        _trigger.Rule = PrgRule.ProgramTextBox.Text;
        // "-" is the value of the separator rows, so choosing one keeps the trigger's previous
        // value.
        if (DropDownValueType.SelectedValue != "-")
        {
            _trigger.Value = DropDownValueType.SelectedValue;
        }
    }

    /// <summary>
    /// Calculates the integer value of a chooser-list-element-value (e.g. "5"->5 OR "5m" -> 300
    /// </summary>
    private bool GetValueOfChooser(string valueOfChooser, out int calculatedInSeconds)
    {
        calculatedInSeconds = 0;
        string val = valueOfChooser;
        bool isMinutes = false;
        // Any "m" anywhere in the string marks minutes; the only suffix the choosers produce is a
        // trailing "m".
        if (val.Contains("m"))
        {
            isMinutes = true;
            val = val.Replace("m", ""); // lets aim for clean numbers so we remove the type info;
        }
        int number;
        // On a parse failure the out value stays 0 and false is returned, so callers can skip the
        // assignment.
        if (int.TryParse(val, out number))
        {
            if (isMinutes)
            {
                number = number * 60;
            }
            calculatedInSeconds = number;
            return true;
        }
        return false;
    }


    private void SetUpBlockAndDelayChooser()
    {
        // Builds 29 elements: 0–60 s in steps of 5 (13), 1–4 min (4), then 5–60 min in steps of 5
        // (12). ControlIDs are the strings GetValueOfChooser parses, e.g. "15" or "10m".
        List<UserControls_AnimatedListElements.ControlELement> e = new List<UserControls_AnimatedListElements.ControlELement>();
        for (int i = 0; i <= 60; i += 5)
        {
            UserControls_AnimatedListElements.ControlELement ele = new UserControls_AnimatedListElements.ControlELement()
            {
                Text = i + Resources.Resource.CHOICE_SECOND_SHORT,
                ControlID = i.ToString(),
            };
            e.Add(ele);
        }
        for (int i = 1; i <= 4; i++)
        {
            UserControls_AnimatedListElements.ControlELement ele = new UserControls_AnimatedListElements.ControlELement()
            {
                Text = i + Resources.Resource.CHOICE_MINUTE_SHORT,
                ControlID = i + "m",
            };
            e.Add(ele);
        }
        for (int i = 5; i <= 60; i += 5)
        {
            UserControls_AnimatedListElements.ControlELement ele = new UserControls_AnimatedListElements.ControlELement()
            {
                Text = i + Resources.Resource.CHOICE_MINUTE_SHORT,
                ControlID = i + "m",
            };
            e.Add(ele);
        }
        // The same list instance is handed to both choosers.
        BlockTimeChooser.Elements = e;
        DelayTimeChooser.Elements = e;
    }


    /// <summary>
    /// Adds 11 periods × 4 items = 44 entries; each value is the meteo value type followed by
    /// period and statistic, e.g. prefix "X" gives "X1hAvr".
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

    private static ListItem[] AddMinAvrMax(string prefix, string middle)
    {
        // Only "Now" gets a localized label; other periods show their raw code. The fourth item is
        // a separator whose value "-" is ignored on save.
        List<ListItem> l = new List<ListItem>()
            {
            new ListItem((middle == "Now" ? Resources.Resource.CONFIG_METEO_NOW : middle) + " - " + Resources.Resource.CONFIG_METEO_MIN, prefix + middle + "Min"),
            new ListItem((middle == "Now" ? Resources.Resource.CONFIG_METEO_NOW : middle)  + " - " + Resources.Resource.CONFIG_METEO_AVR, prefix + middle + "Avr"),
            new ListItem((middle == "Now" ? Resources.Resource.CONFIG_METEO_NOW : middle) + " - " + Resources.Resource.CONFIG_METEO_MAX, prefix + middle + "Max"),
            new ListItem("-----", "-")
            };
        return l.ToArray();
    }

    protected void DeleteTriggerButton_OnClick(object sender, EventArgs e)
    {
        // Deletes by the trigger's EntryName; on success the master navigates back, otherwise an
        // encoded error message is shown through a startup script.
        if (_meteo.DeleteTrigger(_trigger.EntryName))
        {
            ((MasterPages_Config)this.Master).Back();
        }
        else
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_METEO_MSG_ERR_TRIGGER_DELETE) + "');", true);
        }
    }
}
