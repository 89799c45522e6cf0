/// <summary>
/// What the panel element's common tab (051 EditPanelTabCommonControl) uses of
/// ~/UserControls/Config/BoolControl.ascx beyond 042's code-behind: a client-side click script on
/// both buttons (a confirm before a sensitive switch).
/// </summary>
public partial class UserControls_Config_BoolControl
{
    public string SetClientClick
    {
        set
        {
            BoolOnButton.OnClientClick = value;
            BoolOffButton.OnClientClick = value;
        }
    }
}
