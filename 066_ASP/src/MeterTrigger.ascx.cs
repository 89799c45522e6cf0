/*
 * Shows one meter trigger inside a metering assistant, in one of two modes. In simple mode it
 * reads "Value >" and "Value <" thresholds from the trigger's rule. It places an up and a down
 * marker on a vertical scale from MinValue to MaxValue, and it starts a client script that drags
 * markers in computed steps. Hidden fields carry the thresholds between the client and Save, which
 * rebuilds the rule from them. In the other mode it only shows an icon, and Save leaves the rule
 * alone. The config button saves first and then opens the detailed trigger page for this meter and
 * trigger.
 */
using System;
using System.Globalization;
using System.Web.UI.HtmlControls;
using System.Text.RegularExpressions;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Sensors.Meters;
using Resources;

public partial class Panels_Computer_Assistants_Metering_MeterTrigger : System.Web.UI.UserControl
{
    public HBMeter Meter { get; set; }
    public HBMeterTrigger Trigger { get; set; }
    public bool IsConsumption { get; set; }
    public bool IsSimpleMode { get; set; }

    /// <summary>
    /// MinValue and MaxValue set the scale; Range is their difference and serves as the divisor for
    /// marker positions and step size.
    /// </summary>
    public float MinValue { get; set; }
    public float MaxValue { get; set; }
    private float Range { get { return MaxValue - MinValue; } }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (IsSimpleMode)
        {
            DrawTime(Trigger.Rule);
            // The script key includes ClientID, so each instance of this control on a page
            // registers its own script. The 15 passed here is the same count CalculateStepValue
            // divides by. Numbers are written in invariant culture, so decimals use ".".
            ScriptManager.RegisterStartupScript(this, GetType(), "initTrigger" + ClientID, "initTriggerEntry('" + DivMain.ClientID + "',15," + CalculateStepValue().ToString(CultureInfo.InvariantCulture) + "," + MinValue.ToString(CultureInfo.InvariantCulture) + "," + MaxValue.ToString(CultureInfo.InvariantCulture) + ");", true);
            DragArea.ToolTip = Trigger.DisplayName;
        }
        else
        {
            DrawProfi();
        }
    }

    /// <summary>
    /// Calculates the distance between to trigger buttons...
    /// </summary>
    private double CalculateStepValue()
    {
        // Rounds Range to a power of ten and divides it by 15. Range 100 gives log 2, then 100 /
        // 15 = 6.67, which rounds to one decimal as 6.7. Range 500 gives log 2.7, rounded to 3,
        // then 1000 / 15 = 66.67, which rounds to 67.
        double d = Math.Round(Math.Log10(Range), MidpointRounding.AwayFromZero);
        double roundStepValue = Math.Pow(10, d);
        double stepValue = roundStepValue / 15.0;
        if (stepValue < 10)
        {
            stepValue = Math.Round(stepValue, 1, MidpointRounding.AwayFromZero); 
        }
        else
        {
            stepValue = Math.Round(stepValue, MidpointRounding.AwayFromZero); 
        }
        return stepValue;
    }
    private void DrawProfi()
    {
        // The rule is not parsed here; the user only sees a marker noting that the section was
        // made in professional mode.
        var iconHolder = new HtmlGenericControl("div");
        iconHolder.Attributes["class"] = "profiTrigger";
        iconHolder.Attributes["Title"] = Trigger.DisplayName + ": " + Resource.ASSISTANT_MSG_SECTION_CREATED_IN_PROFESSIONAL_MODE;
        var icon = new Image { ImageUrl = "~/Theme/Symbols/Assistant/False40x40.png", ToolTip = Trigger.DisplayName + ": " + Resource.ASSISTANT_MSG_SECTION_CREATED_IN_PROFESSIONAL_MODE };
        icon.Attributes["style"] = "z-index:250;position:absolute;top:40%;left:5px;";
        iconHolder.Controls.Add(icon);
        PlaceHolderIcons.Controls.Add(iconHolder);
    }
    private void DrawTime(string value)
    {
        // Upper and lower thresholds are handled independently, so a rule can give one marker,
        // both markers, or neither.
        Regex regexUp = new Regex(@"(?i)value\s*>");
        Regex regexDown = new Regex(@"(?i)value\s*<");

        if (regexUp.IsMatch(value.ToLower()))
        {
            // The lookbehind takes the number after "value >": an optional minus sign and digits.
            // It is parsed in invariant culture.
            Regex regex = new Regex(@"(?i)(?<=value\s*>)\s*[-]{0,1}\d*.?\d*");
            string v = regex.Match(value.ToLower()).Value;
            float parsedValue = float.Parse(v, CultureInfo.InvariantCulture);

            // The hidden field gets the value in "F" format, for example 25 becomes "25.00"; Save
            // writes this text back into the rule.
            ValueUpThreshold.Value = parsedValue.ToString("F", CultureInfo.InvariantCulture);

            // The marker's top is measured downward: with MinValue 0, MaxValue 100 and threshold
            // 25, percentOffset is 25 and the marker sits at top 75%.
            float percentOffset = (parsedValue - MinValue) * 100 / Range;

            var iconHolder = new HtmlGenericControl("div");
            var icon = new HtmlGenericControl("div");
            iconHolder.Attributes["class"] = "iconHolder";
            icon.Attributes["class"] = "icon icon-greenUp tmi-diamond";
            iconHolder.Attributes["style"] = "top:" + (100 - percentOffset) + "%;color:white;";
            var label = new Label { Text = parsedValue.ToString("G4"), CssClass = "triggerLabel" };
            iconHolder.Controls.Add(label);
            iconHolder.Controls.Add(icon);
            PlaceHolderIcons.Controls.Add(iconHolder);
        }
        else
        {
            // Without an upper threshold, a disabled marker is pinned at top 0% and the panel gets
            // the "clickMe" class.
            var iconHolder = new HtmlGenericControl("div");
            var icon = new HtmlGenericControl("div");
            iconHolder.Attributes["class"] = "iconHolder";
            icon.Attributes["class"] = "icon icon-greenUp Disabled";
            upperLimitPanel.CssClass += " tmi-diamond";
            iconHolder.Attributes["style"] = "top:" + 0 + "%;color:white;";
            var label = new Label { Text = "", CssClass = "triggerLabel" };
            icon.Controls.Add(label);
            iconHolder.Controls.Add(icon);
            PlaceHolderIcons.Controls.Add(iconHolder);
            upperLimitPanel.CssClass += " clickMe";
        }

        if (regexDown.IsMatch(value.ToLower()))
        {
            Regex regex = new Regex(@"(?i)(?<=value\s*<)\s*[-]{0,1}\d*.?\d*");
            string v = regex.Match(value.ToLower()).Value;
            float parsedValue = float.Parse(v, CultureInfo.InvariantCulture);

            ValueDownThreshold.Value = parsedValue.ToString("F", CultureInfo.InvariantCulture);

            float percentOffset = (parsedValue - MinValue) * 100 / Range;

            var iconHolder = new HtmlGenericControl("div");
            var icon = new HtmlGenericControl("div");
            iconHolder.Attributes["class"] = "iconHolder";
            icon.Attributes["class"] = "icon icon-redDown tmi-diamond";
            iconHolder.Attributes["style"] = "top:" + (100 - percentOffset) + "%;color:white;";
            var label = new Label { Text = parsedValue.ToString("G4"), CssClass = "triggerLabel Down" };
            iconHolder.Controls.Add(label);
            iconHolder.Controls.Add(icon);
            PlaceHolderIcons.Controls.Add(iconHolder);
        }
        else
        {
            // Without a lower threshold, a disabled marker is pinned at the bottom, 100%.
            var iconHolder = new HtmlGenericControl("div");
            var icon = new HtmlGenericControl("div");
            iconHolder.Attributes["class"] = "iconHolder";
            icon.Attributes["class"] = "icon icon-redDown Disabled";
            LowerDisPanel.CssClass += " tmi-diamond";
            iconHolder.Attributes["style"] = "top:" + 100 + "%;color:white;";
            var label = new Label { Text = "", CssClass = "triggerLabel Down" };
            icon.Controls.Add(label);
            iconHolder.Controls.Add(icon);
            PlaceHolderIcons.Controls.Add(iconHolder);
            LowerDisPanel.CssClass += " clickMe";
        }
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        //wichtig um alle einstellungen zu speichern!!
        Save();
        // The query names Meter, trigger and isConsumption are the ones DeepConfigMeterTrigger's
        // Page_Init reads.
        string urlToLoad = "../Assistants/Metering/DeepConfigMeterTrigger.aspx";
        urlToLoad += "?Meter=" + Visi2Helper.UrlEncode(Meter.EntryName);
        urlToLoad += "&trigger=" + Visi2Helper.UrlEncode(Trigger.EntryName);
        urlToLoad += "&isConsumption=" + Visi2Helper.UrlEncode(IsConsumption.ToString());
        urlToLoad += "&BackAds=" + Visi2Helper.UrlEncode("ConfigMeterTrigger.aspx?Meter=" + Visi2Helper.UrlEncode(Meter.EntryName));
        ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + urlToLoad + "');", true);
    }
    public void Save()
    {
        // Only simple mode rebuilds the rule; in the other mode the rule is kept as it is.
        if (IsSimpleMode)
        {
            string value = string.Empty;

            // An empty value or "999" counts as no threshold. Up 10 and down 2 give "Value > 10 OR
            // Value < 2"; down 2 alone gives "Value <2"; with neither, the rule becomes empty.
            value += (!string.IsNullOrEmpty(ValueUpThreshold.Value) && ValueUpThreshold.Value != "999") ? "Value > " + ValueUpThreshold.Value : "";
            value += (!string.IsNullOrEmpty(ValueDownThreshold.Value) && ValueDownThreshold.Value != "999") ? (!string.IsNullOrWhiteSpace(value) ? " OR Value < " + ValueDownThreshold.Value : "Value <" + ValueDownThreshold.Value) : "";

            Trigger.Rule = value;
        }
    }
}
