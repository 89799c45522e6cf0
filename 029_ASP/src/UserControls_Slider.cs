/*
 * Builds a slider control on the server: it turns its size, range and look settings into inline
 * styles, image-generator URLs and client script calls. The current value travels in the ActValue
 * hidden field. Page_Load rebuilds the styles, pushes that value to the client unless ButtonClick
 * caused the postback, and registers initSlider. A value assigned after Page_Load is pushed again
 * from OnPreRender. Postbacks from ButtonClick or OnTick are passed on to subscribers as the Click
 * event.
 */
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Web.Profile;
using System;
using System.Globalization;
using HouseBaseData;

public partial class UserControls_Slider : System.Web.UI.UserControl
{

    // Define the Click event handler
    public event EventHandler Click;

    /*
     *  public properties
     */
    public const string AlignmentLeftRight = "leftright";
    public const string AlignmentTopDown = "topdown";
    public const string AlignmentBottomUp = "bottomup";
    public const string TypeNormal = "slider";
    public const string TypeColorHue = "hue";
    public const string TypeColorSaturation = "saturation";
    public const string ButtonTypeEmpty = "empty";
    public const string ButtonTypeOnOff = "onoff";
    public const string ButtonTypePlusMinus = "plusminus";
    public const string OrientationLeft = "left";
    public const string OrientationRight = "right";
    public const string OrientationTop = "top";
    public const string OrientationBottom = "bottom";

    /// <summary>
    /// Alignment is compared case-sensitively, so only the exact strings "topdown" or "bottomup"
    /// make the slider vertical. Any other value, null included, gives the horizontal layout.
    /// </summary>
    private string alignment = AlignmentLeftRight;
    public string Alignment { get { return alignment; } set { alignment = value; } }
    public bool Vertical { get { return Alignment == AlignmentTopDown || Alignment == AlignmentBottomUp; } }

	private string type = TypeNormal;
    public string Type { get { return type; } set { type = value; } }
    /// <summary>
    /// Unlike Alignment, Type is matched ignoring case, so "Hue" also selects the hue slider.
    /// </summary>
    public bool IsColorSliderHue { get { return string.Equals(Type, TypeColorHue, StringComparison.CurrentCultureIgnoreCase); } }
    public bool IsColorSliderSaturation { get { return string.Equals(Type, TypeColorSaturation, StringComparison.CurrentCultureIgnoreCase); } }
    public bool IsColorSlider { get { return IsColorSliderHue || IsColorSliderSaturation; } }

    private string buttonType = ButtonTypePlusMinus;
    public string ButtonType { get { return buttonType; } set { buttonType = value; } }
	
    /// <summary>
    /// color, opaque and progressColor stay null until an image URL is built. GetImageUrl and
    /// GetImageUrlButton fill empty ones with defaults and store them here, so whichever runs first
    /// in a request fixes the values the other uses.
    /// </summary>
    private string color = null;
    public string Color { get { return color; } set { color = value; } }
	
    private string opaque = null;
    public string Opaque { get { return opaque; } set { opaque = value; } }
	
    private string progressColor = null;
    public string ProgressColor { get { return progressColor; } set { progressColor = value; } }
	
    private string tooltip = null;
    public string Tooltip { get { return tooltip; } set { tooltip = value; } }

	private int width = 300;
    public int Width { get { return width; } set { width = value; } }
	
    private int height = 50;
    public int Height { get { return height; } set { height = value; } }
    /// <summary>
    /// Thickness across the slider: Height when horizontal, Width when vertical.
    /// </summary>
    private int SliderHeight { get { return Vertical ? width : height; } }
    /// <summary>
    /// Track length left between the two end buttons. With the defaults (300x50, horizontal,
    /// plusminus), ButtonLength is 50, so 300 - 2*50 = 200 px.
    /// </summary>
    private int ProgressLength { get { return Vertical ? height - 2 * ButtonLength : width - 2 * ButtonLength; } }
    /// <summary>
    /// Buttons take the full thickness, or half of it for the empty type: 25 px by default, which
    /// leaves a 250 px track. ButtonType must not be null, since it is lowered before the
    /// comparison.
    /// </summary>
    private int ButtonLength { get { return buttonType.ToLower() == ButtonTypeEmpty ? (Vertical ? width / 2 : height / 2) : (Vertical ? width : height); } }
	
