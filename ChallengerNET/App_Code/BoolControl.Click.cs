using System;

public partial class UserControls_Config_BoolControl
{
    /// <summary>Script the browser runs when either button is clicked.</summary>
    public string ClientClickScript
    {
        get { return BoolOnButton.OnClientClick; }
        set
        {
            BoolOnButton.OnClientClick = value;
            BoolOffButton.OnClientClick = value;
        }
    }

    /// <summary>A read-only switch keeps its value when clicked.</summary>
    public bool IsReadOnly { get; set; }

    /// <summary>Raised after a click on the "on" or "off" button has set the value.</summary>
    public event EventHandler Click;

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);
        BoolOnButton.Click += BoolButton_Click;
        BoolOffButton.Click += BoolButton_Click;
    }

    private void BoolButton_Click(object sender, EventArgs e)
    {
        if (IsReadOnly)
        {
            return;
        }
        BoolValue = sender == BoolOnButton;
        if (Click != null)
        {
            Click(this, e);
        }
    }
}
