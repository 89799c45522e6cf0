/*
 * Renders a slider as an image button whose picture comes from Slider.ashx or ColorSlider.ashx,
 * with every setting passed in the query string. The current value lives in the ActValue hidden
 * field, so it survives postbacks. Page_Load fills in any colors not set through properties, sizes
 * the button and builds the image URL. A click on the image is turned into a new value from its X
 * or Y coordinate, the URL is rebuilt, and Click is raised unless DisableEvents is set. Property
 * changes made after Page_Load appear only after UpdateImageUrl or the ActualVal setter runs.
 */
using PalettePickerASPNet;
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Web;

public class UserControls_Slider : System.Web.UI.UserControl
{
    /// <summary>
    /// Vertical treats topdown and bottomup as vertical; leftright and any other string count as
    /// horizontal.
    /// </summary>
    public const string AlignmentLeftRight = "leftright";
    public const string AlignmentTopDown = "topdown";
    public const string AlignmentBottomUp = "bottomup";

    /// <summary>
    /// GetImageUrlWithoutActualVal compares Type to these ignoring case; any unmatched value falls
    /// back to Slider.ashx.
    /// </summary>
    public const string TypeNormal = "slider";
    public const string TypeColorHue = "hue";
    public const string TypeColorSaturation = "saturation";

    protected WebControl.ImageButtonIE10 ImageButton;
    protected HiddenField ActValue;
    protected WebControl.ImageButtonIE10 TempImageButton;
    protected HtmlGenericControl DivTempImageButton;

    /// <summary>
    /// The default alignment is bottomup, so an unconfigured slider is vertical.
    /// </summary>
    private string alignment = AlignmentBottomUp;
    private string type = TypeNormal;

    private int width = 300;
    private int height = 50;

    private string color;
    private string opaque;
    private string progressColor;

    private double minVal = 0;
    private double maxVal = 255;
    private double stepVal = 10;
    private string unit = "%";
    private string toolTip;

    private bool disableEvents = false;
    private bool mEnableJavascriptImageUpdate = false;

    // Neues Click-Event
    public event EventHandler Click;

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper h = new Visi2Helper(Request);
        // Each color is read from the panel parameters only when no property has set it; the
        // defaults are in R,G,B,A form.
        if (string.IsNullOrEmpty(color))
            color = h.GetPanelParameter("Color", "255,255,255,255");
        if (string.IsNullOrEmpty(opaque))
            opaque = h.GetPanelParameter("Opaque", "0,0,0,0");
        if (string.IsNullOrEmpty(progressColor))
            progressColor = h.GetPanelParameter("Progress_Color", "255,255,255,255");
        
        if (mEnableJavascriptImageUpdate)
            ImageButton.OnClientClick = "javascript:UpdateSlider" + ImageButton.ClientID + "('Slider.ashx?');";

        ImageButton.ToolTip = toolTip;
        ImageButton.Width = width;
        ImageButton.Height = height;