    /// <summary>
    /// MinVal, MaxVal and StepVal go into both the image URLs and the initSlider call, so the drawn
    /// scale and the client stepping share one range.
    /// </summary>
    private float minVal = 0;
    public float MinVal { get { return minVal; } set { minVal = value; } }
	
    private float maxVal = 255;
    public float MaxVal { get { return maxVal; } set { maxVal = value; } }
	
    private float stepVal = 10;
    public float StepVal { get { return stepVal; } set { stepVal = value; } }
	
    private int stepIntervalInMs = 300;
    public int StepIntervalInMs { get { return stepIntervalInMs; } set { stepIntervalInMs = value; } }
	
    private string unit = "%";
    public string Unit { get { return unit; } set { unit = value; } }
	
    private bool disableEvents = false;
    public bool DisableEvents { get { return disableEvents; } set { disableEvents = value; } }
	
    private bool disableProgressEvents = false;
    public bool DisableProgressEvents { get { return disableProgressEvents; } set { disableProgressEvents = value; } }

	private int postBackIntervalInMs = 250;
    public int PostBackIntervalInMs { get { return postBackIntervalInMs; } set { postBackIntervalInMs = value; } }
	
	private Random _random = new Random();
	
	public float ActualVal
	{
		// An empty field reads as 0. Parsing uses the current culture, as the setter's formatting
		// does; text that does not parse makes float.Parse throw.
		get { return !string.IsNullOrEmpty(ActValue.Value) ? float.Parse(ActValue.Value) : 0; }
		set
		{
			// The concatenation formats the float in the current culture, which is the text the
			// getter parses back.
			ActValue.Value = value + String.Empty;
			UpdateSlider();
			// A value set after Page_Load (by a click handler) is pushed to the client in OnPreRender.
			_valueSetAfterLoad = _loaded;
		}
	}

	/// <summary>
	/// _loaded turns true only at the end of Page_Load. A value set before that, for example from
	/// markup, leaves _valueSetAfterLoad false and is sent only by Page_Load's own script.
	/// </summary>
	private bool _loaded;
	private bool _valueSetAfterLoad;

	/*
     *  Page events
     */
    protected void Page_Load(Object sender, EventArgs e)
    {
        // Styles are rebuilt before any script is registered, so the button URL hidden fields that
        // GetInitScript reads already match the current alignment.
        UpdateSlider();
        System.Web.UI.Control postbackControl = Visi2Helper.GetPostBackControl(Page);
        // When the hidden ButtonClick caused the postback, no value is pushed here. Every other
        // request, including a first load with no postback control, registers setActValue with the
        // stored value.
        if (postbackControl == null || postbackControl.ClientID != ButtonClick.ClientID)
        {
            // The key carries the slider's ClientID, so each slider on a page gets its own call;
            // ScriptManager keeps only one script per type and key.
            System.Web.UI.ScriptManager.RegisterStartupScript(Page, Page.GetType(), "setActValue" + DivSlider.ClientID, "setActValue('" + DivSlider.ClientID + "', " + GetActValueScriptLiteral() + ");", true);
        }
        // Registered on the slider's box, so a partial answer brings it only where it draws the box
        // anew: run on a box left in place, it would bind the slider's clicks once more.
        System.Web.UI.ScriptManager.RegisterStartupScript(DivSlider, Page.GetType(), "initSlider" + DivSlider.ClientID, GetInitScript(), true);
        _loaded = true;
    }

    protected override void OnPreRender(EventArgs e)
    {
        base.OnPreRender(e);
        // Registered after the one of Page_Load, so the value a click handler set wins.
        if (_valueSetAfterLoad)
        {
            // A separate key keeps this call from being dropped as a duplicate of the one
            // Page_Load registered.
            System.Web.UI.ScriptManager.RegisterStartupScript(Page, Page.GetType(), "setActValueAfterLoad" + DivSlider.ClientID, "setActValue('" + DivSlider.ClientID + "', " + GetActValueScriptLiteral() + ");", true);
        }
    }

    /// <summary>
    /// Writes the stored value as a JavaScript number. "R" with the invariant culture gives
    /// round-trippable text with '.' as the decimal point, so 12.5 becomes "12.5" even where the
    /// culture writes "12,5". An empty or unparsable field yields an empty string, which leaves
    /// setActValue's second argument blank.
    /// </summary>
    private string GetActValueScriptLiteral()
    {
        float parsed;
        if (!string.IsNullOrEmpty(ActValue.Value) && float.TryParse(ActValue.Value, out parsed))
        {
            return parsed.ToString("R", CultureInfo.InvariantCulture);
        }
        return String.Empty;
    }

