/*
 * Edits one process named by the "Process" query value. Page_Init loads it and fills four step
 * lists, each with a blank entry plus every step. It copies the process fields into the form on
 * the first request only, and builds one step editor per step in next-link order. Save is hooked
 * to the master page's save event and writes the form and every step editor back. Adding a step
 * links it into the chain; step tabs are chosen by redirecting with a "selectedTab" query value.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls.Processes;

public partial class Panels_Computer_Assistants_SetProcess_ConfigProcess : Visi2PageBase, IRequiresSessionState
{
    /// <summary>
    /// Set in Page_Init on every request; the click handlers run later in the page cycle and rely
    /// on it.
    /// </summary>
    public HBProcess Process;

    protected void Page_Init(object sender, EventArgs e)
    {
        ((MasterPages_Config)Master).SaveClicked += ProcessTabOnSaveClicked;
        SecurityHelper.CheckRight("CallFunction_Prozesse", null);

        // The trailing "return false" stops the button's own client click from posting back, so
        // the confirm call decides what happens next.
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PROCESS_SETTINGS_MSG_CONFIRM_DELETE) + "'); return false;";

        Process = HBProcess.FindByName(Request.QueryString["Process"], "");

        HBProcessStep selectedStep = null;
        if (!string.IsNullOrEmpty(Request.QueryString["Step"]))
        {
            selectedStep = Process.GetProcessStepByName(Request.QueryString["Step"]);
        }

        // Copied into each step editor, so each one starts from the same blank-plus-steps list.
        ListItemCollection stepItems = new ListItemCollection();
        stepItems.Add(new ListItem("", ""));
        NewNextStepDropDown.Items.Add(new ListItem("", ""));
        NewPrevStepDropDown.Items.Add(new ListItem("", ""));
        DropDownFirstEntry.Items.Add(new ListItem("", ""));
        DropDownLastExit.Items.Add(new ListItem("", ""));

        foreach (HBProcessStep step in Process.FindAllSteps())
        {
            stepItems.Add(new ListItem(step.DisplayName, step.EntryName));
            NewNextStepDropDown.Items.Add(new ListItem(step.DisplayName, step.EntryName));
            NewPrevStepDropDown.Items.Add(new ListItem(step.DisplayName, step.EntryName));
            DropDownFirstEntry.Items.Add(new ListItem(step.DisplayName, step.EntryName));
            DropDownLastExit.Items.Add(new ListItem(step.DisplayName, step.EntryName));
        }

        // Only on the first request, so posted edits are not overwritten by stored values before
        // Save runs.
        if (!IsPostBack)
        {
            DescTextBox.Text = Process.Description;
            ScanRateTextBox.Text = Process.ScanRateInSec.ToString();
            DropDownFirstEntry.SelectedValue = Process.FirstStep;
            DropDownLastExit.SelectedValue = Process.AbortStep;
        }

        int stepIndex = 0;
        int selectedTabIndex = 0;
        // Step editors are rebuilt on every request, postbacks included, in the same order, so
        // their posted values can be matched to them again.
        foreach (HBProcessStep step in Process.SortStepsByNext())
        {
            Panels_Computer_Assistants_SetProcess_ConfigProcessStep stepControl =
                (Panels_Computer_Assistants_SetProcess_ConfigProcessStep)LoadControl("ConfigProcessStep.ascx");
            stepControl.Step = step;
            stepControl.StepDropDownCollection = new ListItemCollection();
            foreach (ListItem item in stepItems)
            {
                stepControl.StepDropDownCollection.Add(item);
            }
            ProcessStepPlaceholder.Controls.Add(stepControl);

            if (selectedStep != null && selectedStep.EntryName == step.EntryName)
            {
                // Step tabs count from 1, as in SwitchToTabByText; the third step in order gets
                // tab 3. If no step matches, the index stays 0.
                selectedTabIndex = stepIndex + 1;
            }
            stepIndex++;
        }

        if (!string.IsNullOrWhiteSpace(Request.QueryString["Step"]))
        {
            // The redirect drops "Step" from the URL, so the next load does not redirect again.
            SwitchToTab(selectedTabIndex);
        }
    }

    private void ProcessTabOnSaveClicked(object sender, EventArgs eventArgs)
    {
        Save();
    }

    protected void ButtonNewProcessStep_OnClick(object sender, EventArgs e)
    {
        HBProcessStep lastStep = null;
        // Taken before AddNewStep, so the new step is not picked as its own predecessor.
        if (Process.SortStepsByNext().Any())
        {
            lastStep = Process.SortStepsByNext().Last();
        }

        if (string.IsNullOrEmpty(NewProcessStepTextBox.Text))
        {
            return;
        }

        // The name check ignores case, so "Fill" is refused when "fill" exists.
        if (Process.FindAllSteps().Any(o => o.EntryName.Equals(NewProcessStepTextBox.Text, StringComparison.CurrentCultureIgnoreCase)))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert",
                "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PROCESS_MSG_ERROR_PROCESS_DUPLKICATE) + "');", true);
            return;
        }

        HBProcessStep newStep = Process.AddNewStep(NewProcessStepTextBox.Text, "");
        if (!NewProcessStepAtEndCheckBox.Checked)
        {
            // Between two steps, the new step and the chosen neighbours are linked to each other.
            newStep.NextStep = NewNextStepDropDown.SelectedValue;
            newStep.PrevStep = NewPrevStepDropDown.SelectedValue;
            // An empty value is the blank entry and means there is no neighbour on that side.
            if (!string.IsNullOrEmpty(newStep.NextStep))
            {
                Process.GetProcessStepByName(newStep.NextStep).PrevStep = newStep.EntryName;
            }
            if (!string.IsNullOrEmpty(newStep.PrevStep))
            {
                Process.GetProcessStepByName(newStep.PrevStep).NextStep = newStep.EntryName;
            }
        }
        else
        {
            // Appended after the last step in next-link order, or left unlinked if the process had
            // no steps.
            newStep.NextStep = "";
            if (lastStep != null)
            {
                lastStep.NextStep = newStep.EntryName;
                newStep.PrevStep = lastStep.EntryName;
            }
            else
            {
                newStep.PrevStep = "";
            }
        }

        // The redirect reloads the page, so Page_Init builds an editor for the new step.
        SwitchToTabByText(newStep.EntryName);
    }

    public void Save()
    {
        Process.Description = DescTextBox.Text;

        int scanRate;
        // "15" parses directly. For "15 s" the regex keeps the first run of digits, giving 15.
        // "abc", or a digit run too long for int, leaves the old rate unchanged.
        if (int.TryParse(ScanRateTextBox.Text, out scanRate))
        {
            Process.ScanRateInSec = scanRate;
        }
        else
        {
            Match match = Regex.Match(ScanRateTextBox.Text, "\\d+");
            if (match.Success && int.TryParse(match.Value, out scanRate))
            {
                Process.ScanRateInSec = scanRate;
            }
        }

        Process.FirstStep = DropDownFirstEntry.SelectedValue;
        Process.AbortStep = DropDownLastExit.SelectedValue;

        // The cast holds because Page_Init adds only step editors to this placeholder.
        foreach (Panels_Computer_Assistants_SetProcess_ConfigProcessStep stepControl in ProcessStepPlaceholder.Controls)
        {
            stepControl.Save();
        }
    }

    protected void DeleteClicked(object sender, EventArgs e)
    {
        Process.Delete();
        Response.Redirect("Processes.aspx");
    }

    private void SwitchToTab(int tabIndex)
    {
        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
        // Clearing "Step" stops Page_Init from redirecting again on the next load.
        url = Visi2Helper.ReplaceQueryStringValue(url, "Step", "");
        Response.Redirect(url);
    }

    private void SwitchToTabByText(string tabName)
    {
        string url = string.Empty;
        // Walks the same next-link order Page_Init uses, so the counted index matches the tab
        // built for that step.
        List<HBProcessStep> steps = new List<HBProcessStep>(Process.SortStepsByNext());
        int tabIndex = 1;
        foreach (HBProcessStep step in steps)
        {
            if (step.EntryName.Equals(tabName, StringComparison.CurrentCultureIgnoreCase))
            {
                url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
            }
            tabIndex++;
        }
        Response.Redirect(url);
    }
}
