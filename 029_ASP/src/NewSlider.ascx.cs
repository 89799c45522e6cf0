/*
 * Copies the slider's settings into hidden fields and element attributes during PreRender, for
 * client script to read. The left and right text elements become step buttons wired to
 * decreaseSliderValue and increaseSliderValue. Extra size is appended to the slider div's style,
 * and the tooltip can be hidden. Identifier ties together the data-identifier attribute, the click
 * handlers and the startup script key. Unless DontAutoShow is set, a startup script calls
 * showSlider for this slider.
 */
using System;
using System.Web.UI.WebControls;
using System.Runtime.CompilerServices;
using System.Web.UI;

public partial class UserControls_NewSlider : System.Web.UI.UserControl
{
    public string Identifier { get; set; }
    public string PostBackUrl { get; set; }
    public string Type { get; set; }
    public int Min { get; set; }
    public int Max { get; set; }
    public int Value { get; set; }

    public string LeftText { get; set; }
    public string RightText { get; set; }
    public string StepSize{ get; set; }

    public bool DontAutoShow { get; set; }

    public int PostbackInterval { get; set; }
    public string Color { get; set; }
    public string FunctionOnChange { get; set; }
    public bool HideToolTip { get; set; }

    public string Height { get; set; }
    public string Width { get; set; }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        HMax.Value = Max.ToString();
        HMin.Value = Min.ToString();
        HValue.Value = Value.ToString();
        HPostBackUrl.Value = PostBackUrl;
        // Type is required here, because ToLower is called on it directly.
        HType.Value = Type.ToLower();
        HPostbackInterval.Value = PostbackInterval.ToString();
        HFunction.Value = FunctionOnChange;

        // add custom size
        if (!String.IsNullOrWhiteSpace(Height))
        {
            // Height and Width are bare numbers with px added after them, so "30" gives
            // "height:30px !important;". Each rule ends in a semicolon so the next one can follow
            // it.
            this.sliderDiv.Attributes["style"] += "height:" + Height + "px !important;";
        }

        if (!String.IsNullOrWhiteSpace(Width))
        {
            this.sliderDiv.Attributes["style"] += "width:" + Width + "px !important;";
        }

        // turn off tooltip
        if (HideToolTip)
        {
            this.tooltipText.Attributes["style"] = "visibility:hidden";
        }

        // add increase/decrease onclick events if TextL/R is set
        if (!String.IsNullOrWhiteSpace(LeftText))
        {
            var stepsize = 5;
            if (!String.IsNullOrWhiteSpace(StepSize))
            {
                // TryParse writes 0 when it fails, so non-numeric StepSize text gives a step of 0.
                // Only empty or whitespace StepSize keeps the default of 5.
                int.TryParse(StepSize, out stepsize);
            }
            // For example, Identifier "vol" with a step of 5 gives
            // "decreaseSliderValue('vol',5);".
            this.leftTextContainer.Attributes["onClick"] = "decreaseSliderValue('" + Identifier + "'," + stepsize + ");";
            this.LeftTxt.Text = LeftText;
        }
        else
        {
            // Without LeftText the element is hidden, so the slider has no decrease button.
            this.leftTextContainer.Attributes["style"] = "display:none";
        }
        if (!String.IsNullOrWhiteSpace(RightText))
        {
            var stepsize = 5;
            if (!String.IsNullOrWhiteSpace(StepSize))
            {
                int.TryParse(StepSize, out stepsize);
            }
            this.rightTextContainer.Attributes["onClick"] = "increaseSliderValue('" + Identifier + "'," + stepsize + ");";
            this.RightTxt.Text = RightText;
        }
        else
        {
            this.rightTextContainer.Attributes["style"] = "display:none";
        }

        // set color if given
        if (!String.IsNullOrWhiteSpace(Color))
        {
            // When Color is blank, HColor is left unchanged.
            HColor.Value = Color;
        }

        // auto show the HTML slider elements - only if DontAutoShow = false
        this.sliderDiv.Attributes["data-identifier"] = Identifier;
        if (!DontAutoShow)
        {
            // The script key contains Identifier, so each slider on a page registers its own
            // showSlider call.
            System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), "ShowSlider" + Identifier, "showSlider('" + Identifier + "');", true);
        }
    }
}
