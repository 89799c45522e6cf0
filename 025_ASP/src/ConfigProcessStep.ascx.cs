/*
 * User control that holds a ProcessStep set from outside through a write-only property.
 */
using System.Web.UI;
using System.Web.UI.WebControls;
using HausausbauData;

public partial class ConfigProcessStep : System.Web.UI.UserControl
{
    private ProcessStep processStep;

    public ProcessStep Step
    {
        set { processStep = value; }
    }
}
