/*
 * Renders a configurable button by turning its string properties into inline CSS and attributes on
 * the `bootbtn`, `iconDiv`, `spanDiv` and `TextLabel` elements during `Page_Load`. `Height`,
 * `Color`, `IconColor` and `TextSize` get defaults and are written back normalized, so after load
 * they hold values such as "30" or "#4F5D65". `ConvertColor` maps named colors to hex and prefixes
 * bare 3- or 6-digit hex strings with "#". The public `Set*` and `Append*` methods change
 * attributes directly; the button's style is rebuilt on each load.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Text.RegularExpressions;
using HouseBaseData;

public class UserControls_BootstrapButton : System.Web.UI.UserControl
{
    protected HtmlGenericControl iconDiv;
    protected Label TextLabel;
    protected HtmlGenericControl spanDiv;
    protected HtmlGenericControl bootbtn;

    /// <summary>
    /// Matches exactly 3 or 6 hex digits in any case, with no leading "#": "abc" and "4F5D65"
    /// match, "abcd" and "#abc" do not.
    /// </summary>
    static Regex htmlColorRegex = new Regex(@"^([0-9a-f]{3}){1,2}$", RegexOptions.IgnoreCase | RegexOptions.Compiled);

    public string Color { get; set; }
    public string Height { get; set; }
    public string Width { get; set; }

    public string ClientClick { get; set; }

    public string Icon { get; set; }


    public string IconY { get; set; }
    public string IconX { get; set; }
    public string IconSize { get; set; }
    public string IconColor { get; set; }


    public string Text { get; set; }


    public string TextY { get; set; }
    public string TextX { get; set; }
    public string TextSize { get; set; }
    public string TextColor { get; set; }


    public string Border { get; set; }
    public string BorderRadius { get; set; }
    public bool IsDisabled { get; set; }

    public void SetIcon(string icon)
    {
        // Replaces the whole class; `Page_Load` later appends `Icon` unless the class already
        // contains it.
        iconDiv.Attributes["class"] = "iconDiv " + icon;
    }

    public void SetAttribute(string attribute, string value)
    {
        bootbtn.Attributes[attribute] = value;
    }

    public void AppendToAttribute(string attribute, string value)
    {
        // If the attribute was absent, the result starts with a space, for example " active".
        bootbtn.Attributes[attribute] = bootbtn.Attributes[attribute] + " " + value;
    }

    public void AppendToIconDivAttribute(string attribute, string value)
    {
        // Same behavior as `AppendToAttribute`, but on the icon element.
        iconDiv.Attributes[attribute] = iconDiv.Attributes[attribute] + " " + value;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Height = !String.IsNullOrWhiteSpace(Height) ? Height : "30";
        Color = ConvertColor(Color);

        // `ClientClick` "doIt()" becomes "doIt();return false;", and null gives just "return
        // false;", so the element's default click action is always suppressed.
        bootbtn.Attributes["onclick"] = ClientClick + ((ClientClick != null && !ClientClick.EndsWith(";")) ? ";" : String.Empty) + "return false;";
        // The style is built from the properties on every request; on a postback the one kept in
        // view state would be appended to again (Mono refuses a style naming a key twice).
        bootbtn.Attributes.Remove("style");

        if (Color.Equals("transparent", StringComparison.CurrentCultureIgnoreCase))
        {
            bootbtn.Attributes["style"] = bootbtn.Attributes["style"] + "background-color:" + Color + ";";
        }
        else
        {
            bootbtn.Attributes["style"] = bootbtn.Attributes["style"] + "background-color:" + Color + ";";
        }
        // With Height "40" and Width "100", this adds "Height:40px; max-width:100px;
        // min-width:100px; ", which pins the width when one is given.
        bootbtn.Attributes["style"] = bootbtn.Attributes["style"] + "Height:" + Height + "px; " + (!String.IsNullOrWhiteSpace(Width) ? "max-width:" + Width + "px; min-width:" + Width + "px; " : "");

        if (!String.IsNullOrWhiteSpace(Border))
        {
            bootbtn.Attributes["style"] = bootbtn.Attributes["style"] + ";border: " + Border;
        }
        if (!String.IsNullOrWhiteSpace(BorderRadius))
        {
            bootbtn.Attributes["style"] = bootbtn.Attributes["style"] + ";border-radius: " + BorderRadius;
        }

        if (!String.IsNullOrWhiteSpace(Icon))
        {
            if (String.IsNullOrWhiteSpace(iconDiv.Attributes["class"]))
            {
                iconDiv.Attributes["class"] = Icon;
            }
            else
            {
                // `Contains` is a substring test on the whole class string.
                if (!iconDiv.Attributes["class"].Contains(Icon))
                {
                    iconDiv.Attributes["class"] = iconDiv.Attributes["class"] + " " + Icon;
                }
            }
        }
        // The icon defaults to white: "fff" becomes "#fff" through `ConvertColor`.
        if (String.IsNullOrWhiteSpace(IconColor))
        {
            IconColor = "fff";
        }
        IconColor = ConvertColor(IconColor);
        iconDiv.Attributes["style"] = "color:" + IconColor + ";";

        // Any explicit icon coordinate switches to absolute positioning; without one, a
        // line-height equal to the button height centers the icon vertically.
        if (!String.IsNullOrWhiteSpace(IconY) || !String.IsNullOrWhiteSpace(IconX))
        {
            iconDiv.Attributes["style"] = iconDiv.Attributes["style"] + "position:absolute;";
        }
        else
        {
            iconDiv.Attributes["style"] = iconDiv.Attributes["style"] + "line-height:" + Height + "px; ";
        }

        if (!String.IsNullOrWhiteSpace(IconY))
        {
            iconDiv.Attributes["style"] = iconDiv.Attributes["style"] + "top:" + IconY + "px;";
        }
        else if (!String.IsNullOrWhiteSpace(IconX))
        {
            iconDiv.Attributes["style"] = iconDiv.Attributes["style"] + "line-height:" + Height + "px;";
        }
        if (!String.IsNullOrWhiteSpace(IconX))
        {
            iconDiv.Attributes["style"] = iconDiv.Attributes["style"] + "left:" + IconX + "px;";
        }
        else if (!String.IsNullOrWhiteSpace(IconY) && String.IsNullOrWhiteSpace(IconX))
        {
            iconDiv.Attributes["style"] = iconDiv.Attributes["style"] + "left:50%;transform: translate(-50%, 0);";
        }

        if (!String.IsNullOrWhiteSpace(IconSize))
        {
            iconDiv.Attributes["style"] = iconDiv.Attributes["style"] + "font-size:" + IconSize + "px;";
        }

        // Runs before the font size is set, so for empty text the hiding style set by `SetText` is
        // overwritten by the font-size style.
        SetText(Text);

        if (String.IsNullOrWhiteSpace(TextSize))
        {
            TextSize = "16";
        }
        TextLabel.Attributes["style"] = "font-size:" + TextSize + "px";

        // Text follows the icon's rules: `TextY` makes it absolute, and without `TextY` the
        // line-height centers it vertically. `TextX` sets the left offset, and `TextY` alone
        // centers it horizontally.
        if (!String.IsNullOrWhiteSpace(TextY))
        {
            spanDiv.Attributes["style"] = "position:absolute;top:" + TextY + "px;";
        }
        else
        {
            spanDiv.Attributes["style"] = "line-height:" + Height + "px;";
        }
        if (!String.IsNullOrWhiteSpace(TextX))
        {
            spanDiv.Attributes["style"] = spanDiv.Attributes["style"] + "position:absolute;left:" + TextX + "px;";
        }
        else if (!String.IsNullOrWhiteSpace(TextY) && String.IsNullOrWhiteSpace(TextX))
        {
            spanDiv.Attributes["style"] = spanDiv.Attributes["style"] + "left:50%;transform: translate(-50%, 0);";
        }
        // Unlike the icon, text gets no default color here.
        if (!String.IsNullOrWhiteSpace(TextColor))
        {
            spanDiv.Attributes["style"] = spanDiv.Attributes["style"] + "color:" + ConvertColor(TextColor);
        }

        // Comes last so it overrides the `onclick` built from `ClientClick`.
        if (IsDisabled)
        {
            bootbtn.Attributes["style"] = bootbtn.Attributes["style"] + ";cursor: not-allowed;";
            bootbtn.Attributes["onclick"] = "return false;";
        }
    }
    public void SetText(string text)
    {
        // Empty or null text leaves the label's text unchanged and hides the label by giving it
        // zero size and opacity.
        if (!String.IsNullOrEmpty(text))
        {
            // The text passes through `Visi2Helper.UrlEncode` and then `UrlDecode` before it is
            // assigned.
            TextLabel.Text = Visi2Helper.UrlEncode(text);
            TextLabel.Text = Visi2Helper.UrlDecode(TextLabel.Text);
        }
        else
        {
            TextLabel.Attributes["style"] = "opacity:0;width:0px;height:0px";
        }
    }

    /// <summary>
    /// Null or empty input gives the default "4F5D65", which becomes "#4F5D65". Named colors are
    /// matched case-insensitively through `ToLower`. Any other value is kept as given, so
    /// "transparent" stays as it is and "fff" becomes "#fff".
    /// </summary>
    private string ConvertColor(string c, string defaultColor="4F5D65")
    {
        string retVal;

        if (String.IsNullOrEmpty(c))
        {
            retVal = defaultColor;
        }
        else
        {
            switch (c.ToLower())
            {
                case "blue":
                    retVal = GlobalParameters.DefaultBlueColorAsHex;
                    break;
                case "red":
                    retVal = GlobalParameters.DefaultRedColorAsHex;
                    break;
                case "darkred":
                case "reddark":
                    retVal = GlobalParameters.DefaultRedDarkColorAsHex;
                    break;
                case "green":
                    retVal = GlobalParameters.DefaultGreenColorAsHex;
                    break;
                case "darkgreen":
                case "greendark":
                    retVal = GlobalParameters.DefaultGreenDarkColorAsHex;
                    break;
                case "alien":
                    retVal = "BFFF2F";
                    break;
                case "black":
                    retVal = "000";
                    break;
                case "gray":
                    retVal = "4F5D65";
                    break;
                default:
                    retVal = c;
                    break;
            }
        }
        // Configured `GlobalParameters` hex values get the "#" only if they are bare 3- or 6-digit
        // hex.
        if (htmlColorRegex.Match(retVal).Success)
        {
            retVal = "#" + retVal;
        }
        return retVal;
    }
}
