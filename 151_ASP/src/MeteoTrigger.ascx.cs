/*
 * Shows and edits the upper and lower thresholds of one meteo trigger whose rule is a text such as
 * "Value > 30 OR Value < 5". In simple mode, Page_Load parses the rule into markers placed on a
 * vertical scale between MinValue and MaxValue, fills the hidden threshold fields and registers a
 * client script with the step size and bounds. Otherwise a single icon marks the trigger as made
 * in professional mode. Save turns the hidden fields back into a rule, and the config button saves
 * before sending the frame to the trigger's own configuration page.
 */
using System;
using System.Globalization;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.UI;
using HouseBaseData.Sensors.Meteo;

public partial class Panels_Computer_Assistants_SetMeteo_MeteoTrigger : System.Web.UI.UserControl
{

    /// <summary>
    /// Plain properties, not ViewState, so the host has to set them again on every request before
    /// load.
    /// </summary>
    public HBMeteoTriggers Trigger { get; set; }
    public String MeteoEntryName { get; set; }
    public bool IsSimpleMode { get; set; }
    public float MinValue { get; set; }
    public float MaxValue { get; set; }
    /// <summary>
    /// Span of the scale; every marker position and the step size depend on it.
    /// </summary>
    private float Range { get { return this.MaxValue - this.MinValue; } }
    protected void Page_Load(object sender, EventArgs e)
    {
        if (this.IsSimpleMode)
        {
            this.DrawTime(this.Trigger.Rule);
            // The key includes ClientID so each trigger on the page registers its own script;
            // numbers use the invariant culture so the decimal point stays valid in JavaScript.
            ScriptManager.RegisterStartupScript(this,this.GetType(),"initTrigger"+this.ClientID,
                "initTriggerEntry('"+this.DivMain.ClientID+"',15,"+this.CalculateStepValue().ToString(CultureInfo.InvariantCulture)
                +"," + this.MinValue.ToString(CultureInfo.InvariantCulture) + "," + this.MaxValue.ToString(CultureInfo.InvariantCulture) + ");",true);

            this.DragArea.ToolTip = this.Trigger.DisplayName;
        }
        else
        {
            this.DrawProfi();
        }
    }

    /// <summary>
    /// Picks a step near one fifteenth of the nearest power of ten to Range: for Range 70
    /// (-20..50), log10 1.85 rounds to 2 and 100 / 15 = 6.67 is kept to one decimal as 6.7; for
    /// Range 360, log10 2.56 rounds to 3 and 1000 / 15 = 66.7 is rounded whole to 67.
    /// </summary>
    private double CalculateStepValue()
    {
        double power = Math.Round(Math.Log10(this.Range), MidpointRounding.AwayFromZero);
        double moveRangeValue = Math.Pow(10, power);
        double stepValue = moveRangeValue / 15;
        if (stepValue < 10)
            stepValue = Math.Round(stepValue, 1, MidpointRounding.AwayFromZero);
        else
            stepValue = Math.Round(stepValue, MidpointRounding.AwayFromZero);
        return stepValue;
    }
    /// <summary>
    /// The rule isn't parsed here; one icon with the trigger name as tooltip stands in for the
    /// threshold markers.
    /// </summary>
    private void DrawProfi()
    {
        System.Web.UI.HtmlControls.HtmlGenericControl divProfi = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
        divProfi.Attributes["class"] = "profiTrigger";
        divProfi.Attributes["Title"] = this.Trigger.DisplayName + ": " + Resources.Resource.ASSISTANT_MSG_SECTION_CREATED_IN_PROFESSIONAL_MODE;


        System.Web.UI.WebControls.Image profiIcon = new System.Web.UI.WebControls.Image()
        {
            ImageUrl = "~/Theme/Symbols/Assistant/False40x40.png",
            ToolTip = this.Trigger.DisplayName + ": " + Resources.Resource.ASSISTANT_MSG_SECTION_CREATED_IN_PROFESSIONAL_MODE

        };
        profiIcon.Attributes["style"] = "z-index:250;position:absolute;top:40%;left:5px;";

        divProfi.Controls.Add(profiIcon);

        this.PlaceHolderIcons.Controls.Add(divProfi);
    }