    private string GetInitScript()
    {
        // Placeholders 0 to 12 carry the client id, range, step, step interval, unit, alignment,
        // three flags, postback interval and the two button URLs. String values are quoted;
        // numbers and flags are not.
        string scriptTemplate = "initSlider('{0}',{1},{2},{3},{4},'{5}','{6}',{7},{8},{9},{10},'{11}','{12}');";
        // InvariantCulture keeps '.' in the floats. The flags are lowered because bool.ToString
        // gives "True"/"False", while JavaScript expects true/false.
        string script = String.Format(CultureInfo.InvariantCulture, scriptTemplate, DivSlider.ClientID, MinVal, MaxVal, StepVal, StepIntervalInMs, Unit, Alignment, IsColorSlider.ToString().ToLower(), HasClickEvent.ToString().ToLower(), HasProgressEvent.ToString().ToLower(), PostBackIntervalInMs, HiddenFieldLeftButtonUrl.Value, HiddenFieldRightButtonUrl.Value);
        return script;
    }

    /*
     * Buiding UI
     */

    public void UpdateSlider()
    {
        // Every style is first assigned with = and only then appended to. Repeated calls from
        // Page_Load, the ActualVal setter or UpdateImageUrl therefore rebuild the same styles
        // instead of piling them up.
        if (!Vertical)
        {
            // div container
            DivContainer.Attributes["style"] = "width:" + ProgressLength + "px"
                + ";height:" + SliderHeight + "px"
                + ";position:relative;";
            // The container shows the image drawn at MinVal, and the progress div on top of it
            // shows the image drawn at MaxVal.
            DivContainer.Attributes["style"] += "background-image: url('" + GetImageUrl(true) + "');";
            // div Progress
            DivProgress.Attributes["style"] = "position:absolute;";
            if (!IsColorSlider)
            {
                DivProgress.Attributes["style"] += "background-image: url('" + GetImageUrl(false) + "');";
            }
            else
            {
                // Color sliders get no progress image, only plain colors.
                DivProgress.Attributes["style"] += "color:red;background-color:black;";
            }
        }
        else
        {
            // div container
            DivContainer.Attributes["style"] = "width:" + SliderHeight + "px"
                + ";height:" + ProgressLength + "px"
                + ";position:relative;";
            DivContainer.Attributes["style"] += "background-image: url('" + GetImageUrl(true) + "');";
            // div Progress
            DivProgress.Attributes["style"] = "position:absolute;";
            if (!IsColorSlider)
            {
                DivProgress.Attributes["style"] += "background-image: url('" + GetImageUrl(false) + "');";
            }
            else
            {
                DivProgress.Attributes["style"] += "color:red;background-color:black;";
            }
        }
        // Icons are 30% of the thickness, truncated: 50 px gives 15 px.
        int iconSize = (int)(SliderHeight * 0.3);
        if (!Vertical)
        {
            // div button left
            DivLeftButton.Attributes["style"] = "width:" + ButtonLength + "px"
                + ";height:" + SliderHeight + "px"
                + ";display:inline-block"
                + ";margin-right:-4px;";
            // Only the horizontal branch sets track and buttons to inline-block; the vertical
            // branch sets no display.
            DivContainer.Attributes["style"] += "display:inline-block;margin-right: -5px;";
            // div button right
            DivRightButton.Attributes["style"] = "width:" + ButtonLength + "px"
                + ";height:" + SliderHeight + "px"
                + ";display:inline-block;";

            // The same two hidden fields hold left/right URLs here and top/bottom URLs in the
            // vertical branch, so the "Left" field always holds the first button's image.
            HiddenFieldLeftButtonUrl.Value = GetImageUrlButton(OrientationLeft);
            HiddenFieldRightButtonUrl.Value = GetImageUrlButton(OrientationRight);
            SpanLeftButtonIcon.Attributes["class"] = "tmi-chevron-left";
            SpanLeftButtonIcon.Attributes["style"] = "position:absolute;display:inline-block;text-align:center;line-height:" + SliderHeight + "px" + ";width:" + ButtonLength + "px;" + "color:rgba(255, 255, 255, 0.8);" + "font-size:" + iconSize + "px;";
            SpanRightButtonIcon.Attributes["class"] = "tmi-chevron-right";
            SpanRightButtonIcon.Attributes["style"] = "position:absolute;display:inline-block;text-align:center;line-height:" + SliderHeight + "px" + ";width:" + ButtonLength + "px;" + "color:rgba(255, 255, 255, 0.8);" + "font-size:" + iconSize + "px";
        }
        else
        {
            // div button left
            DivLeftButton.Attributes["style"] = "width:" + SliderHeight + "px"
                + ";height:" + ButtonLength + "px;";
            // div button right
            DivRightButton.Attributes["style"] = "width:" + SliderHeight + "px"
                + ";height:" + ButtonLength + "px;";

            HiddenFieldLeftButtonUrl.Value = GetImageUrlButton(OrientationTop);
            HiddenFieldRightButtonUrl.Value = GetImageUrlButton(OrientationBottom);
            SpanLeftButtonIcon.Attributes["class"] = "tmi-chevron-up";
            SpanLeftButtonIcon.Attributes["style"] = "position:absolute;display:inline-block;text-align:center;line-height:" + ButtonLength + "px" + ";width:" + SliderHeight + "px;" + "color:rgba(255, 255, 255, 0.8);" + "font-size:" + iconSize + "px";
            SpanRightButtonIcon.Attributes["class"] = "tmi-chevron-down";
            SpanRightButtonIcon.Attributes["style"] = "position:absolute;display:inline-block;text-align:center;line-height:" + ButtonLength + "px" + ";width:" + SliderHeight + "px;" + "color:rgba(255, 255, 255, 0.8);" + "font-size:" + iconSize + "px";
        }
        // The pointer cursor is shown only while events are enabled, the same DisableEvents test
        // that HasClickEvent and HasProgressEvent use.
        if (!DisableEvents)
        {
            DivContainer.Attributes["style"] += "cursor:pointer;";
            DivLeftButton.Attributes["style"] += "cursor:pointer;";
            DivRightButton.Attributes["style"] += "cursor:pointer;";
        }
        string divDisplayStyle = "position:absolute;";
        if (!Vertical)
        {
            divDisplayStyle += "line-height:" + SliderHeight + "px" + ";height:" + SliderHeight + "px" + ";width:" + ProgressLength + "px" + ";text-align:center;";
        }
        else
        {
            // The vertical display is a thickness-sized square, turned upright by
            // CalculateRotate90.
            divDisplayStyle += "line-height:" + SliderHeight + "px" + ";height:" + SliderHeight + "px" + ";width:" + SliderHeight + "px" + ";text-align:center;";
            divDisplayStyle += CalculateRotate90();
        }
        divDisplayStyle += "font-family:robotoregular;";
        // Font size is half the thickness: 50 px gives 25 px.
        divDisplayStyle += "font-size:" + (SliderHeight / 2) + "px;";
        divDisplayStyle += "font-weight:400;";
        divDisplayStyle += "color:rgba(255, 255, 255, 0.8);";
        DivDisplay.Attributes["style"] = divDisplayStyle;


    }

