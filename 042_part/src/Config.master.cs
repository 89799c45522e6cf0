/*
 * A master page for configuration screens. On each load it asks SystemCenter whether the kernel
 * service is running and sets the state button's text key and color to match. Its cancel handler
 * forwards to the cancel path of the tabs control.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses;
using AutomationSystemHandling;


public partial class MasterPages_Config : BaseMasterPage
{
    protected void Page_Load(object sender, EventArgs e)
    {
        ApplicationRunning = SystemCenter.Instance().KernelServiceRunning();
        if (ApplicationRunning == true)
        {
            StateButton.BackboneService = true;
            StateButton.ButtonText = "CancelTranslatorOnText";
            StateButton.Color = "red";
        } else {
            StateButton.BackboneService = false;
            StateButton.ButtonText = "CancelTranslatorOffText";
            StateButton.Color = StateButton.InitColor;
        }
    }

    protected void CancelMasterButtonClicked(object sender, EventArgs e)
    {
        ConfigBarControl.ConfigTabPositionTabs.CancelButton_Click(sender, e);
    }
}
