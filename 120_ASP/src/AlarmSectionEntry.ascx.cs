/*
 * Edits one alarm section as a row of controls. Page_Init fills the name labels and three number
 * pickers, then marks the four alarm-type toggle buttons as checked: from the section's flags on
 * first load, or from the posted hidden field on postback. The hidden field holds a
 * comma-separated list of toggle titles, which client script rewrites on each click so that
 * toggling never posts back. Save copies the pickers and that posted list back onto Section, and
 * the two button handlers delete the section or open the edit popup for it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;

public class Panels_Computer_Assistants_Alarm_AlarmSectionEntry : UserControl
{
    /// <summary>
    /// Starts with a space so that appending it to CssClass adds a separate class name.
    /// </summary>
    private const string CheckedCssClass = " checked";

    protected HiddenField HiddenFieldClientSelected;
    protected Label LabelDesc;
    protected Label LabelName;
    protected Panel leftPanel;
    protected Button DirektButton;
    protected Panel DirektPanel;
    protected Button AlarmButton;
    protected Panel AlarmPanel;
    protected Button PreAlarmButton;
    protected Panel PreAlarmPanel;
    protected Button TechnicalAlarm;
    protected Panel TechnicalAlarmPanel;
    protected UserControls_AnimatedListElements redundencySlection;
    protected UserControls_AnimatedListElements SectionSlection;
    protected UserControls_AnimatedListElements SectionPositionSlection;
    protected UserControls_Button ButtonConfigSection;
    protected Panels_Computer_Assistants_Alarm_PopUpEditAlarmSection popUpEditAlarmSection;

    /// <summary>
    /// Must be assigned before Init, since Page_Init reads it without a null check.
    /// </summary>
    public HouseBaseData.Controls.AlarmZones.HBSection Section { get; set; }

    /// <summary>
    /// These resource texts serve both as button tooltips and as the tokens written to the hidden
    /// field, so one text identifies a toggle in both places.
    /// </summary>
    private readonly string _alarmTitle = Resources.Resource.CONFIG_ALARM;
    private readonly string _direktTitle = Resources.Resource.CONFIG_ALARM_DIRECT_TITLE_TOOLTIP;
    private readonly string _techTitle = Resources.Resource.CONFIG_ALARM_TECHNICAL_TITLE_TOOLTIP;
    private readonly string _preAlarmTitle = Resources.Resource.CONFIG_ALARM_PREALARM_TITLE_TOOLTIP;

    protected void Page_Init(object sender, EventArgs e)
    {
        LabelDesc.Text = Section.DisplayName;
        LabelDesc.ToolTip = Section.DisplayName;
        LabelName.Text = Section.EntryName;
        LabelName.ToolTip = Section.EntryName;

        // The upper bound is inclusive, so these lists hold 51, 4 and 9 entries, starting at 0.
        redundencySlection.Elements = CreateNumberAnimatedList(50);
        SectionSlection.Elements = CreateNumberAnimatedList(3);
        SectionPositionSlection.Elements = CreateNumberAnimatedList(8);

        AlarmButton.Attributes["Title"] = _alarmTitle;
        DirektButton.Attributes["Title"] = _direktTitle;
        TechnicalAlarm.Attributes["Title"] = _techTitle;
        PreAlarmButton.Attributes["Title"] = _preAlarmTitle;

        if (!IsPostBack)
        {
            redundencySlection.SetSelected(Section.RedundanceCount);
            // Key selects the section picker and Value the position picker, both by their text
            // form, matching the ControlIDs built above.
            var secPos = Section.SectionPosition;
            SectionSlection.SetSelected(secPos.Key.ToString());
            SectionPositionSlection.SetSelected(secPos.Value.ToString());

            if (Section.BindAlarm)
            {
                AlarmButton.CssClass += CheckedCssClass;
                // Recording the title lets a later Save or postback see this toggle as on.
                AddValueToHiddenfield(_alarmTitle);
            }

            if (Section.AlwaysArmed)
            {
                DirektButton.CssClass += CheckedCssClass;
                AddValueToHiddenfield(_direktTitle);
            }

            if (Section.BindPreAlarm)
            {
                PreAlarmButton.CssClass += CheckedCssClass;
                AddValueToHiddenfield(_preAlarmTitle);
            }

            if (Section.BindTechAlarm)
            {
                TechnicalAlarm.CssClass += CheckedCssClass;
                AddValueToHiddenfield(_techTitle);
            }
        }
        else
        {
            // The raw posted string is read because the HiddenField has not loaded its postback
            // value during Init. Entries are trimmed and compared case-insensitively, and unknown
            // entries are ignored.
            var values = Request.Form[HiddenFieldClientSelected.UniqueID].Split(',');
            foreach (var value in values)
            {
                if (value.Trim().Equals(_direktTitle, StringComparison.CurrentCultureIgnoreCase))
                    DirektButton.CssClass += CheckedCssClass;
                else if (value.Trim().Equals(_alarmTitle, StringComparison.CurrentCultureIgnoreCase))
                    AlarmButton.CssClass += CheckedCssClass;
                else if (value.Trim().Equals(_preAlarmTitle, StringComparison.CurrentCultureIgnoreCase))
                    PreAlarmButton.CssClass += CheckedCssClass;
                else if (value.Trim().Equals(_techTitle, StringComparison.CurrentCultureIgnoreCase))
                    TechnicalAlarm.CssClass += CheckedCssClass;
            }
        }

        // Each toggle passes its panel and the hidden field to ToogleChecked, and return false
        // cancels the button's postback.
        DirektButton.OnClientClick += "ToogleChecked(" + DirektPanel.ClientID + ", " + HiddenFieldClientSelected.ClientID + ");return false;";
        AlarmButton.OnClientClick += "ToogleChecked(" + AlarmPanel.ClientID + ", " + HiddenFieldClientSelected.ClientID + ");return false;";
        PreAlarmButton.OnClientClick += "ToogleChecked(" + PreAlarmPanel.ClientID + ", " + HiddenFieldClientSelected.ClientID + ");return false;";
        TechnicalAlarm.OnClientClick += "ToogleChecked(" + TechnicalAlarmPanel.ClientID + ", " + HiddenFieldClientSelected.ClientID + ");return false;";
    }

    private void AddValueToHiddenfield(string value)
    {
        // Comma-separates later values; for example, with alarm and direct set, the field becomes
        // the alarm title, a comma, then the direct title.
        if (!string.IsNullOrWhiteSpace(HiddenFieldClientSelected.Value))
            HiddenFieldClientSelected.Value += "," + value;
        else
        {
            HiddenFieldClientSelected.Value = value;
        }
    }

    /// <summary>
    /// Counts from first to n inclusive by step, giving each entry a ControlID equal to the number
    /// and a Text of prefix, number, suffix. For n = 3 this yields 0, 1, 2, 3; if n is below first,
    /// the list is empty.
    /// </summary>
    private static List<UserControls_AnimatedListElements.ControlELement> CreateNumberAnimatedList(int n, int first = 0, int step = 1, string prefix = "", string suffix = "")
    {
        var ret = new List<UserControls_AnimatedListElements.ControlELement>();

        for (int i = first; i <= n; i += step)
        {
            var element = new UserControls_AnimatedListElements.ControlELement { ControlID = i.ToString(), Text = prefix + i + suffix, Width = "50" };
            ret.Add(element);
        }

        return ret;
    }

    public void Save()
    {
        Section.RedundanceCount = redundencySlection.GetSelectedElement();
        // int.Parse relies on the selected ControlID being one of the numeric strings built in
        // Page_Init.
        Section.SectionPosition = new KeyValuePair<int, int>(int.Parse(SectionSlection.GetSelectedElement()),
            int.Parse(SectionPositionSlection.GetSelectedElement()));
        // Each flag is true only when the posted list has an entry exactly equal to that title.
        var values = Request.Form[HiddenFieldClientSelected.UniqueID].Split(',');
        Section.AlwaysArmed = values.Contains(_direktTitle);
        Section.BindAlarm = values.Contains(_alarmTitle);
        Section.BindPreAlarm = values.Contains(_preAlarmTitle);
        Section.BindTechAlarm = values.Contains(_techTitle);
    }

    protected void ButtonDeleteSection_OnClick(object sender, EventArgs e)
    {
        Section.Delete();
        // Redirecting to the same URL rebuilds the page without the deleted section.
        Response.Redirect(Request.RawUrl);
    }

    protected void ButtonConfigSection_OnClick(object sender, EventArgs e)
    {
        // The popup receives this section and edits it directly.
        popUpEditAlarmSection.AlarmSection = Section;
        popUpEditAlarmSection.PopUpVisible = true;
    }
}
