/*
 * Renders an image button whose picture comes from CircuitWebClientNative.aspx, which receives
 * every visual setting as query-string parameters built from this control's properties. Page_Load
 * fills in missing colors from the panel parameters, attaches client-side mouse handlers that swap
 * the image src between URLs, registers a startup script for Blink buttons, and then sets the
 * final image URL. The URL is built in three layers: GetImageUrlWithoutColorAndPress adds size,
 * text and symbol, GetImageUrlWithoutPress adds the colors, and GetImageUrl adds the Press flag.
 * The Pressed and SimpleMode setters rewrite handlers and the image at once, so they touch
 * ImageButton directly. Server clicks reach callers through the Click event.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Button : System.Web.UI.UserControl
{
    /// <summary>
    /// Raised by ImageClick with the inner button's sender and arguments; nothing happens when no
    /// handler is attached.
    /// </summary>
    public event EventHandler Click;

    /// <summary>
    /// The Type getter matches these names case-insensitively and returns this exact spelling, so
    /// Page_Load can compare with Equals.
    /// </summary>
    public const string TypeNormal = "Normal";
    public const string TypeBlink = "Blink";
    public const string TypePress = "Press";
    public const string TypeScroll = "Scroll";

    /// <summary>
    /// Holds the raw value as assigned; read it through Type to get the normalized spelling.
    /// </summary>
    private string _Type = TypeNormal;
    private int _Width = 50;
    private int _Height = 50;
    /// <summary>
    /// Color and Opaque stay null until set or until Page_Load fills them with panel defaults
    /// ("#87CEEB" and "50").
    /// </summary>
    private string _Color;
    private string _Opaque;
    private string _Symbol = string.Empty;
    private int _SymbolOpaque = 255;
    private string _Text = string.Empty;
    private string _TextColor = string.Empty;
    private string _TextAlign = string.Empty;
    private string _TextSize = string.Empty;
    private string _TextOpaque = string.Empty;
    private string _TextFont = string.Empty;
    private int _TextX;
    private int _TextY;
    /// <summary>
    /// Chooses the Press suffix in GetImageUrl: true appends Press=1, false appends Press=2.
    /// </summary>
    private bool _Pressed;
    private string _PressColor;
    private string _PressTextColor;
    private string _Tooltip;
    private string _BlinkColor = string.Empty;
    private string _BlinkTextColor = string.Empty;
    /// <summary>
    /// A value of zero or less makes a Blink button set its image once instead of calling the
    /// interval script.
    /// </summary>
    private int _BlinkInterval;
    private bool _SimpleMode;
    private string _OnMouseUp = string.Empty;
    private string _OnMouseDown = string.Empty;
    private string _OnMouseOver = string.Empty;
    private string _OnMouseOut = string.Empty;
    private string _OnClientClick = string.Empty;

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper helper = new Visi2Helper(Request);

        // Get color and opaque from the panel parameters if not set already
        if (String.IsNullOrEmpty(_Color))
        {
            _Color = helper.GetPanelParameter("Color", "#87CEEB"); 
        }
        if (String.IsNullOrEmpty(_Opaque))
        {
            _Opaque = helper.GetPanelParameter("Opaque", "50");
        }
        // Only Press buttons get a default press color; other types keep it null, so
        // GetImageUrlWithoutPress leaves PressColor out of the URL.
        if (Type.Equals(TypePress) && String.IsNullOrEmpty(_PressColor))
        {
            _PressColor = helper.GetPanelParameter("PressColor", "grey");
        }

        // Set the button tooltip if specified (not for Simple Touch Panel)
        if (!String.IsNullOrEmpty(_Tooltip) && !helper.IsSimpleTouchPanel())
        {
            ImageButton.ToolTip = _Tooltip;
        }

        // Add the javascript mouse and click handlers if they exist
        if (!String.IsNullOrEmpty(_OnMouseOver))
        {
            ImageButton.Attributes["onmouseover"] = _OnMouseOver;
        }
        if (!String.IsNullOrEmpty(_OnMouseDown))
        {
            ImageButton.Attributes["onmousedown"] = _OnMouseDown;
        }
        if (!String.IsNullOrEmpty(_OnMouseUp))
        {
            ImageButton.Attributes["onmouseup"] = _OnMouseUp;
        }
        if (!String.IsNullOrEmpty(_OnMouseOut))
        {
            ImageButton.Attributes["onmouseout"] = _OnMouseOut;
        }
        if (!String.IsNullOrEmpty(_OnClientClick))
        {
            ImageButton.OnClientClick = _OnClientClick;
        }

        // Add mousedown, mouseup and mouseout events for button type Normal, Press and Scroll
        if (Type.Equals(TypeNormal) || Type.Equals(TypePress) || Type.Equals(TypeScroll))
        {
            // While held down the src drops the Press parameter; on mouseout or mouseup it returns
            // to the full URL with the current Press state.
            ImageButton.Attributes["onmousedown"] = OnMouseDown + ";document.getElementById('" + ImageButton.ClientID + "').src='"
                                                     + GetImageUrlWithoutPress() + "';";
            ImageButton.Attributes["onmouseout"] = OnMouseOut + ";document.getElementById('" + ImageButton.ClientID + "').src='"
                                                    + GetImageUrl() + "';";
            ImageButton.Attributes["onmouseup"] = OnMouseUp + ";document.getElementById('" + ImageButton.ClientID + "').src='"
                                                  + GetImageUrl() + "';";
        }
        else if (Type.Equals(TypeBlink))
        {
            // Blink buttons take none of the mouse handlers; the image URL is set before it is
            // captured for the script.
            RemoveEvents(false);
            UpdateImageUrl();
            
            string currentImageUrl = "'" + GetImageUrl();
            // The alternate image uses BlinkColor and BlinkTextColor for both the normal and the
            // press colors, and keeps the same Press value as the current image.
            string pressImageUrl = "'" + GetImageUrlWithoutColorAndPress() + "&Color=" + BlinkColor + "&TextColor=" 
                                                             + BlinkTextColor + "&PressColor=" + BlinkColor + "&PressTextColor=" + BlinkTextColor;
            pressImageUrl += _Pressed ? "&Press=1" : "&Press=2";

            string renderTimerScript;
            if (BlinkInterval > 0)
            {
                renderTimerScript = "interval" + currentImageUrl + ", interval" + pressImageUrl + ", '" + ImageButton.ClientID + "'," + BlinkInterval + ")";
            }
            else
            {
                renderTimerScript = "document.getElementById('" + ImageButton.ClientID + "').src = " + currentImageUrl + "';";
            }

            // Keyed by UniqueID, so each button instance registers its own startup script; true
            // makes the script manager add the script tags.
            ScriptManager.RegisterStartupScript(this,GetType(),UniqueID,renderTimerScript,true);
        }

        // If instructed (for test scripts) remove events so the button appears constantly pressed
        if (SimpleMode)
        {
            // Runs after the handlers were attached above, so simple mode wins over every type.
            RemoveEvents(true);
        }

        // Rebuilt here because the defaults filled in above may have changed the colors.
        UpdateImageUrl();

        // Remove javascript to update server for Scroll buttons in simple mode so you can call button.Click yourself
        if (Type.Equals(TypeScroll) && SimpleMode)
        {
            // Runs the caller's client script, clears the element's onclick and returns false, so
            // the browser does not post back.
            ImageButton.OnClientClick = OnClientClick + ";document.getElementById('" + ImageButton.ClientID + "').onclick =null;return false;";
        }
    }

    /// <summary>
    /// Removes all the events from the button (used for Blink and Scroll buttons which manipulate the js events)
    /// </summary>
    /// <param name="simpleDefeat">If true checks if each event contains "simple". This prevents Simple mode 
    /// from removing all the events</param>
    private void RemoveEvents(bool simpleDefeat)
    {
        // Removes handler attributes only; properties such as ImageUrl and ToolTip stay as they
        // are.
        ImageButton.Attributes.Remove("onmousedown");
        ImageButton.Attributes.Remove("onmouseout");
        ImageButton.Attributes.Remove("onmouseup");
        ImageButton.Attributes.Remove("onclick");

        if (simpleDefeat && !String.IsNullOrEmpty(ImageButton.Attributes["onclick"]) && ImageButton.Attributes["onclick"].Contains("simple"))
        {
            ImageButton.Attributes["onclick"] = ImageButton.Attributes["onclick"].Replace(";simple;", string.Empty);
        }
    }

    public void UpdateImageUrl()
    {
        // Called from the Pressed and SimpleMode setters as well as Page_Load, so the image always
        // follows the latest state.
        ImageButton.ImageUrl = GetImageUrl();
    }

    protected string GetImageUrl()
    {
        // Example: an unpressed Normal button of 50 by 50 with Opaque "50", Color "#87CEEB" and no
        // text gives
        // CircuitWebClientNative.aspx?Type=Button&Main=1&Width=50&Height=50&Opaque=50&Color=#87CEEB&Press=2,
        // plus Maintenance=1 when that flag applies.
        string url = GetImageUrlWithoutPress();

        if (_Pressed)
        {
            url += "&Press=1";
        }
        else
        {
            url += "&Press=2";
        }
        return url;
    }

    protected string GetImageUrlWithoutPress()
    {
        string url = GetImageUrlWithoutColorAndPress();

        if (!String.IsNullOrEmpty(_Color))
        {
            url = url + "&Color=" + _Color;
        }

        if (!String.IsNullOrEmpty(_PressColor))
        {
            url = url + "&PressColor=" + _PressColor;
        }

        // The text colors are added only when there is text to draw.
        if (!String.IsNullOrEmpty(_Text) && !String.IsNullOrEmpty(_TextColor))
        {
            url = url + "&TextColor=" + _TextColor;
        }

        if (!String.IsNullOrEmpty(_Text) && !String.IsNullOrEmpty(_PressTextColor))
        {
            url = url + "&PressTextColor=" + _PressTextColor;
        }

        return url;
    }

    protected string GetImageUrlWithoutColorAndPress()
    {
        string url = "CircuitWebClientNative.aspx?Type=Button&Main=1";

        // If scrolling then add the appropriate parameter    
        if (_Type.ToLower().Equals(TypeScroll.ToLower()))
        {
            url = "CircuitWebClientNative.aspx?Type=ScrollButton&Main=1";
        }

        // Add Width, Height, Opaque
        string parameters = url + "&Width=" + _Width + "&Height=" + _Height
                                          + "&Opaque=" + _Opaque;

        // Add Text if present
        if (!String.IsNullOrEmpty(_Text))
        {
            // When Text is set, every text parameter is appended, including the ones left empty.
            parameters = parameters + "&Text=" + _Text + "&TextX=" + _TextX
                                     + "&TextY=" + _TextY + "&TextOpaque=" + _TextOpaque
                                     + "&TextAlign=" + _TextAlign + "&TextSize=" + _TextSize +
                                     "&TextFont=" + _TextFont;
        }

        // Add Symbol if present
        if (!String.IsNullOrEmpty(_Symbol))
        {
            parameters = parameters + "&Symbol=" + _Symbol + "&SymbolOpaque=" + _SymbolOpaque;
        }

        // Apply maintenance mode if set
        if (!LORROLIO.YesOrNoAdvanced(Application))
        {
            parameters = parameters + "&Maintenance=1";
        }
        
        return parameters;
    }

    /// <summary>
    /// Unrecognized values are returned unchanged, so Page_Load attaches neither the
    /// Normal/Press/Scroll handlers nor the Blink script for them.
    /// </summary>
    public string Type
    {
        get
        {
            if (!String.IsNullOrEmpty(_Type))
            {
                if (_Type.ToLower().Equals(TypeBlink.ToLower()))
                {
                    return TypeBlink;
                }
                if (_Type.ToLower().Equals(TypePress.ToLower()))
                {
                    return TypePress;
                }
                if (_Type.ToLower().Equals(TypeScroll.ToLower()))
                {
                    return TypeScroll;
                }
                if (_Type.ToLower().Equals(TypeNormal.ToLower()))
                {
                    return TypeNormal;
                }
            }
            return _Type;
        }
        set { _Type = value; }
    }

    public int Width
    {
        get { return _Width; }
        set { _Width = value; }
    }

    public int Height
    {
        get { return _Height; }
        set { _Height = value; }
    }

    public string Color
    {
        get { return _Color; }
        set { _Color = value; }
    }

    public string Text
    {
        get { return _Text; }
        set { _Text = value; }
    }

    public string TextColor
    {
        get { return _TextColor; }
        set { _TextColor = value; }
    }

    public string Opaque
    {
        get { return _Opaque; }
        set { _Opaque = value; }
    }

    public string Symbol
    {
        get { return _Symbol; }
        set { _Symbol = value; }
    }

    public int SymbolOpaque
    {
        get { return _SymbolOpaque; }
        set { _SymbolOpaque = value; }
    }

    public string TextAlign
    {
        get { return _TextAlign; }
        set { _TextAlign = value; }
    }

    public string TextSize
    {
        get { return _TextSize; }
        set { _TextSize = value; }
    }

    public string TextOpaque
    {
        get { return _TextOpaque; }
        set { _TextOpaque = value; }
    }

    public string TextFont
    {
        get { return _TextFont; }
        set { _TextFont = value; }
    }

    public int TextX
    {
        get { return _TextX; }
        set { _TextX = value; }
    }

    public int TextY
    {
        get { return _TextY; }
        set { _TextY = value; }
    }

    /// <summary>
    /// Setting it rebuilds the mouseout and mouseup handlers so that releasing the button shows the
    /// new state; in simple mode the handlers stay removed.
    /// </summary>
    public bool Pressed
    {
        get { return _Pressed; }
        set {
            _Pressed = value;
            if (!_SimpleMode)
            {
                ImageButton.Attributes["onmouseout"] = OnMouseOut + ";document.getElementById('" + ImageButton.ClientID + "').src='"
                                                   + GetImageUrl() + "';";
                ImageButton.Attributes["onmouseup"] = OnMouseUp + ";document.getElementById('" + ImageButton.ClientID + "').src='"
                                              + GetImageUrl() + "';";
            }
            UpdateImageUrl();
        }
    }

    public string PressColor
    {
        get { return _PressColor; }
        set { _PressColor = value; }
    }

    public string PressTextColor
    {
        get { return _PressTextColor; }
        set { _PressTextColor = value; }
    }

    public string BlinkColor
    {
        get { return _BlinkColor; }
        set { _BlinkColor = value; }
    }

    public string BlinkTextColor
    {
        get { return _BlinkTextColor; }
        set { _BlinkTextColor = value; }
    }

    public int BlinkInterval
    {
        get { return _BlinkInterval; }
        set { _BlinkInterval = value; }
    }

    public string Tooltip
    {
        get { return _Tooltip; }
        set { _Tooltip = value; }
    }

    public string OnClientClick
    {
        get { return _OnClientClick; }
        set { _OnClientClick = value; }
    }

    public string OnMouseOver
    {
        get { return _OnMouseOver; }
        set { _OnMouseOver = value; }
    }

    public string OnMouseUp
    {
        get { return _OnMouseUp; }
        set { _OnMouseUp = value; }
    }

    public string OnMouseDown
    {
        get { return _OnMouseDown; }
        set { _OnMouseDown = value; }
    }

    public string OnMouseOut
    {
        get { return _OnMouseOut; }
        set { _OnMouseOut = value; }
    }

    public bool CausesValidation
    {
        get { return ImageButton.CausesValidation; }
        set { ImageButton.CausesValidation = value; }
    }

    /// <summary>
    /// Setting true strips the handlers, sets BlinkInterval to zero so a Blink button only assigns
    /// its image once, and refreshes the image; setting false does not bring the handlers back.
    /// </summary>
    public bool SimpleMode
    {
        get { return _SimpleMode; }
        set
        {
            _SimpleMode = value;
            if (value)
            {
                RemoveEvents(true);
                BlinkInterval = 0;
                UpdateImageUrl();
            }
        }

    }

    /// <summary>
    /// Gives callers the inner ImageButton so they can set what this control does not expose.
    /// </summary>
    public ImageButton GetImageButton()
    {
        return ImageButton;
    }

    /// <summary>
    /// Forwards a click on the inner button to subscribers of Click.
    /// </summary>
    public void ImageClick(Object sender, EventArgs e)
    {
        if (Click != null)
        {
            Click(sender, e);
        }
    }
}
