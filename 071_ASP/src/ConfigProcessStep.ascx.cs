/*
 * A user control that edits one process step: on first load it fills a description box, a timeout
 * box, two code boxes and three drop-downs from the step and the shared step list, and Save writes
 * the edited values back into the step. Step and StepDropDownCollection must be set before
 * Page_Init, which reads both. DeleteClicked removes the step and reloads the page.
 */
using System;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData.Controls.Processes;

public partial class Panels_Computer_Assistants_SetProcess_ConfigProcessStep : System.Web.UI.UserControl
{
    /// <summary>
    /// Read by every handler, so it must be assigned before the control initialises.
    /// </summary>
    public HBProcessStep Step;
    public ListItemCollection StepDropDownCollection;

    protected void Page_Init(Object sender, EventArgs e)
    {
        ProcessStepMainTab.Tab = Step.DisplayName;
        ProcessStepMainTab.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + Step.DisplayName;
        // The script ends with return false, which cancels the button's default submit in the
        // browser.
        ButtonDelete.OnClientClick += "altavioConfirm(this, \"" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PROCESS_STEP_SETTINGS_MSG_CONFIRM_DELETE) + "\"); return false;";

        // Filling only on first load keeps posted edits, restored from view state, from being
        // overwritten on postback.
        if (!IsPostBack)
        {
            //Main
            DescTextBox.Text = Step.Description;

            //Process flow
            TimeoutDropDown.Items.Add(new ListItem(Resources.Resource.CONFIG_PROCESS_STEP_SETTINGS_CHOICE_START, "_Start"));
            // The fixed actions come first and the step entries follow, so a timeout can lead
            // either to an action or to a named step.
            TimeoutDropDown.Items.Add(new ListItem(Resources.Resource.CONFIG_CHOICE_ABORT, "_Abort"));
            TimeoutDropDown.Items.Add(new ListItem(Resources.Resource.CONFIG_PROCESS_STEP_SETTINGS_CHOICE_NEXT, "_Next"));
            TimeoutDropDown.Items.Add(new ListItem(Resources.Resource.CONFIG_PROCESS_STEP_SETTINGS_CHOICE_PREVIOUS, "_Prev"));

            foreach (ListItem li in StepDropDownCollection)
            {
                NextDropDown.Items.Add(new ListItem(li.Text, li.Value));
                PrevDropDown.Items.Add(new ListItem(li.Text, li.Value));
                TimeoutDropDown.Items.Add(new ListItem(li.Text, li.Value));
            }

            NextDropDown.ClearSelection();
            NextDropDown.SelectedValue = Step.NextStep;

            PrevDropDown.ClearSelection();
            PrevDropDown.SelectedValue = Step.PrevStep;

            TimeoutDropDown.ClearSelection();
            TimeoutDropDown.SelectedValue = Step.Timeout_Step;

            TimeoutTextBox.Text = Step.Timeout_TimeInSec.ToString();

            //Code
            PrgEntry.ProgramTextBox.Text = Step.Prg_Entry;
            PrgExit.ProgramTextBox.Text = Step.Prg_Leave;
        }
    }

    public bool Save()
    {
        try
        {
            //Flow
            Step.NextStep = NextDropDown.SelectedValue; 
            Step.PrevStep = PrevDropDown.SelectedValue;
            Step.Timeout_Step = TimeoutDropDown.SelectedValue;

            int newTimeout;
            // For example, "30" parses directly, while "30 sec" fails and the first digit run, 30,
            // is used; text without digits, or a number too large for int, makes Int32.Parse
            // throw.
            if (Int32.TryParse(TimeoutTextBox.Text, out newTimeout))
            {
                Step.Timeout_TimeInSec = newTimeout;
            }
            else
            {
                Match match = Regex.Match(TimeoutTextBox.Text, @"\d+");
                Step.Timeout_TimeInSec = Int32.Parse(match.Value);
            }

            //Code
            Step.Prg_Entry = PrgEntry.ProgramTextBox.Text;
            Step.Prg_Leave = PrgExit.ProgramTextBox.Text;

            //Main

            Step.Description = DescTextBox.Text;

            // Reached only when every assignment ran; any exception skips to false, leaving fields
            // assigned before the failure changed.
            return true;
        }
        catch { }
        return false;
    }

    protected void DeleteClicked(object sender, EventArgs e)
    {
        // The process is built from the step's grandparent node, and the redirect reloads the page
        // with a fresh request.
        HBProcess process = new HBProcess(Step.ParentNode.ParentNode);
        process.DeleteStep(Step.EntryName);
        Response.Redirect(Request.RawUrl);
    }
}
