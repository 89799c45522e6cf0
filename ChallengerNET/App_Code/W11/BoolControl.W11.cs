using System;

/// <summary>
/// What the interface and device lists (139, 146) use of ~/UserControls/Config/BoolControl.ascx
/// beyond 042's code-behind: the text size of the two buttons and a Click raised after either
/// button set the value.
/// </summary>
public partial class UserControls_Config_BoolControl
{
    /// <summary>
    /// Raised when the user has switched the value with the "on" or the "off" button.
    /// </summary>
    public event EventHandler Click;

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

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);
        BoolOnButton.Click += (sender, args) => Switch(true);
        BoolOffButton.Click += (sender, args) => Switch(false);
    }

    private void Switch(bool value)
    {
        BoolValue = value;
        if (Click != null)
        {
            Click(this, EventArgs.Empty);
        }
    }
}