        // This runs after Width and Height are applied, so the URL and the size attribute match
        // the rendered button.
        UpdateImageUrl();
    }

    public void UpdateImageUrl()
    {
        ImageButton.ImageUrl = GetImageUrl();
        // The attribute holds "width_height", with "_Change" appended when events are enabled,
        // e.g. "300_50_Change".
        ImageButton.Attributes["clientSizeRemember"] = "" + width + "_" + height + "";

        if(!DisableEvents)
            ImageButton.Attributes["clientSizeRemember"] = ImageButton.Attributes["clientSizeRemember"] + "_Change";
    }

    public void UpdateImageUrlDelayed()
    {
        // The delayed variant inserts "_Init", e.g. "300_50_Init_Change". Only TempImageButton
        // receives the new URL here.
        ImageButton.Attributes["clientSizeRemember"] = "" + width + "_" + height + "_Init";

        if (!DisableEvents)
            ImageButton.Attributes["clientSizeRemember"] = ImageButton.Attributes["clientSizeRemember"] + "_Change";


        TempImageButton.Width = width;
        TempImageButton.Height = height;
        TempImageButton.ImageUrl = GetImageUrl();
        TempImageButton.Attributes["clientSizeRemember"] = "" + width + "_" + height + "_Init";

        // Keyed by UniqueID, so each control instance registers one script that calls setSlider
        // after 200 ms.
        ScriptManager.RegisterStartupScript(this, GetType(), UniqueID, 
                                "self.setTimeout(function() {setSlider('" + ImageButton.ClientID + "');}, 200);", true);
    }

    public string GetImageUrl()
    {
        // actualVal is always the last parameter and is read from the hidden field at call time.
        return GetImageUrlWithoutActualVal() + "&actualVal=" + ActualVal;
    }

    protected string GetImageUrlWithoutActualVal()
    {
        string sliderType = "Slider.ashx?";
        if (Type.ToLower() == TypeColorHue.ToLower())
        {
            sliderType = "ColorSlider.ashx?colorMode=Hue&";
        }
        else if (Type.ToLower() == TypeColorSaturation.ToLower())
        {
            sliderType = "ColorSlider.ashx?colorMode=Saturation&";
        }

        // Only Unit goes through UrlEncode; all other values are concatenated as they are.
        string location = 
        sliderType + 
        "alignment=" + Alignment + "&" +
        "width=" + Width + "&" +
        "height=" + Height + "&" +
        "color=" + Color + "&" +
        "opaque=" + Opaque + "&" +
        "progressColor=" + ProgressColor + "&" +
        "minVal=" + MinVal + "&" +
        "maxVal=" + MaxVal + "&" +
        "stepVal=" + StepVal + "&" +
        "unit=" + Visi2Helper.UrlEncode(Unit);

        // The nocolorpalette flag is added only when CPPS.YesOrNoAdvanced returns false for the
        // application.
        if (!CPPS.YesOrNoAdvanced(Application))
            location += "&nocolorpalette=true";

        return location;
    }

    // Gr??e in Pixelen
    public int Width
    {
        get { return width; }
        set { width = value; }
    }

    // H?he in Pixelen
    public int Height
    {
        get { return height; }
        set { height = value; }
    }

    // Die Farbe, die den Fortschritt bestimmt, in R,G,B,A
    public string Color
    {
        get { return color; }
        set { color = value; }
    }

    // Die Farbe, die den Hintergrund bestimmt, in R,G,B,A
    public string Opaque
    {
        get { return opaque; }
        set { opaque = value; }
    }

    // Die Farbe, die den Fortschritt bestimmt, in R,G,B,A.
    public string ProgressColor
    {
        get { return progressColor; }
        set { progressColor = value; }
    }

    // Kleinster Wert
    public double MinVal
    {
        get { return minVal; }
        set { minVal = value; }
    }

    // Gr??ter Wert
    public double MaxVal
    {
        get { return maxVal; }
        set { maxVal = value; }
    }

    // Schrittweite
    public double StepVal
    {
        get { return stepVal; }
        set { stepVal = value; }
    }

    // Einheit
    public string Unit
    {
        get { return unit; }
        set { unit = value; }
    }

    // Aktueller Wert
    public double ActualVal
    {
        get
        {
            // An empty hidden field reads as 0. Both the parse and the setter's string conversion
            // use the current culture.
            if (!string.IsNullOrEmpty(ActValue.Value))
                return Convert.ToDouble(ActValue.Value);
            return 0;
        }
        set
        {
            ActValue.Value = value + "";
            // Setting the value rebuilds the image URL immediately.
            UpdateImageUrl();
        }
    }

    // Die Ausrichtung des Reglers, s. Konstanten
    public string Alignment
    {
        get { return alignment; }
        set { alignment = value; }
    }

    // Die Art des Reglers, s. Konstanten
    public string Type
    {
        get { return type; }
        set { type = value; }
    }

    public bool Vertical
    {
        get { return Alignment == AlignmentBottomUp || Alignment == AlignmentTopDown; }
    }

    // Der Tooltip
    public string Tooltip
    {
        get { return toolTip; }
        set { toolTip = value; }
    }

    public void ImageClick(object sender, EventArgs e)
    {

        // The cast assumes an image click; any other EventArgs throws InvalidCastException.
        ImageClickEventArgs clickArgs = (ImageClickEventArgs)e;
        if (Vertical)
            UpdateActualValueFromY(clickArgs.Y);
        else
            UpdateActualValueFromX(clickArgs.X);

        UpdateImageUrl();

        // DisableEvents suppresses only the event; the value and the image have already been
        // updated.
        if (DisableEvents)
            return;

        // Raise Click
        if (Click != null)
            Click(sender, e);
    }

    private void UpdateActualValueFromX(int x)
    {
        // One step forward or back, clamped to MaxVal or MinVal. The comparisons flip for a
        // negative StepVal, so ranges that run downwards also clamp.
        double forwardVal = ActualVal + StepVal;
        if ((StepVal > 0 && forwardVal > MaxVal) || (StepVal < 0 && forwardVal < MaxVal))
            forwardVal = MaxVal;
        double backVal = ActualVal - StepVal;

        if ((StepVal > 0 && backVal < MinVal) || (StepVal < 0 && backVal > MinVal))
            backVal = MinVal;

        // The first height pixels act as a step-back zone and the last height pixels as a
        // step-forward zone. With width 300 and height 50, x <= 50 steps back and x > 250 steps
        // forward.
        if (x <= height)
        {
            ActualVal = backVal;
        }
        else if (x > width - height)
        {
            ActualVal = forwardVal;
        }
        else
        {
            // Dividing by a double keeps the fraction. x=150 gives 100/200 = 0.5, so 0.5*255 =
            // 127.5, which rounds up to 128 with StepVal 10.
            double pos = (x - height) / (width - 2.0f * height);
            ActualVal = MinVal + pos * (MaxVal - MinVal);

            // A step smaller than 1 in magnitude rounds up to a multiple of the step, e.g. step
            // 0.25 turns 127.3 into 127.5; otherwise the value rounds up to a whole number.
            if (StepVal < 1 && StepVal > -1)
                ActualVal = Math.Ceiling(ActualVal / StepVal) * StepVal;
            else
                ActualVal = Math.Ceiling(ActualVal);
        }
    }

    private void UpdateActualValueFromY(int y)
    {
        // The same clamped steps as the X case, but width is the size of the end zones along the
        // vertical axis.
        double forwardVal = ActualVal + StepVal;
        if ((StepVal > 0 && forwardVal > MaxVal) || (StepVal < 0 && forwardVal < MaxVal))
            forwardVal = MaxVal;
        double backVal = ActualVal - StepVal;

        if ((StepVal > 0 && backVal < MinVal) || (StepVal < 0 && backVal > MinVal))
            backVal = MinVal;

        // Rauf- oder runterfahren?
        if(Alignment == AlignmentTopDown)
        {
            // vertauschen
            double x = forwardVal;
            forwardVal = backVal;
            backVal = x;
        }

        // For bottomup the top zone steps forward; the swap above reverses this for topdown.
        if (y <= width)
        {
            ActualVal = forwardVal;
        }
        else if (y > height - width)
        {
            ActualVal = backVal;
        }
        else
        {
            // The fraction is inverted so the top means MaxVal. With height 300 and width 50,
            // y=100 gives 1 - 50/200 = 0.75, so 191.25 rounds up to 192; for topdown pos is 0.25,
            // giving 64.
            float pos = 1 - ((y - width) / (height - 2.0f * width));

            // Runterfahren, reagieren invertiert
            if(Alignment == AlignmentTopDown) 
                pos = ((y - width) / (height - 2.0f * width));

            ActualVal = MinVal + pos * (MaxVal - MinVal);

            if (StepVal < 1 && StepVal > -1)
                ActualVal = Math.Ceiling(ActualVal / StepVal) * StepVal;
            else
                ActualVal = Math.Ceiling(ActualVal);
        }
    }

    // Gibt an, ob das Javascript, welches die Darstellung aktualisiert, zur Verf?gung gestellt werden soll.
    public bool EnableJavascriptImageUpdate
    {
        get { return mEnableJavascriptImageUpdate; }
        set { mEnableJavascriptImageUpdate = value; }
    }
    /// <summary>
    /// Besides suppressing Click, this also drops the "_Change" suffix from clientSizeRemember.
    /// </summary>
    public bool DisableEvents
    {
        get { return disableEvents; }
        set { disableEvents = value; }
    }
}
