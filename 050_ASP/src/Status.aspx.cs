/*
 * Builds a status page that creates one labelled button list per HBStatus, in Index order, placing
 * visible statuses in StatePlaceholder and DontShow ones in HiddenStates. Each list stores its
 * status entry name, so the click handler can find the status again and run a SetStatus script
 * with the chosen choice. A timer tick re-reads the statuses, re-selects each visible list's
 * active state, refreshes the update panel and calls a client function.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Controls.Status;

public partial class Panels_Computer_Assistants_Status_Status :  Visi2PageBase
{
    /// <summary>
    /// The lists are rebuilt here on every request, postbacks included, so the dynamically loaded
    /// controls exist before event handling and their ElementClicked events can fire.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        //Check Access Rights
        SecurityHelper.CheckRight("HouseStatus_Show");
        EditPanel.Visible = SecurityHelper.HasRight("HouseStatus_Prg");
        
        bool hideButtons;
        // A HideButtons value of true hides the edit panel even for users with the right; a
        // missing or unparsable value leaves it as set above.
        if (!String.IsNullOrEmpty(Request.QueryString["HideButtons"])
            && bool.TryParse(Request.QueryString["HideButtons"], out hideButtons) && hideButtons)
        {
            EditPanel.Visible = false;
        }

        TimerAutoPostBack.Enabled = true;

        if (EditPanel.Visible)
        {
            EditPanel.ToolTip = Resources.Resource.CONFIG_STATUS_EDIT;
        }

        List<HBStatus> allStats = HBStatus.FindAll().OrderBy(o => o.Index).ToList();

        foreach (HBStatus stat in allStats)
        {
            Panel parrentPanel = new Panel() {CssClass = "StatusContainer"};
            Label statusLabel = new Label() {Text = stat.LocalizedDisplayName, CssClass = "status-Title noselect"};

            Panel multiButtonPanel = new Panel()
            {
                CssClass = "status-MultiButtonPanel"
            };


            UserControls_AnimatedListElements statusUserControl =
                (UserControls_AnimatedListElements) LoadControl("~/UserControls/AnimatedListElements.ascx");

            // Timer_Tick finds this list by the same MakeCompatibleFilename conversion, so both
            // places must derive the ID identically.
            statusUserControl.ID = HBNode.MakeCompatibleFilename(stat.EntryName);
            // Keeps the raw entry name so the click handler can look the status up without
            // reversing the ID conversion.
            statusUserControl.Attributes["data-entryname"] = stat.EntryName;

            statusUserControl.HandleBindingAndPostBackForMe = true;
            List<UserControls_AnimatedListElements.ControlELement> buttons =
                new List<UserControls_AnimatedListElements.ControlELement>();

            // Choice EntryName becomes ControlID; the click handler passes the selected element to
            // FindChoiceByName to get the choice back.
            foreach (HBChoice choice in stat.Choices.OrderBy(o => o.Index))
            {
                UserControls_AnimatedListElements.ControlELement newElement =
                    new UserControls_AnimatedListElements.ControlELement()
                    {
                        Text = choice.LocalizedDisplayName,
                        Symbol = choice.Symbol,
                        ControlID = choice.EntryName
                    };

                buttons.Add(newElement);
            }

            statusUserControl.Elements = buttons;


            //Set Button selected / Also raises it
            statusUserControl.SetSelected(stat.ActiveState);


            statusUserControl.ElementClicked += AnimatedListElementClicked;

            multiButtonPanel.Controls.Add(statusUserControl);

            parrentPanel.Controls.Add(statusLabel);
            parrentPanel.Controls.Add(multiButtonPanel);

            // Hidden statuses still get controls and click handling, but Timer_Tick only refreshes
            // lists under StatePlaceholder.
            if (!stat.DontShow)
            {
                StatePlaceholder.Controls.Add(parrentPanel);
            }
            else
            {
                HiddenStates.Controls.Add(parrentPanel);
            }
        }
    }


    protected void Page_Load(object sender, EventArgs e)
    {
        //HOTFIX: FOR SHORT USE OF THIS PAGE AS BUTTON
        string showTitle = Request.Params["ShowTitle"];
        // The title's visibility changes only for a parsable bool; otherwise the markup setting
        // stays.
        if (!String.IsNullOrEmpty(showTitle))
        {
            bool s;
            if (bool.TryParse(showTitle, out s))
            {
                DivShowTitle.Visible = s;
            }
        }
    }
    
    
    private void AnimatedListElementClicked(object sender, EventArgs eventArgs)
    {
        if (sender is UserControls_AnimatedListElements statusUserControl)
        {

            //Get the status
            HBStatus status = HBStatus.FindStatusByName(statusUserControl.Attributes["data-entryname"]);

            HBChoice currentChoice = status.FindChoiceByName(statusUserControl.GetSelectedElement());

            // If no choice matches the selection, no script runs.
            if (currentChoice != null)
            {
                // For status Away and choice Yes the script text is SetStatus "Away","Yes".
                ScriptRunner.ScriptRunnerWrapper.RunScript(status,
                    script: "SetStatus \"" + status.EntryName + "\",\"" + currentChoice.EntryName + "\"");
            }
        }
    }
    
    

    protected void ConfigureStatuses_OnClick(object sender, EventArgs e)
    {
        var npurl = $"ConfigStatus.aspx?BackAds=Status.aspx";
        Response.Redirect(npurl);
    }

    protected void Timer_Tick(object sender, EventArgs e)
    {
        List<HBStatus> allStats = HBStatus.FindAll().OrderBy(o => o.Index).ToList();

        // For each visible status, the top-level children of StatePlaceholder are searched, and
        // the search stops at the first one whose subtree holds the matching list.
        foreach (HBStatus stat in allStats.FindAll(o => !o.DontShow))
        {
            foreach (Control control in StatePlaceholder.Controls)
            {
                UserControls_AnimatedListElements buttonList =
                    (UserControls_AnimatedListElements) control.FindControl(
                        HBNode.MakeCompatibleFilename(stat.EntryName));

                if (buttonList != null)
                {
                    buttonList.SetSelected(stat.ActiveState);

                    break;
                }
            }
        }
        // Pushes the refreshed selections to the browser, where the startup script then runs
        // UpdateSelectionBasedOnHiddenField.
        UpdatePanelMain.Update();

        ScriptManager.RegisterStartupScript(Page, GetType(), "update", "UpdateSelectionBasedOnHiddenField();" + "if(console)console.log('Updatre!');", true);
    }
}
