/*
 * Shows one process as a three-stage strip (entry step, middle, abort step) with a switch to start
 * or abort it. Page_Load fills in tooltips, dot images and the title, then SetCurrent resets the
 * panels and picks one render method by comparing ActStep with FirstStep and AbortStep. Each of
 * SetProcess1, SetProcess2 and SetProcess3 either shows green connections and a moving dot while
 * the process runs or sits in a timeout step, or falls back to the gray look, and then lights one
 * of the three icons. The click handler sends step and proceed scripts through
 * ScriptRunnerWrapper, waits, and renders again.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls.Processes;
using Resources;
using ScriptRunner;
using HouseBaseData;

public partial class Panels_Computer_Assistants_SetProcess_ProcessControl : UserControl
{
    /// <summary>
    /// Must be assigned by the hosting page before Page_Load, because every method reads it without
    /// a null check.
    /// </summary>
    public HBProcess Process;
    private const string IconOn = "timeswitch-green.png?new";
    private const string IconOff = "timeswitch-gray.png";

    /// <summary>
    /// Folder prefix joined with IconOn or IconOff for every image URL in this control.
    /// </summary>
    private const string TimeSwitchImgLocaiton = "/Visi2/css/timeswitch/img/";

    protected void Page_Load(object sender, EventArgs e)
    {
        EntryActive.SetOffTooltip(Resource.CONFIG_PROCESS_TOOLTIP_ABORT);
        EntryActive.SetOnTooltip(Resource.CONFIG_PROCESS_TOOLTIP_START);
        dot1.ImageUrl = TimeSwitchImgLocaiton + IconOn;
        dot2.ImageUrl = TimeSwitchImgLocaiton + IconOn;
        EntryRow.Title = Process.DisplayName;
        SetCurrent();
    }

    public void SetCurrent()
    {
        // The render methods append classes with +=, so this reset keeps a second SetCurrent call
        // in the same request (the click handler calls it after Page_Load) from stacking classes.
        PanelConnection1.CssClass = "";
        PanelConnection2.CssClass = "";
        PanelStatusMiddle.CssClass = "CenterImage";
        PanelStatusRight.CssClass = "";
        Panel1Running.Visible = true;
        Panel2Running.Visible = true;

        EntryRow.Subtitle = "<br/>" + Resource.CONFIG_PROCESS_LAST_RUN + " : <br/>" + Process.LastRun;
        try
        {
            // A step whose display name is "Steps" is shown as none; any exception from the lookup
            // shows an error text instead.
            CurrStepLabel.Text = Process.GetProcessStepByName(Process.ActStep).DisplayName == "Steps" ? Resource.NONE : Process.GetProcessStepByName(Process.ActStep).DisplayName;
        }
        catch (Exception)
        {
            CurrStepLabel.Text = Resource.CONFIG_IMPORT_FINGERPRINT_ERROR_FILE;
        }
        
        // The switch is on only when ActStep is non-empty and differs from AbortStep, so FirstStep
        // or any middle step reads as on.
        EntryActive.BoolValue = Process.ActStep != Process.AbortStep && !string.IsNullOrEmpty(Process.ActStep);
        // Order decides ties: if FirstStep and AbortStep share a name, the first-step view wins,
        // and an empty ActStep equals an empty FirstStep or AbortStep, so SetProcessNone is
        // reached only when neither matches.
        if (Process.ActStep == Process.FirstStep)
        {
            SetProcess1();
            return;
        }
        if (Process.ActStep == Process.AbortStep)
        {
            SetProcess3();
            return;
        }
        if (!string.IsNullOrEmpty(Process.ActStep))
        {
            SetProcess2();
            return;
        }
        SetProcessNone();
    }

    private void SetProcessNone()
    {
        SetProcessNotRunning();
        Image.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;

        Image3.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image3.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;

        Image2.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image2.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;
    }

    /// <summary>
    /// The gray fallback used by every branch: both dots hidden and both connections marked
    /// inactive.
    /// </summary>
    private void SetProcessNotRunning()
    {
        Panel1Running.Visible = false;
        Panel2Running.Visible = false;
        PanelConnection1.CssClass += " stepInactiveGray";
        PanelConnection2.CssClass += " stepInactiveGray";

    }



    private void SetProcess1()
    {
        // A process in a timeout step gets the same active look as a running one.
        if (Process.IsRunning() || Process.IsInTimeOutStep())

        {
            // The dot moves along the first connection only, so the second dot is hidden.
            Panel1Running.CssClass += " panel1Connectiondot";
            Panel2Running.Visible = false;
            PanelStatusMiddle.CssClass += " HighlightImage";
            PanelConnection1.CssClass += " stepActiveGreen";
            PanelConnection2.CssClass += " stepInactiveGray";
            
        }
        else
        {
            SetProcessNotRunning();
        }
        Image3.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image3.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;
        Image2.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image2.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;
        Image.ImageUrl = TimeSwitchImgLocaiton + IconOn;
        Image.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_RUNNING;
    }

    private void SetProcess2()
    {
        if (Process.IsRunning() || Process.IsInTimeOutStep())
        {
            Panel2Running.CssClass += " panel1Connectiondot";
            Panel1Running.Visible = false;
            PanelStatusRight.CssClass += " HighlightImage";
            PanelConnection1.CssClass += " stepActiveGreen";
            PanelConnection2.CssClass += " stepActiveGreen";
            
        }
        else
        {
            SetProcessNotRunning();
        }
        Image.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;
        Image3.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image3.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;
        Image2.ImageUrl = TimeSwitchImgLocaiton + IconOn;
        Image2.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_RUNNING;
    }
    /// <summary>
    /// Abort view: the first connection stays gray while the second one, leading to the abort
    /// stage, turns green.
    /// </summary>
    private void SetProcess3()
    {
        if (Process.IsRunning() || Process.IsInTimeOutStep())
        {
            Panel1Running.Visible = false;
            Panel2Running.CssClass += " panel1Connectiondot";
            PanelStatusRight.CssClass += " HighlightImage";
            PanelConnection1.CssClass += " stepInactiveGray";
            PanelConnection2.CssClass += " stepActiveGreen";
            
        }
        else
        {
            SetProcessNotRunning();
        }
        Image.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;
       
        Image2.ImageUrl = TimeSwitchImgLocaiton + IconOff;
        Image2.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_NOT_RUNNING;
       
        Image3.ImageUrl = TimeSwitchImgLocaiton + IconOn;
        Image3.ToolTip = Resource.CONFIG_PROCESS_TOOLTIP_CURRENTLY_RUNNING;
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // Passes the process's EntryName as the Process query value.
        Response.Redirect(@"VisuProcess.aspx?Process=" + Process.EntryName);
    }

    protected void ProcessActive_OnClick(object sender, EventArgs e)
    {
        if (EntryActive.BoolValue)
        {
            // The alert only informs the user; the RunScript call below still runs with the empty
            // step name.
            if (string.IsNullOrEmpty(Process.FirstStep))
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", @"altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_PROCESS_MSG_ERROR_NO_ENTRY_STEP_DEFINED)  + "');", true);
            
            // Builds a command such as ProcessStep "Pump", "Start" for EntryName Pump and
            // FirstStep Start.
            ScriptRunnerWrapper.RunScript(Process, null, @"ProcessStep """ + Process.EntryName + @""", """ + Process.FirstStep + @"""");
            CurrStepLabel.Text = Process.FirstStep;
        }
        else
        {
            if (string.IsNullOrEmpty(Process.AbortStep))
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", @"altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_PROCESS_MSG_ERROR_NO_EXIT_STEP_DEFINED) + "');", true);

            ScriptRunnerWrapper.RunScript(Process, null, @"ProcessStep """ + Process.EntryName + @""", """ + Process.AbortStep + @"""");
            CurrStepLabel.Text = Process.AbortStep;
        }
        // Runs after either branch, so the step chosen above is followed by the proceed command.
        ScriptRunnerWrapper.RunScript(Process, null, @"ProceedProcessor """ + Process.EntryName + @"""");
        // Holds the request for 2.5 seconds before SetCurrent reads the state again; SetCurrent
        // then replaces the label text set above with the looked-up display name.
        System.Threading.Thread.Sleep(2500);
        SetCurrent();
    }
}
