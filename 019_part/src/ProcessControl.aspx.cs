/*
 * Builds a server process-control page: each load checks a user right, adds one
 * SingleProcessControl per process returned by HBProcessControl.GetProcesses, and fills uptime,
 * CPU and memory labels from a new HBProcessControl instance. On the first request only, it
 * registers a client script that calls initTabAutoUpdate with the main update panel's client id
 * and 4000. The restart button gets a confirmation prompt on the client, and its server handler
 * builds a manager with the "SystemBoot" command and shows a reboot message.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using ASP;
using HouseBaseData;
using Resources;
using HouseBaseData.Systems;
using HouseBaseData.Systems.ProcessControl;

/// <summary>
/// Implementing IRequiresSessionState gives this handler read/write access to session state.
/// </summary>
public class Panels_Computer_Assistants_ProcessControl_ProcessControl : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected PlaceHolder PlaceHolderProcessControls;
    protected Label UpTimeLabel;
    protected Label SystemCpuUssage;
    protected Label SystemMemoryUssage;
    protected usercontrols_button_ascx RestartSystemButton;
    protected Label RestartLabel;
    protected usercontrols_config_configrowcontrol_ascx ConfigRowSystem;
    protected usercontrols_config_configtabcontrol_ascx ConfigTabProcesses;
    protected UpdatePanel mainUpdatePanel;

    /// <summary>
    /// These accessors cast the context objects to the generated types, so a mismatched type throws
    /// InvalidCastException when accessed.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected global_asax ApplicationInstance
    {
        get { return (global_asax)Context.ApplicationInstance; }
    }

    public new masterpages_config_master Master
    {
        get { return (masterpages_config_master)(base.Master); }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        UserRight.Get("CallFunction_Prozesskontrolle");

        // Registering only on the initial request keeps later postbacks from adding the startup
        // script again.
        if (!IsPostBack)
        {
            ScriptManager.RegisterStartupScript(
                this.Page,
                this.Page.GetType(),
                "autoPostBack",
                "initTabAutoUpdate(0, '" + mainUpdatePanel.ClientID + "', 4000);",
                true);
        }

        // The trailing "return false" cancels the button's own postback, so the server click
        // handler runs only through what altavioConfirm triggers after the prompt.
        RestartSystemButton.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_PROCESS_CONTROL_PROCESS_MSG_CONFIRM_REBOOT) + "'); return false;";
        ConfigRowSystem.Subtitle = Resource.CONFIG_PROCESS_CONTROL_PROCESS_SERVER_DESC;

        // The controls are added on every request, postbacks included, because ASP.NET does not
        // recreate dynamically loaded controls from view state.
        foreach (var managerProcess in HBProcessControl.GetProcesses())
        {
            var processControl = (Panels_Computer_Assistants_ProcessControl_SingleProcessControl)LoadControl("SingleProcessControl.ascx");
            processControl.Process = managerProcess;
            PlaceHolderProcessControls.Controls.Add(processControl);
        }

        // In cloud mode the server row is hidden.
        if (CloudDataStoreHelper.IsCloud)
        {
            ConfigRowSystem.Visible = false;
        }

        _systemControl = new HBProcessControl();

        UpTimeLabel.Text = string.Format(Resource.CONFIG_PROCESS_CONTROL_UPTIME, _systemControl.ReadText("UpTimeH"));

        // Both values must exist before either label is set; otherwise both keep their markup
        // text.
        if (_systemControl.ExistsText("ActCPU") && _systemControl.ExistsText("ActMemory"))
        {
            SystemCpuUssage.Text = string.Format(Resource.CONFIG_APPLICATION_CPU + ": {0}",
                                                 _systemControl.ReadText("ActCPU"));
            SystemMemoryUssage.Text = string.Format(Resource.CONFIG_APPLICATIONS_RAM + ": {0} ",
                                                    _systemControl.ReadText("ActMemory"));
        }
    }

    private HBProcessControl _systemControl;

    protected void RestartSystemButton_OnClick(object sender, EventArgs e)
    {
        var manager = new HBHouseBaseManager { Command = "SystemBoot" };

        RestartLabel.Text = Resource.CONFIG_PROCESS_CONTROL_SERVER_REBOOT;
    }
}
