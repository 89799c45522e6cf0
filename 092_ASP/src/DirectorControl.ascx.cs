/*
 * Shows a numeric value with a unit and four step buttons that change it in the browser without a
 * round trip to the server. On the first request Page_Load wires each button to a client function
 * named from the caption, passing the bounds and either the slow or the fast step. PrepareScript
 * emits those functions, which round to two decimals, clamp, and write the result into ActualValue
 * and LabelValue. The value itself lives in ActualValue, so Value and every Page_Load read it from
 * there.
 */
using System;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_DirectorControl : System.Web.UI.UserControl
{
    private float _slowSteps;
    private float _fastSteps;
    private string _unit;
    private float _minValue;
    private float _maxValue;
    private string _caption;
    private string _value;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The bounds, steps, unit and caption are read only inside this block, so they must be
        // assigned before the first Page_Load; on postbacks these fields are not consulted.
        if (!IsPostBack)
        {
            // Declare only once
            ButtonUp.OnClientClick = this.GetIncName() + '(' + _minValue.ToString(CultureInfo.InvariantCulture) + ',' + _maxValue.ToString(CultureInfo.InvariantCulture) + ',' + _slowSteps.ToString(CultureInfo.InvariantCulture) + "); return false;";
            ButtonUp2.OnClientClick = this.GetIncName() + '(' + _minValue.ToString(CultureInfo.InvariantCulture) + ',' + _maxValue.ToString(CultureInfo.InvariantCulture) + ',' + _fastSteps.ToString(CultureInfo.InvariantCulture) + "); return false;";
            ButtonDown.OnClientClick = this.GetDecName() + '(' + _minValue.ToString(CultureInfo.InvariantCulture) + ',' + _maxValue.ToString(CultureInfo.InvariantCulture) + ',' + _slowSteps.ToString(CultureInfo.InvariantCulture) + "); return false;";
            ButtonDown2.OnClientClick = this.GetDecName() + '(' + _minValue.ToString(CultureInfo.InvariantCulture) + ',' + _maxValue.ToString(CultureInfo.InvariantCulture) + ',' + _fastSteps.ToString(CultureInfo.InvariantCulture) + "); return false;";
            LabelUnit.Text = _unit;
            // Set the caption
            ContentPreset.InnerText = _caption;
        }

        // Copies the value that the client script may have changed back into the label on every
        // request, so a postback shows the current value.
        LabelValue.Text = ActualValue.Value;

        ButtonUp.Text = Visi2Helper.UrlEncode("+");
        ButtonUp2.Text = Visi2Helper.UrlEncode("++");
        ButtonDown.Text = Visi2Helper.UrlEncode("-");
        ButtonDown2.Text = Visi2Helper.UrlEncode("--");

        // The key is built from both function names, so two instances whose captions reduce to the
        // same string share one key and one set of functions; ScriptManager registers only the
        // first script for a given type and key.
        ScriptManager.RegisterStartupScript(this, this.GetType(), this.GetIncName() + this.GetDecName(), this.PrepareScript(), true);
    }

    private string GetIncName()
    {
        return "inc" + Visi2Helper.GetStringWithoutSpecialChars(_caption);
    }

    private string GetDecName()
    {
        return "dec" + Visi2Helper.GetStringWithoutSpecialChars(_caption);
    }

    private string PrepareScript()
    {
        // Example with step 0.1 and value 2.35: (2.35 + 0.1) * 100 rounds to 245, and dividing by
        // 100 gives 2.45. With maximum 5, value 4.95 and fast step 1, the result 5.95 is clamped
        // to 5. The increment function checks only the maximum and the decrement function only the
        // minimum.
        string script =
          "document.getElementById('" + this.LabelValue.ClientID + "').innerHTML = document.getElementById('" + ActualValue.ClientID + "').value;" +
          "function " + GetIncName() + "(minVal, maxVal, step) {" +
          "    var actVal = parseFloat(document.getElementById('" + ActualValue.ClientID + "').value);" +
          "    actVal = Math.round(((parseFloat(actVal) + parseFloat(step)) * 100)) / 100;" +
          "    if (actVal > maxVal)" +
          "        actVal = maxVal;" +
          "    document.getElementById('" + ActualValue.ClientID + "').value = actVal;" +
          "    document.getElementById('" + LabelValue.ClientID + "').innerHTML = actVal;" +
          "}" +
          "function " + GetDecName() + "(minVal, maxVal, step) {" +
          "    var actVal = parseFloat(document.getElementById('" + ActualValue.ClientID + "').value);" +
          "    actVal = Math.round(((parseFloat(actVal) - parseFloat(step)) * 100)) / 100;" +
          "    if (actVal < minVal)" +
          "        actVal = minVal;" +
          "    document.getElementById('" + ActualValue.ClientID + "').value = actVal;" +
          "    document.getElementById('" + LabelValue.ClientID + "').innerHTML = actVal;" +
          "}";
        return script;
    }

    public float SlowSteps
    {
        set { _slowSteps = value; }
        get { return _slowSteps; }
    }

    public float FastSteps
    {
        set { _fastSteps = value; }
        get { return _fastSteps; }
    }

    public string Unit
    {
        set { _unit = value; }
        get { return _unit; }
    }

    public float MinValue
    {
        set { _minValue = value; }
        get { return _minValue; }
    }

    public float MaxValue
    {
        set { _maxValue = value; }
        get { return _maxValue; }
    }

    public string Caption
    {
        set { _caption = value; }
        get { return _caption; }
    }

    public string Value
    {
        // Reads and writes ActualValue directly, so the value set here is what the client
        // functions start from.
        set { ActualValue.Value = value; }
        get { return ActualValue.Value; }
    }
}