    /// <summary>
    /// Adds two markers, upper first then lower; a side without a comparison gets a disabled icon,
    /// and its panel gets the tmi-diamond and clickMe classes.
    /// </summary>
    private void DrawTime( string value)
    {
        System.Web.UI.HtmlControls.HtmlGenericControl divHolder;
        System.Web.UI.HtmlControls.HtmlGenericControl divIcon;
        Regex upRegex =  new Regex(@"(?i)value\s*>");
        Regex downRegex = new Regex(@"(?i)value\s*<");
        // Matching is case-insensitive, so "VALUE>" and "value >" both count.
        if (upRegex.IsMatch(value.ToLower()))
        {
            // Takes the optional minus sign and digits that follow "value >"; the rule is script
            // text, so its decimal point is read (and written back) in the invariant culture.
            Regex upvalueRegex = new Regex(@"(?i)(?<=value\s*>)\s*[-]{0,1}\d*.?\d*");
            String upValue = upvalueRegex.Match(value.ToLower()).Value;
            float floatUpValue = float.Parse(upValue, CultureInfo.InvariantCulture);
            this.ValueUpThreshold.Value = floatUpValue.ToString("F", CultureInfo.InvariantCulture);
            // Percent of the scale from the bottom: with MinValue -20, MaxValue 50 and threshold
            // 15, (35 * 100) / 70 = 50, giving top:50%; a threshold of 50 gives top:0%.
            float holderPosition = (floatUpValue - this.MinValue)*100 / this.Range;
            divHolder = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divIcon = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divHolder.Attributes["class"] = "iconHolder";
            divIcon.Attributes["class"] = "icon icon-greenUp tmi-diamond";
            divHolder.Attributes["style"] = "top:" + (100 - holderPosition) + "%;color:white;";
            
            System.Web.UI.WebControls.Label lbText = new System.Web.UI.WebControls.Label()
            {
                Text = floatUpValue.ToString("G4"),
                CssClass = "triggerLabel",
            };
            
            divHolder.Controls.Add(lbText);
            divHolder.Controls.Add(divIcon);
            this.PlaceHolderIcons.Controls.Add(divHolder);
        }
        else
        {
            divHolder = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divIcon = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divHolder.Attributes["class"] = "iconHolder";
            divIcon.Attributes["class"] = "icon icon-greenUp Disabled";
            this.upperLimitPanel.CssClass += " tmi-diamond";
            // Without an upper threshold the placeholder sits at the top of the scale, as the
            // lower one sits at the bottom.
            divHolder.Attributes["style"] = "top:" + 0 + "%;color:white;";
            System.Web.UI.WebControls.Label lbText = new System.Web.UI.WebControls.Label()
            {
                Text = "",
                CssClass = "triggerLabel",
            };
            divIcon.Controls.Add(lbText);
            divHolder.Controls.Add(divIcon);
            this.PlaceHolderIcons.Controls.Add(divHolder);
            this.upperLimitPanel.CssClass += " clickMe";
        }
        if (downRegex.IsMatch(value.ToLower()))
        {
            Regex downvalueRegex = new Regex(@"(?i)(?<=value\s*<)\s*[-]{0,1}\d*.?\d*");
            String downValue = downvalueRegex.Match(value.ToLower()).Value;

            float floatDownValue = float.Parse(downValue, CultureInfo.InvariantCulture);
            this.ValueDownThreshold.Value = floatDownValue.ToString("F", CultureInfo.InvariantCulture);
            float holderPosition = (floatDownValue - this.MinValue)*100/this.Range;
            
            divHolder = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divIcon = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divHolder.Attributes["class"] = "iconHolder";
            divIcon.Attributes["class"] = "icon icon-redDown tmi-diamond";
            divHolder.Attributes["style"] = "top:" + (100 - holderPosition) + "%;color:white;";

            System.Web.UI.WebControls.Label lbText = new System.Web.UI.WebControls.Label()
            {
                Text = floatDownValue.ToString("G4"),
                CssClass = "triggerLabel Down"
            };
            divHolder.Controls.Add(lbText);
            divHolder.Controls.Add(divIcon);
            this.PlaceHolderIcons.Controls.Add(divHolder);
        }
        else
        {
            divHolder = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divIcon = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            divHolder.Attributes["class"] = "iconHolder";
            divIcon.Attributes["class"] = "icon icon-redDown Disabled";
            this.LowerDisPanel.CssClass += " tmi-diamond";
            divHolder.Attributes["style"] = "top:" + 100 + "%;color:white;";
            System.Web.UI.WebControls.Label lbText = new System.Web.UI.WebControls.Label()
            {
                Text = "",
                CssClass = "triggerLabel Down"
            };
            divIcon.Controls.Add(lbText);
            divHolder.Controls.Add(divIcon);
            this.PlaceHolderIcons.Controls.Add(divHolder);
            this.LowerDisPanel.CssClass += " clickMe";
        }
    }

