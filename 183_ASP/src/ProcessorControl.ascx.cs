/*
 * Shows one processor as a row with its name, description tooltip, last run time and an active or
 * inactive label. It also offers buttons to open its configuration page or run it at once. The
 * Processor field must be assigned before Page_Load runs.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Threading;
using ScriptRunner;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Systems.ProcessControl;

public class Panels_Computer_Assistants_Processors_ProcessorControl : System.Web.UI.UserControl
{
    protected Label StatusLabel;
    protected ASP.usercontrols_button_ascx ExecuteButton;
    protected Button newEditButtonClick;
    protected ASP.usercontrols_config_configrowcontrol_ascx EntryRow;

    public HBProcessor Processor;

    protected void Page_Load(object sender, EventArgs e)
    {
        EntryRow.Title = Processor.DisplayName;
        EntryRow.Tooltip = Processor.LongDesc;
        EntryRow.Subtitle = Resources.Resource.CONFIG_PROCESS_LAST_RUN + " " + Processor.LastRun;

        DateTime dtcurrent = Processor.LastRun;

        // Active while LastRun plus the interval is later than ten seconds ago. With a 60 s
        // interval and a last run at 12:00:00, the label reads active at 12:01:05 (12:01:00 >
        // 12:00:55) and inactive at 12:01:11.
        if (dtcurrent.AddSeconds(Processor.IntervalInSec) > DateTime.Now.Subtract(new System.TimeSpan(0, 0, 0, 10)))  // means current
        {
            StatusLabel.Text = Resources.Resource.ACTIVE;
            StatusLabel.CssClass = "labelActive";
        }
        else
        {
            StatusLabel.Text = Resources.Resource.INACTIVE;
            StatusLabel.CssClass = "labelInactive";
        }
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("VisuProcessor.aspx?Processor=" + Processor.EntryName);
    }

    protected void ExecuteButton_OnClick(object sender, EventArgs e)
    {
        ScriptRunnerWrapper.RunScript(Processor, null, "ProceedProcessor \"" + Processor.EntryName + "\"", null, double.MinValue);
        Thread.Sleep(1000);
        // After a one-second wait, the manager must report Started and a heartbeat from the last
        // 11 seconds. Otherwise an alert is shown and the early return skips the reload.
        if (!new HBHouseBaseManager().Started
            || new HBHouseBaseManager().Heartbeat <= DateTime.Now.Subtract(new System.TimeSpan(0, 0, 0, 11)))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + 
                Visi2Helper.UrlEncode(Resources.Resource.CONGIF_PROCESSOR_MSG_ERR_HOUSEBASEMANAGER_NOT_RUNNING) + "');", true);
            return;
        }
        Response.Redirect(Request.RawUrl);
    }
}
