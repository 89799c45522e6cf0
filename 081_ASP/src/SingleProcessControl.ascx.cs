/*
 * In Page_Init, fills the row's titles from Process.DisplayName and points start/stop at
 * Process.EntryName.
 */
using System;

public partial class Panels_Computer_Assistants_ProcessControl_SingleProcessControl : System.Web.UI.UserControl {
    
    public HouseBaseData.Systems.HBProcessControl Process { get; set; }

    /// <summary>
    /// Process must be assigned before Init fires, or these reads fail.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e) {
        ConfigRow.Title = Process.DisplayName;
        ConfigRow.Subtitle = Process.DisplayName + " " + Resources.Resource.CONFIG_PROCESS_CONTROL_PROCESS_DESC;
        AppStartStop.ApplicationType = Process.EntryName;
    }
}
