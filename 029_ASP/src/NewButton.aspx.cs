/*
 * Renders a configurable button as nested divs whose size, colors, text and icon are written into
 * data- attributes and inline styles for client script, with a hidden server Button carrying the
 * postback. The generated usercontrols_newbutton_ascx subclass builds the control tree in
 * FrameworkInitialize, assigns the protected control fields and seeds DivMain with default data-
 * values. Properties set by the host page are kept in private fields and read through getters that
 * supply defaults. Page_Load then reads those getters and overwrites the seeded attributes. A
 * click on the hidden Button reaches HiddenButton_OnClick, which re-raises the public Click event.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;

public class UserControls_NewButton : UserControl
        {
    /// <summary>
    /// Of these values, only TypePress is compared in the shown code; a case-insensitive match
    /// turns on toggle mode.
    /// </summary>
    public const string TypeNormal = "Normal";
    public const string TypeBlink = "Blink";
    public const string TypePress = "Press";
    public const string TypeScroll = "Scroll";

    /// <summary>
    /// These fields are assigned by the generated subclass while it builds the tree, so they stay
    /// null until FrameworkInitialize has run, and members that touch them expect that order.
    /// </summary>
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivBgL;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivBgR;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonBC;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonTL;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonTC;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonTR;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonBL;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonBR;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButton;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ButtonIcon;
    protected System.Web.UI.WebControls.Literal LiteralText;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ContentText;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonContent;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivMain;
    protected System.Web.UI.WebControls.Button ImageButton;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Button;


    #region Private Attr

    /// <summary>
    /// These fields hold the raw values set by the host page. The getters below add defaults or a
    /// '#' prefix, so output should come from the properties rather than these fields.
    /// </summary>
    private string _type;
    private bool _simpleMode;
    private bool _pressed;
    private int _width;
    private int _height;
    private int _borderRadius;
    private string _text;
    private string _color;
    private string _pressColor;
    private string _textColor;
    private string _textSize;
    private string _textAlign;
    private string _pressTextColor;
    private string _style;
    private string _onClientClick;
    private string _tooltip;
    private string _opaque;
    private string _symbol;
    private int _symbolX;
    private int _symbolY;
    private int _symbolOpaque;
    private string _textOpaque;
    private string _textFont;
    private int _textX;
    private int _textY;
    private string _blinkColor;
    private string _blinkTextColor;
    private int _blinkInterval;
    private string _onMouseUp = string.Empty;
    private string _onMouseDown = string.Empty;

    #region Public Profile Properties

    /// <summary>
    /// Casts the request's profile and application objects to this site's types; the cast throws
    /// InvalidCastException if the runtime types differ.
    /// </summary>
    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)this.Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    #endregion

    #endregion

    #region Log Page Load

    /// <summary>
    /// Runs after the tree is built and after declarative properties are assigned, so the getters
    /// see the host's values. Each write here replaces a default seeded by the generated subclass.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        DivMain.Attributes["data-height"] = Height + string.Empty;
        DivMain.Attributes["data-width"] = Width + string.Empty;
        DivMain.Attributes["data-borderColor"] = Color;
        DivMain.Attributes["data-glowColor"] = PressColor;
        DivMain.Attributes["data-activeBorderColor"] = PressColor;

        // Toggle mode applies when SimpleMode is set or Type equals TypePress ignoring case, e.g.
        // "press". data-isPressed is then written as "true" or "false".
        if (_simpleMode || (!String.IsNullOrEmpty(_type) && _type.ToLower().Equals(TypePress.ToLower())))
        {
            DivMain.Attributes["data-toggle"] = "true";
            DivMain.Attributes["data-isPressed"] = Pressed.ToString().ToLower();
        }

        if (!String.IsNullOrEmpty(Symbol))
        {
            // A symbol with the tmi- prefix becomes an icon class and hides the text; any other
            // symbol is appended to the text instead.
            if (Symbol.StartsWith("tmi-"))
            {
                DivMain.Attributes["data-showIcon"] = "true";
                DivMain.Attributes["data-iconSize"] = "17";
                DivMain.Attributes["data-showText"] = "false";
                ButtonIcon.Attributes["class"] = "ButtonIcon icon " + Symbol;
                
           
            }
            else
            {
                // Coordinates are added only when one of them is positive. For example, Text "Go",
                // Symbol "A", SymbolX 3 and SymbolY 0 give "Go", a newline, then "A (x:3,y:0)",
                // with TextSize forced to 8 and MultiLineText becoming "true".
                string text=String.Empty;
                text += Symbol;

                if (SymbolX > 0 || SymbolY > 0)
                {
                    text = text + " (x:" + SymbolX + ",y:" + SymbolY + ")";
                }

                if (!String.IsNullOrEmpty(Text))
                {
                    Text += Environment.NewLine;
                }

                Text += text;
                TextSize = "8";
                ContentText.Attributes["style"] = "white-space:nowrap;";
            }
        }

        // These writes must follow the symbol branch, which can change Text and TextSize.
        LiteralText.Text = Text;
        DivMain.Attributes["data-textColor"] = TextColor;
        DivMain.Attributes["data-textSize"] = TextSize;
        DivMain.Attributes["data-multilineText"] = MultiLineText;

        // Only non-empty values are copied, so an unset property leaves the hidden button's
        // OnClientClick and the container's style untouched.
        if (!String.IsNullOrEmpty(_onClientClick))
        {
            ImageButton.OnClientClick = _onClientClick;
        }
        if (!String.IsNullOrEmpty(_style))
        {
            Button.Attributes["style"] = _style;
        }
        // ScriptManager emits a script registered with the same type and key only once, so several
        // buttons on one page produce a single initButtons() call.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "initButtons", "initButtons();", true);
    }

    /// <summary>
    /// Sizes the nested divs from Width, Height and BorderRadius. For example, Width 120, Height 40
    /// and radius 20 give an inner DivButton of 108x28 with radius 15, corner divs of 15px, centre
    /// strips 14px high with 16px backgrounds, and content of 96x25.
    /// </summary>
    private void InitButtonDimensions()
    {
        DivMain.Attributes["style"] = "height:" + Height + "px;width:" + Width + "px;border-radius:" + BorderRadius + "px;margin:0px";

        DivBgL.Attributes["style"] = "width:" + this.BorderRadius + "px;height:" + this.Height + "px;background-size:auto " + this.BorderRadius +
                                     "px";
        DivBgR.Attributes["style"] = "width:" + this.BorderRadius + "px;height:" + this.Height + "px;background-size:auto " + this.BorderRadius +
                                     "px";

        DivButton.Attributes["style"] = "width:" + (this.Width - 12) + "px;height:" + (this.Height - 12) + "px;border-radius:" + (this.BorderRadius - 5) +
                                        "px;";

        string botonStyle = "width:" + (BorderRadius - 5) + "px;height:" + (BorderRadius - 5) + "px;background-size:" + (BorderRadius - 5) + "px";
        DivButtonTL.Attributes["style"] = botonStyle;
        DivButtonTR.Attributes["style"] = botonStyle;
        DivButtonBL.Attributes["style"] = botonStyle;
        DivButtonBR.Attributes["style"] = botonStyle;
        string bcStyle = "height:" + (BorderRadius - 6) + "px;background-size:" + (BorderRadius - 4) + "px";
        DivButtonBC.Attributes["style"] = bcStyle;
        DivButtonTC.Attributes["style"] = bcStyle;

        DivButtonContent.Attributes["style"] = "height:" + (this.Height - 15) + "px;width:" + (this.Width - 24) + "px;border-radius:" + (this.BorderRadius - 5) +
                                               "px;";
    }

    #endregion

    #region Public Properties

    public string Type
    {
        get { return _type; }
        set
        {
            _type = value;

          
        }
    }

    public bool SimpleMode
    {
        get { return _simpleMode; }
        set { _simpleMode = value; }
    }

    /// <summary>
    /// The setter writes the attribute at once, so it expects DivMain to exist; Page_Load writes it
    /// again in toggle mode.
    /// </summary>
    public bool Pressed
    {
        get { return _pressed; }
        set
        {
            _pressed = value;
            DivMain.Attributes["data-isPressed"] = Pressed.ToString().ToLower();
        }
    }

    /// <summary>
    /// Zero or negative values fall back to 50 pixels, and Height works the same way.
    /// </summary>
    public int Width
    {
        get { return _width > 0 ? _width : 50; }
        set { _width = value; }
    }

    public int Height
    {
        get { return _height > 0 ? _height : 50; }
        set { _height = value; }
    }

    /// <summary>
    /// Non-positive values become 20, and values above half of Height are cut to Height/2, e.g.
    /// Height 30 gives 15. The result is stored back into the field, so a later, larger Height does
    /// not raise it again.
    /// </summary>
    public int BorderRadius
    {
        get
        {
            if (_borderRadius <= 0)
                _borderRadius = 20;
            if (_borderRadius > Height / 2)
                _borderRadius = Height / 2;

            return _borderRadius;
        }
        set { _borderRadius = value; }
    }

    /// <summary>
    /// Each read runs the stored text through HBNode.UrlDecode and then
    /// Visi2Helper.ConvertReplaceCharToCRLF, so the returned value can differ from the value set.
    /// Page_Load's += writes that processed value back into the field.
    /// </summary>
    public string Text
    {
        get { return Visi2Helper.ConvertReplaceCharToCRLF(HBNode.UrlDecode(_text)); }
        set { _text = value; }
    }

    /// <summary>
    /// Yields the lowercase strings "true" or "false" for data-multilineText; it is "true" only
    /// when Text contains Environment.NewLine.
    /// </summary>
    string MultiLineText
    {
        get { return (!String.IsNullOrEmpty(Text) && Text.Contains(Environment.NewLine)).ToString().ToLower(); }
    }

    #region Helpers

    /// <summary>
    /// Colors are stored without '#': "FF0000" reads as "#FF0000", and an empty value reads as
    /// "transparent".
    /// </summary>
    public string Color
    {
        get { return String.IsNullOrEmpty(_color) ? "transparent" : "#" + _color; }
        set { _color = value; }
    }

    public string TextColor
    {
        get { return String.IsNullOrEmpty(_textColor) ? "#FFFFFF" : "#" + _textColor; }
        set { _textColor = value; }
    }

    /// <summary>
    /// An unset press color falls back to GlobalParameters.DefaultBlueColorAsHex with '#'
    /// prepended, while PressTextColor falls back to TextColor.
    /// </summary>
    public string PressColor
    {
        get { return String.IsNullOrEmpty(_pressColor) ? "#" + GlobalParameters.DefaultBlueColorAsHex : "#" + _pressColor; }
        set { _pressColor = value; }
    }

    public string PressTextColor
    {
        get { return String.IsNullOrEmpty(_pressTextColor) ? TextColor : "#" + _pressTextColor; }
        set { _pressTextColor = value; }
    }

    /// <summary>
    /// Defaults to 35% of Height, truncated; e.g. Height 50 gives "17" and Height 40 gives "14".
    /// </summary>
    public string TextSize
    {
        get
        {
            int middleHeight = (int)(Height * 0.35);

            return String.IsNullOrEmpty(_textSize) ? (middleHeight + string.Empty) : _textSize;
        }
        set { _textSize = value; }
    }

    /// <summary>
    /// OnClientClock is a direct event for the ImageButton to set the command to be excecuted from the client
    /// </summary>
    public string OnClientClick
    {
        get { return _onClientClick; }
        set
        {
            _onClientClick = value;

        }
    }

    public string OnMouseUp
    {
        get { return _onMouseUp; }
        set { _onMouseUp = value; }
    }

    public string OnMouseDown
    {
        get { return _onMouseDown; }
        set
        {
            _onMouseDown = value;
        }
    }

    public string style
    {
        get { return _style; }
        set
        {
            _style = value;

        
        }
    }

    public string Tooltip
    {
        get { return _tooltip; }
        set { _tooltip = value; }
    }
    #endregion

    #endregion

    #region Controls Events

    /// <summary>
    /// Re-raises Click with the container div Button as sender, not the hidden button; with no
    /// subscribers, nothing happens.
    /// </summary>
    protected void HiddenButton_OnClick(object sender, EventArgs e)
    {
        if (Click != null)
            Click(Button, e);
    }
    public Button GetImageButton()
    {
      
        return ImageButton;
    }
    
    public void UpdateImageUrl()
    {
    }

    #endregion

    #region Public Properties

    /// <summary>
    /// Forwards straight to the hidden button, so it works only once ImageButton has been created.
    /// </summary>
    public Boolean CausesValidation
    {
        get { return ImageButton.CausesValidation; }
        set { ImageButton.CausesValidation = value; }
    }

    public event EventHandler Click;


    public string TextAlign
    {
        get { return _textAlign; }
        set { _textAlign = value; }
    }

    public string Opaque
    {
        get { return _opaque; }
        set { _opaque = value; }
    }

    public string Symbol
    {
        get { return _symbol; }
        set { _symbol = value; }
    }

    public int SymbolX
    {
        get { return _symbolX; }
        set { _symbolX = value; }
    }

    public int SymbolY
    {
        get { return _symbolY; }
        set { _symbolY = value; }
    }

    public int SymbolOpaque
    {
        get { return _symbolOpaque; }
        set { _symbolOpaque = value; }
    }

    public string TextOpaque
    {
        get { return _textOpaque; }
        set { _textOpaque = value; }
    }

    public string TextFont
    {
        get { return _textFont; }
        set { _textFont = value; }
    }

    public int TextX
    {
        get { return _textX; }
        set { _textX = value; }
    }

    public int TextY
    {
        get { return _textY; }
        set { _textY = value; }
    }

    public string BlinkColor
    {
        get { return _blinkColor; }
        set { _blinkColor = value; }
    }

    public string BlinkTextColor
    {
        get { return _blinkTextColor; }
        set { _blinkTextColor = value; }
    }

    public int BlinkInterval
    {
        get { return _blinkInterval; }
        set { _blinkInterval = value; }
    }

    #endregion
}
