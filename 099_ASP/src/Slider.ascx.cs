/*
 * Pairs a slider with a text box: Mask reads and writes the trimmed box text, Value sets the
 * slider, and each slider change is copied into the box.
 */
using System;

public partial class UserControls_Slider : System.Web.UI.UserControl
{
    public string Mask
    {
        get { return TextBox.Text.Trim(); }
        set { TextBox.Text = value.Trim(); }
    }

    public string Value
    {
        set { Slider.Value = value.Trim(); }
    }

    protected void Slider_OnValueChanged(object Sender, EventArgs E)
    {
        TextBox.Text = Slider.Value;
    }
}
