/*
 * Shows a pop-up for editing one alarm section's description, always-armed flag and auto-reset
 * time. Setting PopUpVisible to true fills the inputs from the public AlarmSection field and
 * stores that section in the session. The save, discard and delete handlers then work on the
 * session copy, so AlarmSection must be assigned before the pop-up is opened. Save and discard
 * close the pop-up and queue a script that clicks a tab element, while delete removes the section
 * and redirects with selectedTab set to 1.
 */
using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.AlarmZones;

public partial class Panels_Computer_Assistants_Alarm_PopUpEditAlarmSection : UserControl
{
    public HBSection AlarmSection;
    /// <summary>
    /// The section this user's pop-up was opened for; kept in the session, so each user saves and
    /// deletes their own.
    /// </summary>
    private HBSection CurentAlarmSection
    {
        get { return (HBSection)Session["PopUpEditAlarmSection.CurentAlarmSection"]; }
        set { Session["PopUpEditAlarmSection.CurentAlarmSection"] = value; }
    }

    public bool PopUpVisible
    {
        get { return PopUpSimple.Visible; }
        set
        {
            // The blocker and the pop-up are shown and hidden together; closing leaves the session
            // entry in place.
            ContentBlocker.Visible = value;
            PopUpSimple.Visible = value;

            if (value)
            {
                PopUpTitle.Text = AlarmSection.EntryName + " " + Resources.Resource.EDIT;
                InputTextbox.Text = AlarmSection.Description;
                CheckBoxAlwaysOn.Checked = AlarmSection.AlwaysArmed;
                // AlarmSection is a plain field rebuilt with each request, so later postbacks
                // reach the section only through this session entry.
                CurentAlarmSection = AlarmSection;
                AutoResetTextBox.Text = AlarmSection.AutoResetTimeInSec.ToString();
            }
        }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // The += appends to any client script already set, and the trailing "return false;" keeps
        // this click from posting back directly.
        DeleteAlarmSection.OnClientClick += "altavioConfirm(this, '" +
                    Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_SECTION_MSG_CONFIRM_DELETE) + "'); return false;";
    }

    private static List<UserControls_AnimatedListElements.ControlELement> CreateNumberAnimatedList(int n, int first = 0, int step = 1, string prefix = "", string suffix = "")
    {
        var list = new List<UserControls_AnimatedListElements.ControlELement>();

        // n is an inclusive bound: n = 10, first = 0 and step = 5 give elements 0, 5 and 10, each
        // labelled prefix + i + suffix. If first is greater than n, the list is empty.
        for (int i = first; i <= n; i += step)
        {
            var element = new UserControls_AnimatedListElements.ControlELement
                              {
                                  ControlID = i.ToString(),
                                  Text = prefix + i + suffix,
                                  Width = "50"
                              };

            list.Add(element);
        }

        return list;
    }

    protected void SaveClicked_OnClick(object sender, EventArgs e)
    {

        // The flag and description are set before the time is parsed, so they change even when the
        // time is rejected.
        CurentAlarmSection.AlwaysArmed = CheckBoxAlwaysOn.Checked;
        CurentAlarmSection.Description = InputTextbox.Text;

        int time;
        // Text such as "abc" keeps the old auto-reset time and queues an alert, but the pop-up
        // still closes below.
        if (int.TryParse(AutoResetTextBox.Text, out time))
        {
            CurentAlarmSection.AutoResetTimeInSec = time;
        }
        else
        {
           ScriptManager.RegisterStartupScript(Page, GetType(),
                                                "alert", "altavioAlert('" +
                                                Visi2Helper.UrlEncode(
                                                    Resources.Resource.
                                                        CONFIG_ALARM_SECTION_PLEASE_INSERT_NUMBER_FOR_AUTO_RESET) +
                                                "');", true);
        }

        
        ReclickCurrentTab();
        PopUpVisible = false;
    }

    private void ReclickCurrentTab()
    {
        ScriptManager.RegisterStartupScript(Page, GetType(), "alertinit", " $('#ui-id-2').click();", true);
    }

    protected void DiscardClicked_OnClick(object sender, EventArgs e)
    {
        // Only the description box is cleared; the section in the session keeps its values.
        InputTextbox.Text = string.Empty;
        ReclickCurrentTab();
        PopUpVisible = false;
    }

    protected void DeleteAlarmSection_OnClick(object sender, EventArgs e)
    {
        // Acts on the section stored when the pop-up was opened, not on the AlarmSection field.
        CurentAlarmSection.Delete();
        PopUpVisible = false;
        // Reloads the current URL with selectedTab set to "1".
        string rawUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "1");
        Response.Redirect(rawUrl);
        Response.Redirect(rawUrl);
    }
}
