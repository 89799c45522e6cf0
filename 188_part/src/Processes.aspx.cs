/*
 * Lists the stored processes, lets the user add a new one by name through a popup, and refreshes
 * the list entries on a timer. Page_Init loads the processes into _processes and adds one
 * ProcessControl per process to PlaceHolderEntries. The save handler checks that same list for a
 * duplicate name before creating the process. Timer_Tick casts every child of the placeholder to
 * ProcessControl.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using HouseBaseData.Controls.Processes;
using Resources;

public partial class Panels_Computer_Assistants_SetProcess_Processes : Visi2PageBase
{
    private List<HBProcess> _processes;

    /// <summary>
    /// Building the controls here, on every request, means they exist again before postback
    /// handlers such as Timer_Tick run.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("CallFunction_Prozesse");

        _processes = HBProcess.FindAll();
        foreach (HBProcess p in _processes)
        {
            var process = (Panels_Computer_Assistants_SetProcess_ProcessControl) 
                LoadControl("ProcessControl.ascx");
            process.Process = p;
            PlaceHolderEntries.Controls.Add(process);
        }
    }

    protected void ButtonNewProcess_OnClick(object sender, EventArgs e)
    {
        PopUpNewProcess.PopUpVisible = true;
    }

    protected void PopUpNewProcess_OnEventSaveClicked(object sender, EventArgs e)
    {
        // An empty name closes the popup without any message.
        if (string.IsNullOrEmpty(PopUpNewProcess.TextBoxText))
        {
            PopUpNewProcess.PopUpVisible = false;
            return;
        }

        
        // The check ignores case, so "Backup" and "backup" count as duplicates.
        if (_processes.Any(o => o.Name.Equals(PopUpNewProcess.TextBoxText, StringComparison.CurrentCultureIgnoreCase)))
        {
            PopUpNewProcess.PopUpVisible = false;
            ScriptManager.RegisterStartupScript(Page, GetType(), "showError", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_PROCESS_MSG_ERRO_PROCESS_NAME_DUPLICATE) + "');", true);
            return;
        }
        
        var process = HBProcess.AddNewProcess(PopUpNewProcess.TextBoxText, "", "");
        Response.Redirect("VisuProcess.aspx?Process=" + process.EntryName);
    }

    protected void Timer_Tick(object sender, EventArgs e)
    {
        foreach (Panels_Computer_Assistants_SetProcess_ProcessControl p in PlaceHolderEntries.Controls)
        {
            p.SetCurrent();
        }

        MainUpdatePanel.Update();
    }

    protected void UpdateProcessButton_OnClick(object sender, EventArgs e)
    {
        // Redirecting to the same URL starts a fresh request, so Page_Init reloads every process.
        Response.Redirect(Request.RawUrl);
    }
}
