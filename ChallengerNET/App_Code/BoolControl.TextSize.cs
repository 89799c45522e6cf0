/// <summary>
/// What the interface and device lists (139, 146) use of ~/UserControls/Config/BoolControl.ascx
/// beyond 042's code-behind: the text size of the two buttons (the Click event is in BoolControl.Click.cs).
/// </summary>
public partial class UserControls_Config_BoolControl
{
    public string OnTextSize
    {
        get { return BoolOnButton.Style["font-size"]; }
        set { BoolOnButton.Style["font-size"] = value + "px"; }
    }

    public string OffTextSize
    {
        get { return BoolOffButton.Style["font-size"]; }
        set { BoolOffButton.Style["font-size"] = value + "px"; }
    }
}
