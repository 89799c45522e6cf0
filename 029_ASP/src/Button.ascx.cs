/*
 * Renders a configurable image button whose picture comes from a server-side image generator page,
 * with size, text, symbol, colors and pressed state all encoded into that page's query string.
 * Page_Load normalizes the color properties and copies the tooltip and client handlers onto the
 * inner ImageButton. For Normal, Press and Scroll types it then adds script that swaps the image
 * to a pressed variant on mouse or touch down and back on up or leave. For Blink it registers a
 * startup script that alternates between a normal URL and a blink-colored URL. The URL builders
 * nest: GetImageUrl adds the pressed flag to GetImageUrlWithoutPress, which adds colors to
 * GetImageUrlWithoutColorAndPress.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using HouseBaseData;

public class UserControls_Button : System.Web.UI.UserControl
{
    /// <summary>
    /// Symbols starting with this prefix are used as icon-font CSS classes rather than image files.
    /// GetSymbolPath returns null for them, so they never reach the generator URL, and
    /// UpdateSymbolUrl draws them with the SpanIcon overlay instead.
    /// </summary>
    private const string TrueMinimalisticIconsPrefix = "tmi-";

    /// <summary>
    /// Canonical type names. The Type getter maps any casing of these to the constant, so a markup
    /// value of "press" still compares equal to TypePress in Page_Load.
    /// </summary>
    public const string TypeNormal = "Normal";
    public const string TypeBlink = "Blink";
    public const string TypePress = "Press";
    public const string TypeScroll = "Scroll";

    protected ImageButton ImageButton;
    protected HtmlGenericControl SpanIconI;
    protected HtmlGenericControl SpanIcon;
    protected HtmlGenericControl ButtonContainerSpan;

    protected void Page_Load(object sender, EventArgs e)
    {
        var helper = new Visi2Helper(Request);

        // After this, color is never empty. Null or empty becomes the default "4F5D65", and a name
        // such as "green" becomes its hex value from GlobalParameters.
        color = ConvertColor(color);

        if (String.IsNullOrEmpty(opaque))
            opaque = "100";

        if (Type == TypePress)
        {
            // Only for Press buttons does an empty pressColor fall back to the default blue hex
            // instead of being left empty.
            pressColor = ConvertColor(pressColor, GlobalParameters.DefaultBlueColorAsHex);
        }

        // These colors are converted only when set. Empty ones stay empty and are then left out of
        // the generator URL rather than replaced by the default gray.
        if (!String.IsNullOrEmpty(symbolColor)) symbolColor = ConvertColor(symbolColor);
        if (!String.IsNullOrEmpty(textColor)) textColor = ConvertColor(textColor);
        if (!String.IsNullOrEmpty(pressColor)) pressColor = ConvertColor(pressColor);
        if (!String.IsNullOrEmpty(pressTextColor)) pressTextColor = ConvertColor(pressTextColor);
        if (!String.IsNullOrEmpty(blinkColor)) blinkColor = ConvertColor(blinkColor);
        if (!String.IsNullOrEmpty(blinkTextColor)) blinkTextColor = ConvertColor(blinkTextColor);

        if (!String.IsNullOrEmpty(tooltip) &&
            !helper.IsSimpleTouchPanel()) // if we are on simple touchpanel use no overlaying tooltip
        {
            ImageButton.ToolTip = tooltip;
        }
        // The caller's handlers are attached here first. For Normal, Press and Scroll types, the
        // down, up and out handlers are overwritten below with the same text followed by an image
        // swap, so only onmouseover keeps its plain form in every type.
        if (!String.IsNullOrEmpty(OnMouseOver))
        {
            ImageButton.Attributes["onmouseover"] = OnMouseOver;
        }
        if (!String.IsNullOrEmpty(onMouseDown))
        {
            ImageButton.Attributes["onmousedown"] = OnMouseDown;
        }
        if (!String.IsNullOrEmpty(OnMouseUp))
        {
            ImageButton.Attributes["onmouseup"] = OnMouseUp;
        }
        if (!String.IsNullOrEmpty(OnMouseOut))
        {
            ImageButton.Attributes["onmouseout"] = OnMouseOut;
        }
        if (!String.IsNullOrEmpty(OnClientClick))
        {
            ImageButton.OnClientClick = OnClientClick;
        }

        if (Type == TypeNormal || Type == TypePress || Type == TypeScroll)
        {
            // The pressed source is built from GetImageUrlWithoutPress plus "&Pressed=1", because
            // GetImageUrl already ends with its own Pressed parameter. The touch events repeat the
            // mouse events so touch panels get the same swap.
            ImageButton.Attributes["onmousedown"] = OnMouseDown + @"this.src = '" + GetImageUrlWithoutPress() + "&Pressed=1';";
            ImageButton.Attributes["ontouchstart"] = OnMouseDown + @"this.src = '" + GetImageUrlWithoutPress() + "&Pressed=1';";

            // Leave and release restore GetImageUrl, which reflects the current Pressed property,
            // so a button that is pressed returns to its pressed image. The Pressed setter
            // rebuilds the mouse versions of these handlers when the state changes.
            ImageButton.Attributes["onmouseout"] = OnMouseOut + @"this.src = '" + GetImageUrl() + "';";
            ImageButton.Attributes["ontouchleave"] = OnMouseOut + @"this.src = '" + GetImageUrl() + "';";

            ImageButton.Attributes["onmouseup"] = OnMouseUp + @"this.src = '" + GetImageUrl() + "';";
            ImageButton.Attributes["ontouchend"] = OnMouseUp + @"this.src = '" + GetImageUrl() + "';";
        }
        else
        if (Type == TypeBlink)
        {
            // Blink buttons get no hover or press swaps. Passing false keeps any cursor:pointer in
            // the style.
            SetMouseEventsToEmpty(false);

            // Blink normal image with blink color

            string normalImageUrl = GetImageUrl() ?? "";
            // Both Color and PressColor use the blink colors, so the blink frame looks the same
            // whatever the press state.
            string blinkImageUrl = GetImageUrlWithoutColorAndPress() + "&Color=" + BlinkColor + 
                "&TextColor=" + BlinkTextColor + "&PressColor=" + BlinkColor + 
                "&PressTextColor=" + BlinkTextColor;

            // The blink frame carries the same pressed flag that GetImageUrl puts on the normal
            // frame, so the two alternating images agree on the press state.
            blinkImageUrl += pressed ? "&Pressed=1" : "&Pressed=0";

            string jsCmd;
            // A zero or negative interval, which the SimpleMode setter forces, registers unblink
            // for this element instead of initblink.
            if (BlinkInterval > 0)
            {
                jsCmd = "initblink('" + normalImageUrl + "', '" + blinkImageUrl + "', '" + ImageButton.ClientID + "', " + BlinkInterval + ");\n";
            }
            else
            {
                jsCmd = "unblink('" + ImageButton.ClientID + "');\n";
            }

            // UniqueID as the script key gives each button instance its own startup script when a
            // page holds several buttons.
            ScriptManager.RegisterStartupScript(this, GetType(), UniqueID, jsCmd, true);
        }

        // Runs after the type-specific branches so that simple mode also removes the mouse
        // handlers just added, along with cursor:pointer.
        if (SimpleMode == true)
        {
            SetMouseEventsToEmpty(true);
        }

        // Regenerates ImageUrl and the overlay now that the colors are normalized, so the initial
        // src matches the URLs embedded in the handlers.
        UpdateSymbolUrl();

        // add some simple mode functionality
        if (Type == TypePress && SimpleMode)
        {
            // In simple mode, Press buttons toggle on the client through toggleButtons, then
            // return true so the default click action still runs.
            ImageButton.OnClientClick = OnClientClick + ";toggleButtons('" + ImageButton.ClientID + "'); return true;";
        }
    }

    /// <summary>
    /// Removes only the four mouse attributes; touch attributes set in Page_Load stay. With
    /// changeStyle it also deletes the exact substring "cursor:pointer" (no space) from the inline
    /// style.
    /// </summary>
    private void SetMouseEventsToEmpty(bool changeStyle)
    {
        // Empty javascript events
        ImageButton.Attributes.Remove("onmouseover");
        ImageButton.Attributes.Remove("onmousedown");
        ImageButton.Attributes.Remove("onmouseup");
        ImageButton.Attributes.Remove("onmouseout");

        if (changeStyle && 
            !String.IsNullOrEmpty(ImageButton.Attributes["style"]) && 
            ImageButton.Attributes["style"].Contains("cursor:pointer"))
        {
            ImageButton.Attributes["style"] = ImageButton.Attributes["style"].Replace("cursor:pointer", string.Empty);
        }
    }

    /// <summary>
    /// Call this method if the current button has been changed (for instance in a ondocumentready jquery call), so that the javascript events are correct
    /// </summary>
    public void UpdateImageUrl()
    {
        // The URL embeds the current Pressed state, so call this after changing properties that
        // feed the generator URL.
        this.ImageButton.ImageUrl = GetImageUrl();
    }

    /// <summary>
    /// Always refreshes ImageUrl and the container size; the overlay styling applies only to "tmi-"
    /// symbols. Each style attribute is first assigned and then appended to, so repeated calls
    /// rebuild it rather than accumulate.
    /// </summary>
    public void UpdateSymbolUrl()
    {
        UpdateImageUrl();

        if (!String.IsNullOrEmpty(symbol) && symbol.StartsWith(TrueMinimalisticIconsPrefix))
        {
            SpanIcon.Attributes["style"] = "position:absolute;cursor:pointer;display:inline-block;";
            SpanIcon.Attributes["style"] += "width:" + Width + "px;height:" + Height + "px;";
            SpanIcon.Attributes["style"] += "left:0px;top:0px;";

            // The overlay is absolutely positioned over the whole image and would capture pointer
            // events. Each event is therefore re-fired through jQuery on the element with class
            // altavio-image-button under the same parent, which keeps image swaps and clicks
            // working.
            SpanIcon.Attributes["onclick"] = "$('.altavio-image-button', $(this).parent()).click();";

            SpanIcon.Attributes["onmousedown"] = "$('.altavio-image-button', $(this).parent()).mousedown();";
            SpanIcon.Attributes["onmouseup"] = "$('.altavio-image-button', $(this).parent()).mouseup();";
            SpanIcon.Attributes["onmouseout"] = "$('.altavio-image-button', $(this).parent()).mouseout();";
            SpanIcon.Attributes["onmouseover"] = "$('.altavio-image-button', $(this).parent()).mouseover();";

            var visi2Helper = new Visi2Helper(Request);
            if (!String.IsNullOrEmpty(tooltip) && !visi2Helper.IsSimpleTouchPanel())
            {
                SpanIcon.Attributes["title"] = tooltip;
            }

            // The symbol name itself becomes the CSS class of the inner element, selecting the
            // icon-font glyph.
            SpanIconI.Attributes["class"] = symbol;
            SpanIconI.Attributes["style"] = "position:relative;";
            SpanIconI.Attributes["style"] += "font-size:" + SymbolSize + "px;";
            if (!string.IsNullOrWhiteSpace(symbolColor))
            {
                SpanIconI.Attributes["style"] += "color:#" + ConvertColor(symbolColor) + ";";
            }

            // Int32.MinValue means unset. Without an X the glyph is centered by text-align.
            // Without a Y, a line-height equal to Height centers it vertically; for example,
            // Height 50 gives "line-height:50px;".
            if (symbolX != Int32.MinValue)
            {
                SpanIconI.Attributes["style"] += "left:" + symbolX + "px;";
            }
            else
            {
                SpanIcon.Attributes["style"] += "text-align:center;";
            }

            if (symbolY != Int32.MinValue)
            {
                SpanIconI.Attributes["style"] += "top:" + symbolY + "px;";
            }
            else
            {
                SpanIcon.Attributes["style"] += "line-height:" + Height + "px;";
            }
        }

        // The container's relative positioning is what the overlay's absolute left:0px;top:0px is
        // measured from.
        ButtonContainerSpan.Attributes["style"] = "position: relative; display: inline-block;";
        ButtonContainerSpan.Attributes["style"] += "width:" + Width + "px;height:" + Height + "px;";
    }

    /// <summary>
    /// The returned URL ends with the press flag; for example, Pressed true appends
    /// "&amp;Pressed=1" and false appends "&amp;Pressed=0".
    /// </summary>
    public string GetImageUrl()
    {
        var url = GetImageUrlWithoutPress();

        if (pressed)
        {
            url += "&Pressed=1";
        }
        else
        {
            url += "&Pressed=0";
        }

        return url;
    }

    protected string GetImageUrlWithoutPress()
    {
        var url = GetImageUrlWithoutColorAndPress();
        // Colors pass through ConvertColor again, so named colors set after Page_Load still become
        // hex. Text colors are included only when there is text.
        if (!String.IsNullOrEmpty(color)) url += "&Color=" + ConvertColor(color);
        if (!String.IsNullOrEmpty(pressColor)) url += "&PressColor=" + ConvertColor(pressColor);
        if (!String.IsNullOrEmpty(text) && !String.IsNullOrEmpty(textColor)) url += "&TextColor=" + ConvertColor(textColor);
        if (!String.IsNullOrEmpty(text) && !String.IsNullOrEmpty(pressTextColor)) url += "&PressTextColor=" + ConvertColor(pressTextColor);
        return url;
    }

    protected string GetImageUrlWithoutColorAndPress()
    {
        // Only Scroll, compared case-insensitively on the raw field, selects "scrollbutton"; every
        // other type, including Blink and Press, uses "Type=button".
        string type = "Type=button";
        if (this.type.ToLower() == TypeScroll.ToLower()) type = "Type=scrollbutton";

        // Text
        var url = "/Visi2/UserControls/ControlImageGenerator.aspx?"
            + type
            + "&W=" + Width
            + "&H=" + Height
            + "&Opaque=" + Opaque
            + (!String.IsNullOrEmpty(text) ?
                "&Text=" + Visi2Helper.UrlEncode(this.text)
                        + "&TextOpal=" + TextOpaque
                        + "&TextAlign=" + TextAlign
                        + "&TextSize=" + TextSize
                        + "&TextFont=" + TextFont
                    : "");
        // Text and symbol offsets are appended only when set (not Int32.MinValue), whether or not
        // any text or symbol is present.
        if (TextX != Int32.MinValue)
        {
            url += "&TextX=" + TextX;
        }
        if (TextY != Int32.MinValue)
        {
            url += "&TextY=" + TextY;
        }

        // Symbol
        var symbolPath = GetSymbolPath();
        // The symbol parameters are added only when GetSymbolPath resolved something, so "tmi-"
        // and unknown symbols produce a plain button image.
        if (!String.IsNullOrEmpty(symbolPath))
        {
            url += "&Symbol=" + symbolPath + "&SymbolOpaque=" + SymbolOpaque + "&SymbolSize=" + SymbolSize;
        }
        if (SymbolX != Int32.MinValue)
        {
            url += "&SymbolX=" + SymbolX;
        }
        if (SymbolY != Int32.MinValue)
        {
            url += "&SymbolY=" + SymbolY;
        }

        if (!CPPS.YesOrNoAdvanced(Application)) url += "&CPPS=0";

        url += "&rev=7.0.0";

        return url;
    }

    /// <summary>
    /// Resolution order: an empty symbol gives null. A "tmi-" symbol gives null because the overlay
    /// draws it. A file found at the given virtual path or under /Visi2/Theme/Symbols/ returns the
    /// name unencoded. Otherwise the SmartIconHelper path is returned URL-encoded, or null if none
    /// is found.
    /// </summary>
    private string GetSymbolPath()
    {
        if (String.IsNullOrEmpty(Symbol)) return null;

        if (Symbol.StartsWith(TrueMinimalisticIconsPrefix))
        {
            return null;
        }

        if (File.Exists(Server.MapPath(Symbol)) || File.Exists(Server.MapPath("/Visi2/Theme/Symbols/" + Symbol)))
        {
            return Symbol;
        }

        // Try to load image from altavio house
        var iconPath = SmartIconHelper.GetIconFullPath(symbol);

        if (!String.IsNullOrEmpty(iconPath))
        {
            return Visi2Helper.UrlEncode(iconPath);
        }

        return null;
    }

    private string type = TypeNormal;
    /// <summary>
    /// Known names in any casing come back as the canonical constant. Unknown values are returned
    /// unchanged, so they match no branch in Page_Load and get neither press nor blink behavior.
    /// </summary>
    public string Type
    {
        get
        {
            if (!String.IsNullOrEmpty(type))
            {
                if (type.ToLower() == TypeNormal.ToLower()) return TypeNormal;
                if (type.ToLower() == TypeBlink.ToLower()) return TypeBlink;
                if (type.ToLower() == TypePress.ToLower()) return TypePress;
                if (type.ToLower() == TypeScroll.ToLower()) return TypeScroll;
            }

            return type;
        }
        set
        {
            type = value;
        }
    }

    private int width = 50;
    public int Width
    {
        get { return width; }
        set { width = value; }
    }

    private int height = 50;
    public int Height
    {
        get { return height; }
        set { height = value; }
    }

    private string color;
    public string Color
    {
        get { return color; }
        set { color = value; }
    }

    private string text = String.Empty;
    public string Text
    {
        get { return text; }
        set { text = value; }
    }

    private string textColor = "FFFFFF";
    public string TextColor
    {
        get { return textColor; }
        set { textColor = value; }
    }

    private string opaque = "100";
    public string Opaque
    {
        get { return opaque; }
        set { opaque = value; }
    }

    private string symbol = String.Empty;
    public string Symbol
    {
        get { return symbol; }
        set { symbol = value; }
    }

    /// <summary>
    /// Int32.MinValue is the "not set" sentinel for all position fields; set values go into the
    /// generator URL and the overlay style.
    /// </summary>
    private Int32 symbolX = Int32.MinValue;
    public Int32 SymbolX
    {
        get { return symbolX; }
        set { symbolX = value; }
    }

    private Int32 symbolY = Int32.MinValue;
    public Int32 SymbolY
    {
        get { return symbolY; }
        set { symbolY = value; }
    }

    private Int32 symbolSize = 20;
    public Int32 SymbolSize
    {
        get { return symbolSize; }
        set { symbolSize = value; }
    }

    private string symbolColor = String.Empty;
    public string SymbolColor
    {
        get { return symbolColor; }
        set { symbolColor = value; }
    }

    private Int32 symbolOpaque = 255;
    public Int32 SymbolOpaque
    {
        get { return symbolOpaque; }
        set { symbolOpaque = value; }
    }

    private string textAlign = String.Empty;
    public string TextAlign
    {
        get { return textAlign; }
        set { textAlign = value; }
    }

    private string textSize = "16";
    public string TextSize
    {
        get { return textSize; }
        set { textSize = value; }
    }

    private string textOpaque = String.Empty;
    public string TextOpaque
    {
        get { return textOpaque; }
        set { textOpaque = value; }
    }

    private string textFont = String.Empty;
    public string TextFont
    {
        get { return textFont; }
        set { textFont = value; }
    }

    private Int32 textX = Int32.MinValue;
    public Int32 TextX
    {
        get { return textX; }
        set { textX = value; }
    }

    private Int32 textY = Int32.MinValue;
    public Int32 TextY
    {
        get { return textY; }
        set { textY = value; }
    }

    private string blinkColor = String.Empty;
    private string blinkTextColor = String.Empty;

    private bool pressed;
    /// <summary>
    /// Changing the state rebuilds the release and leave handlers so they restore the new state's
    /// image, and it updates ImageUrl at once. The handlers are skipped in simple mode because that
    /// mode removes them.
    /// </summary>
    public bool Pressed
    {
        get { return pressed; }
        set
        {
            pressed = value;

            // update on mouse out
            if (!_simpleMode)
            {
                this.ImageButton.Attributes["onmouseout"] = OnMouseOut +
                                                            @"this.src = '" + GetImageUrl() + "';";

                this.ImageButton.Attributes["onmouseup"] = OnMouseUp +
                                                           @"this.src = '" + GetImageUrl() + "';";
            }

            UpdateImageUrl();
        }
    }

    private string pressColor;
    public string PressColor
    {
        get { return pressColor; }
        set { pressColor = value; }
    }

    private string pressTextColor;
    public string PressTextColor
    {
        get { return pressTextColor; }
        set { pressTextColor = value; }
    }

    public string BlinkColor
    {
        get { return blinkColor; }
        set { blinkColor = value; }
    }

    public string BlinkTextColor
    {
        get { return blinkTextColor; }
        set { blinkTextColor = value; }
    }

    private Int32 blinkInterval;
    public Int32 BlinkInterval
    {
        get { return blinkInterval; }
        set { blinkInterval = value; }
    }

    private string tooltip;
    public string Tooltip
    {
        get { return tooltip; }
        set { tooltip = value; }
    }

    private string onClientClick = string.Empty;
    public string OnClientClick
    {
        get
        {
            return onClientClick;
        }
        set
        {
            onClientClick = value;
        }
    }

    private string onMouseOver = String.Empty;
    public string OnMouseOver
    {
        get { return onMouseOver; }
        set { onMouseOver = value; }
    }

    private string onMouseUp = String.Empty;
    public string OnMouseUp
    {
        get { return onMouseUp; }
        set { onMouseUp = value; }
    }

    private string onMouseDown = String.Empty;
    public string OnMouseDown
    {
        get { return onMouseDown; }
        set { onMouseDown = value; }
    }

    private string onMouseOut = String.Empty;
    public string OnMouseOut
    {
        get { return onMouseOut; }
        set { onMouseOut = value; }
    }

    /// <summary>
    /// Has no backing field; it reads and writes the inner ImageButton directly.
    /// </summary>
    public bool CausesValidation
    {
        set
        {
            ImageButton.CausesValidation = value;
        }
        get
        {
            return ImageButton.CausesValidation;
        }
    }

    bool _simpleMode = false;
    public bool SimpleMode
    {
        get
        {
            return _simpleMode;
        }
        set
        {
            // Setting true strips the mouse handlers and cursor and zeroes BlinkInterval, so a
            // Blink button registers unblink in Page_Load; it also refreshes the image. Setting
            // false restores nothing immediately.
            _simpleMode = value;

            if (value)
            {// remove all writing events
                SetMouseEventsToEmpty(true);

                // Blinking not allowed
                BlinkInterval = 0;

                UpdateImageUrl();
            }
        }
    }

    public ImageButton GetImageButton()
    {
        return ImageButton;
    }

    public event EventHandler Click;

    public void ImageClick(Object sender, EventArgs e)
    {
        // The event is raised with ButtonContainerSpan as the sender, not this control or the
        // ImageButton.
        if (Click != null) Click(ButtonContainerSpan, e);
    }

    /// <summary>
    /// Visibility is expressed through the inline style, so the control still renders. The setter
    /// replaces the whole style attribute, including any cursor:pointer.
    /// </summary>
    public override bool Visible
    {
        get
        {
            return !GetImageButton().Attributes["style"].Contains("display:none");
        }
        set
        {
            GetImageButton().Attributes["style"] = value ? "" : "display:none";
        }
    }

    /// <summary>
    /// For example, "DarkRed" lowercases to "darkred" and returns DefaultRedDarkColorAsHex.
    /// "FF0000" matches no case and is returned unchanged, and null or empty returns defaultColor.
    /// </summary>
    private string ConvertColor(string c, string defaultColor = "4F5D65")
    {
        if (String.IsNullOrEmpty(c))
        {
            return defaultColor;
        }

        switch (c.ToLower())
        {
            case "blue":
                return GlobalParameters.DefaultBlueColorAsHex;
            case "red":
                return GlobalParameters.DefaultRedColorAsHex;
            case "darkred":
            case "reddark":
                return GlobalParameters.DefaultRedDarkColorAsHex;
            case "green":
                return GlobalParameters.DefaultGreenColorAsHex;
            case "darkgreen":
            case "greendark":
                return GlobalParameters.DefaultGreenDarkColorAsHex;

            default:
                return c;
        }
    }

    new protected DefaultProfile Profile
    {
        get { return (DefaultProfile)base.Context.Profile; }
    }

    new protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)HttpContext.Current.ApplicationInstance; }
    }
}