    /// <summary>
    /// Rotates the display 90 degrees about its top-left corner, which swings it left of its box.
    /// translateX by the thickness brings it back. margin-top centers it along the track: a 200 px
    /// track and 50 px thickness give (200 - 50) / 2 = 75 px.
    /// </summary>
    private string CalculateRotate90()
    {
        string transformVal = "translateX(" + SliderHeight + "px) rotate(90deg);";
        string transform = "" ;
        transform += "-webkit-transform: " + transformVal;
        transform += "-moz-transform: " + transformVal;
        transform += "-o-transform: " + transformVal;
        transform += "transform: " + transformVal;
        transform += "-webkit-transform-origin: 0 0;-moz-transform-origin: 0 0;-o-transform-origin: 0 0;transform-origin: 0 0;";
        // The -ms- entries switch the transform off and use vertical writing-mode instead; the
        // *-prefixed one is the same declaration in hack form.
        transform += "-ms-transform: none;-ms-transform-origin: none;-ms-writing-mode: tb-rl;*writing-mode: tb-rl;";
        int marginTop = (ProgressLength - SliderHeight) / 2;
        transform += "margin-top:" + marginTop + "px;";
        return transform;
    }

    /// <summary>
    /// UpdateImageUrl and UpdateImageUrlDelayed both just rebuild at once through UpdateSlider.
    /// </summary>
    public void UpdateImageUrl()
    {
        UpdateSlider();
    }

