/*
 * A user control that reads a float from a text box, clamping it to MinValue and MaxValue and
 * falling back to DefaultValue when the text does not parse. A label shows the unit, and Width
 * sizes the text box in pixels.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class UserControls_Config_FloatControl : System.Web.UI.UserControl
{
    protected new System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {

    }

    private float _defaultValue;
    /// <summary>
    /// MinValue and MaxValue default to the full float range, so no clamping happens unless a page
    /// sets them.
    /// </summary>
    private float _minValue = float.MinValue;
    private float _maxValue = float.MaxValue;

    public float DefaultValue
    {
        get { return _defaultValue; }
        set { _defaultValue = value; }
    }

    public float MinValue
    {
        get { return _minValue; }
        set { _minValue = value; }
    }

    public float MaxValue
    {
        get { return _maxValue; }
        set { _maxValue = value; }
    }

    public float FloatValue
    {
        get
        {
            float value;
            // Clamping happens only when the value is read, and the text box keeps whatever was
            // typed. For example, with MinValue 0 and MaxValue 10, "12.5" reads as 10, and "abc"
            // reads as DefaultValue, which is itself never clamped.
            if (float.TryParse(TextBox.Text, out value))
            {
                if (value < MinValue)
                {
                    return MinValue;
                }
                else if (value > MaxValue)
                {
                    return MaxValue;
                }
                else
                {
                    return (value);
                }
            }
            else
            {
                return DefaultValue;
            }
        }
        set
        {
            TextBox.Text = "" + value + "";
        }
    }

    public int Width
    {
        // Unit.Value is a double, and Convert.ToInt32 rounds it to the nearest integer, with
        // halves going to the even one.
        get { return Convert.ToInt32(TextBox.Width.Value); }
        set { TextBox.Width = System.Web.UI.WebControls.Unit.Pixel(value); }
    }

    public string Unit
    {
        get { return LabelUnit.Text; }
        set { LabelUnit.Text = value; }
    }
}
