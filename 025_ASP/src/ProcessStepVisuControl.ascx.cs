/*
 * User control that takes an HBProcessStep and the IsFirstStep, IsActiveStep and IsVisuLong flags
 * through write-only properties. Nothing in this code reads them.
 */
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls.Processes;

public partial class Panels_Computer_Assistants_SetProcess_ProcessStepVisuControl : System.Web.UI.UserControl
{
    private HBProcessStep processStep;
    private bool isVisuLong;
    private bool isActiveStep;
    private bool isFirstStep;

    public bool IsFirstStep
    {
        set { isFirstStep = value; }
    }

    public bool IsActiveStep
    {
        set { isActiveStep = value; }
    }

    public bool IsVisuLong
    {
        set { isVisuLong = value; }
    }

    public HBProcessStep ProcessStep
    {
        set { processStep = value; }
    }


}