    public void UpdateImageUrlDelayed()
    {
        UpdateSlider();
    }

    /*
     * Button OnClick Event support
     */
    protected bool HasClickEvent { get { return !DisableEvents && Click != null; } }
    /// <summary>
    /// DivSlider's grandparent must be an UpdatePanel, or the cast throws. The panel is marked for
    /// update before Click is raised. Subscribers get Click whenever any are attached, whatever
    /// DisableEvents says; HasClickEvent only informs the client.
    /// </summary>
    protected void ButtonClick_OnClick(Object sender, EventArgs e)
    {
        // The click posts back to the button's update panel. Mono draws a panel being updated
        // into the writer of the nearest panel around it, so the slider's own panel (DivSlider's)
        // is updated with it: else, where a panel around the slider is updated as well (a scene
        // element's), Mono finds no writer for the button's panel.
        ((UpdatePanel)DivSlider.Parent.Parent).Update();
        if (Click != null)
        {
            // Raises the event
            Click(this, e);
        }
    }

    /*
     * Slider OnChange Event support
     */
    protected bool HasProgressEvent { get { return !DisableEvents && !disableProgressEvents; } }

    protected string GetImageUrl(bool isEmpty)
    {
        new Visi2Helper(Request);
        // Defaults are stored back into the fields, so the Color, Opaque and ProgressColor
        // properties used in the URL below are never empty.
        if (string.IsNullOrEmpty(color))
        {
            color = "4F5D65";
        }
        if (string.IsNullOrEmpty(opaque))
        {
            opaque = "80";
        }
        if (string.IsNullOrEmpty(progressColor))
        {
            progressColor = GlobalParameters.DefaultBlueColorAsHex;
        }
        // Hue and saturation sliders ask the generator for their own image types; every other Type
        // uses "slider".
        string imageGenType = TypeNormal;
        if (IsColorSliderHue)
        {
            imageGenType = "colorhue_slider";
        }
        else if (IsColorSliderSaturation)
        {
            imageGenType = "colorsaturation_slider";
        }
        // ActVal picks which end is drawn: isEmpty uses MinVal, otherwise MaxVal. With the
        // defaults, the container image shows 0 and the progress image shows 255. Only Unit is
        // URL-encoded.
        string url = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=" + imageGenType + "&Alignment=" + Alignment + "&W=" + ProgressLength + "&H=" + SliderHeight + "&Color=" + Color + "&Opaque=" + Opaque + "&ProgressColor=" + ProgressColor + "&MinVal=" + MinVal + "&MaxVal=" + MaxVal + "&StepVal=" + StepVal + "&Unit=" + Visi2Helper.UrlEncode(Unit) + "&ActVal=" + (isEmpty ? MinVal : MaxVal) + "&rev=7.0.0";
        // The CPPS=0 parameter is added only when CPPS.YesOrNoAdvanced returns false.
        if (!CPPS.YesOrNoAdvanced(Application))
        {
            url += "&CPPS=0";
        }
        return url;
    }

    protected string GetImageUrlButton(string orientation)
    {
        Visi2Helper helper = new Visi2Helper(Request);
        // Panel parameters are read only if the fields are still empty. Within UpdateSlider,
        // GetImageUrl has already filled them.
        if (string.IsNullOrEmpty(color))
        {
            color = helper.GetPanelParameter("ButtonBGColor", "4F5D65");
        }
        if (string.IsNullOrEmpty(opaque))
        {
            opaque = helper.GetPanelParameter("ButtonBGOpacity", "80");
        }
        string controlType = "sliderbutton";
        // Button images use the control's full Width and Height, not ButtonLength, and carry no
        // progress color.
        string url = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=" + controlType + "&ButtonType=" + buttonType + "&Orientation=" + orientation + "&Alignment=" + Alignment + "&W=" + Width + "&H=" + Height + "&Color=" + Color + "&Opaque=" + Opaque;
        if (!CPPS.YesOrNoAdvanced(Application))
        {
            url += "&CPPS=0";
        }
        return url;
    }

    /// <summary>
    /// Raises Click just as the button does, but marks no update panel.
    /// </summary>
    protected void OnTick(Object sender, EventArgs e) 
    {
        if (Click != null)
        {
            // Raises the event
            Click(this, e);
        }
	}

    /// <summary>
    /// Gives callers the hidden postback button, which is not otherwise public.
    /// </summary>
    public Button GetButtonClick()
    {
        return ButtonClick;
    }
}
