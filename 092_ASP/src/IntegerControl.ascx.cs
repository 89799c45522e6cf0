/*
 * Wraps a text box for integer input with a unit label; IntValue parses the text and clamps it to
 * MinValue..MaxValue, a range that defaults to the full Int32 range.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_IntegerControl : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    private int _defaultValue;
    public int DefaultValue
    {
        set { _defaultValue = value; }
        get { return _defaultValue; }
    }

    private int _minValue = Int32.MinValue;
    public int MinValue
    {
        set { _minValue = value; }
        get { return _minValue; }
    }

    private int _maxValue = Int32.MaxValue;
    public int MaxValue
    {
        set { _maxValue = value; }
        get { return _maxValue; }
    }

    public int IntValue
    {
        set { TextBox.Text = value.ToString(); }
        get 
        {
            int tmp;
            // With bounds 0 and 10, text "15" yields 10 and "-3" yields 0; empty or non-numeric
            // text, or a number beyond Int32, returns DefaultValue, which is not clamped.
            if (Int32.TryParse(TextBox.Text, out tmp))
            {
                if (tmp < MinValue)
                    return MinValue;
                if (tmp > MaxValue)
                    return MaxValue;
                else
                    return tmp;
            }
            else
                return _defaultValue;
        }
    }

    public int Width
    {
        // The getter converts the width's numeric value to an integer whatever unit it carries,
        // while the setter always uses pixels.
        get { return Convert.ToInt32(TextBox.Width.Value); }
        set { TextBox.Width = System.Web.UI.WebControls.Unit.Pixel(value); }
    }

    public string Unit
    {
        get { return LabelUnit.Text; }
        set { LabelUnit.Text = value; }
    }
}
