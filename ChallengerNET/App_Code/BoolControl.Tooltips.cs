/// <summary>
/// What a step sequence's row (071's ProcessControl) uses of ~/UserControls/Config/BoolControl.ascx
/// beyond 042's code-behind: the tooltips of the "off" and "on" buttons.
/// </summary>
public partial class UserControls_Config_BoolControl
{
    public void SetOffTooltip(string tooltip)
    {
        BoolOffButton.ToolTip = tooltip;
    }

    public void SetOnTooltip(string tooltip)
    {
        BoolOnButton.ToolTip = tooltip;
    }
}