    /// <summary>
    /// Save runs first so Trigger.Rule matches the hidden fields before the frame navigates away.
    /// </summary>
    protected void ConfigButton_OnClick(Object sender, EventArgs e)
    {
        Save();
        string home = @"../Assistants/SetMeteo/ConfigMeteoTrigger.aspx";

        home += "?entryname=" + Visi2Helper.UrlEncode(this.MeteoEntryName);
        home += "&trigger=" + Visi2Helper.UrlEncode(this.Trigger.EntryName);
        // BackAds is the return address: the meteo config page reopened on this entry with
        // GoToTrigger set, carrying along the BackAds this page received.
        home += "&BackAds=" + Visi2Helper.UrlEncode(PopUpInfo.Get(PopUpType.Meteo).ConfigPage + "?entryname=" + Visi2Helper.UrlEncode(this.MeteoEntryName) + "&GoToTrigger=YesPlease&&BackAds=" + this.Request.QueryString["BackAds"]);

        // The URL is JavaScript-string-encoded because it is embedded in a quoted script literal.
        ScriptManager.RegisterStartupScript(this.Page, this.GetType(), string.Empty,
            "top.setUrlOfCurrentIframe('" + HttpUtility.JavaScriptStringEncode(home) + "');",
            true);
    }

    /// <summary>
    /// Only simple mode rewrites the rule, so professional-mode rules stay as they are. A side is
    /// written when its hidden field parses as a number and isn't "999"; up "30" with down "5"
    /// gives "Value &gt; 30 OR Value &lt; 5", down "5" alone gives "Value &lt;5", and neither gives
    /// an empty rule.
    /// </summary>
    public void Save()
    {
        if (IsSimpleMode)
        {
            string value = string.Empty;
            value += (!(!IsThresholdValue(this.ValueUpThreshold.Value) || this.ValueUpThreshold.Value == "999")
                ? "Value > " + this.ValueUpThreshold.Value
                : "");
            value += (!(!IsThresholdValue(this.ValueDownThreshold.Value) || this.ValueDownThreshold.Value == "999")
                ? (!String.IsNullOrWhiteSpace((value)) ? (" OR Value < " + this.ValueDownThreshold.Value) : "Value <" + this.ValueDownThreshold.Value)
                : "");
            this.Trigger.Rule = value;
        }
    }

    /// <summary>
    /// Accepts an optionally signed decimal with surrounding spaces in the invariant or the current
    /// culture, so "-12.5" passes either way; thousands separators and exponents are refused.
    /// </summary>
    private static bool IsThresholdValue(string text)
    {
        if (String.IsNullOrEmpty(text))
            return false;
        const NumberStyles style = NumberStyles.AllowLeadingWhite | NumberStyles.AllowTrailingWhite
            | NumberStyles.AllowLeadingSign | NumberStyles.AllowDecimalPoint;
        float parsed;
        return float.TryParse(text, style, CultureInfo.InvariantCulture, out parsed)
            || float.TryParse(text, style, CultureInfo.CurrentCulture, out parsed);
    }
}
