/*
 * Code-behind for a dimmer pop-up. On every request it checks the "path" query value, then opens
 * the house-base entry that the value names. On the first load it fills the brightness slider and,
 * for colour dimmers, the hue and saturation sliders from the stored values. The buttons and
 * sliders send commands through ScriptRunner and then either redraw the view or close the pop-up.
 * BackURL is static, so every request in the application shares it: the first load sets it, and
 * the configuration button reads it.
 */
using System;
using System.Drawing;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Assistants_SetDimmer_PopUpDimmer : Visi2PageBase
{
    private InterfacesAndClasses.HouseBaseAccess MyHaus;
    private static string BackURL = String.Empty;
    protected void Page_Load(object sender, EventArgs e)
    {
        string entryName = HttpUtility.UrlDecode(Request.QueryString["path"]);
        if (LeavesBaseFolder(entryName))
        {
            throw new HttpException(400, "Bad Request");
        }
        // This runs on postbacks too, because the click handlers run after Page_Load and use
        // MyHaus.
        MyHaus = new InterfacesAndClasses.HouseBaseAccess(Visi2Helper.HouseBasePath + entryName);
        
        if(!IsPostBack) 
        {
            Slider.ActualVal = MyHaus.ReadFloatText(InterfacesAndClasses.DimmerInfoDescription.KEY_BRIGHTNESS_VALUE, 0);
            BackURL = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : String.Empty;
            // The colour controls stay visible only when the stored flag, trimmed and lower-cased,
            // is exactly "true". A missing key reads as empty, so they are hidden.
            if(MyHaus.ReadText(InterfacesAndClasses.DimmerInfoDescription.KEY_COLOR_DIMMER, String.Empty).Trim().ToLower() != "true")
            {
                DivColor.Attributes["class"] = "HideDiv";
                DivColorHue.Attributes["class"] = "HideDiv";
                DivColorSaturation.Attributes["class"] = "HideDiv";
            }
            else
            {
                double Hue = 0;
                double Saturation = 0;
                double Value = 0;
                InterfacesAndClasses2.DrawingHelper.ColorToHSV(TakeColor(), ref Hue, ref Saturation, ref Value);
                SliderColorHue.ActualVal = (int)Hue;
                // The saturation slider works on a 0–255 scale, so the HSV saturation is
                // multiplied by 255 here.
                SliderColorSaturation.ActualVal = (int)(Saturation * 255);
                ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScriptResizeMapPopUp(PopUpInfo.Get(PopUpType.Dimmer).Type.ToString(), 345, (345+15)));
    
            }
            if(!SecurityHelper.HasRight(WebSiteRecource.Action.Change_Configuration))
            {
                ButtonCfg.Visible = false;
            }
            UpdateView();
        }
        // This runs on every load, including postbacks, so the saturation bar follows the current
        // hue. Saturation and value are both 1, so the bar shows the pure hue.
        SliderColorSaturation.ProgressColor = InterfacesAndClasses2.DrawingHelper.ConvertColorToRGBHexString(InterfacesAndClasses2.DrawingHelper.ColorFromHSV(SliderColorHue.ActualVal,1,1));
    }
    
    /// <summary>
    /// Returns true when any segment between '/' or '\' is, after trimming, two or more dots and
    /// nothing else. For example, "a/../b" and "a/ ... /b" are true, while "a/./b" is false. A null
    /// or empty path is false.
    /// </summary>
    private static bool LeavesBaseFolder(string entryName)
    {
        if (String.IsNullOrEmpty(entryName))
        {
            return false;
        }
        foreach (string part in entryName.Split('/', '\\'))
        {
            string p = part.Trim();
            if (p.Length >= 2 && p.Trim('.').Length == 0)
            {
                return true;
            }
        }
        return false;
    }

    /// <summary>
    /// A missing colour channel reads as 255, so an unset entry gives white.
    /// </summary>
    private Color TakeColor()
    {
        int iRed = MyHaus.ReadIntegerText(InterfacesAndClasses.DimmerInfoDescription.KEY_COLOR_RED, 255);
        int iGreen = MyHaus.ReadIntegerText(InterfacesAndClasses.DimmerInfoDescription.KEY_COLOR_GREEN, 255);
        int iBlue = MyHaus.ReadIntegerText(InterfacesAndClasses.DimmerInfoDescription.KEY_COLOR_BLUE, 255);
        return Color.FromArgb(iRed,iGreen,iBlue);
    }
    
    /// <summary>
    /// The hue handler passes true, so the saturation image updates in delayed mode. Every other
    /// caller uses the immediate update.
    /// </summary>
    private void UpdateView(bool isDelayed = false)
    {
        Color NewColor = TakeColor();
        LabelColorDimmer.Text = "R" + NewColor.R + " G" + NewColor.G + " B" + NewColor.B;
        LabelColorDimmer.BackColor = NewColor;
        SliderColorSaturation.ProgressColor = InterfacesAndClasses2.DrawingHelper.ConvertColorToRGBHexString(InterfacesAndClasses2.DrawingHelper.ColorFromHSV(SliderColorHue.ActualVal,1,1));
        if (isDelayed)
        {
            SliderColorSaturation.UpdateImageUrlDelayed();
        }
        else
        {
            SliderColorSaturation.UpdateImageUrl();
        }
        // Off shows as pressed when the stored brightness text is "0" or the key is missing.
        ButtonAus.Pressed = MyHaus.ReadText(InterfacesAndClasses.DimmerInfoDescription.KEY_BRIGHTNESS_VALUE, "0") == "0";
        ButtonAus.UpdateImageUrl();
        // On shows as pressed unless the switch-on value text is exactly "0". A missing key reads
        // as "x", so it shows pressed.
        ButtonEin.Pressed = MyHaus.ReadText(InterfacesAndClasses.DimmerInfoDescription.KEY_SEND_BRIGHT_VALUE_WHEN_SWITCH_ON, "x") != "0";
        ButtonEin.UpdateImageUrl();
    }
    protected void ButtonAusClicked(object sender, EventArgs e)
    {
        Visi2Helper.ScriptRunner.DimmerOff(MyHaus.EntryName, 250);
        // Set Slider before closing, because ClosePopUp sends Slider.ActualVal to the dimmer
        // again.
        Slider.ActualVal = 0;
        ClosePopUp();
    } 
    protected void ButtonEinClicked(object sender, EventArgs e)
    {
        int AktWert = MyHaus.ReadIntegerText(InterfacesAndClasses.DimmerInfoDescription.KEY_SEND_BRIGHT_VALUE_WHEN_SWITCH_ON, 255);
        Visi2Helper.ScriptRunner.SetDimmerValue(MyHaus.EntryName, AktWert, 250);
        Slider.ActualVal = AktWert;
        ClosePopUp();
    }
    protected void Button100Clicked(object sender, EventArgs e)
    {
        Visi2Helper.ScriptRunner.DimmerOn(MyHaus.EntryName, 250);
        Slider.ActualVal = 255;
        ClosePopUp();
    }

    protected void SliderClicked(object sender, EventArgs e)
    {
        Visi2Helper.ScriptRunner.SetDimmerValue(MyHaus.EntryName, Slider.ActualVal, 250);
        UpdateView();
    }

    protected void SliderColorHueClicked(object sender, EventArgs e)
    {
        SetNewDimmerColor();
        UpdateView(true);
    }

    protected void SliderColorSaturationClicked(object sender, EventArgs e)
    {
        SetNewDimmerColor();
        UpdateView(false);
    }

    /// <summary>
    /// Builds the colour from the hue and saturation sliders at full value, then sends its RGB
    /// parts to the entry.
    /// </summary>
    private void SetNewDimmerColor()
    {
        Color NewColor = InterfacesAndClasses2.DrawingHelper.ColorFromHSV(SliderColorHue.ActualVal,SliderColorSaturation.ActualVal/255,1);
        Visi2Helper.ScriptRunner.DimmerRGBFarbe(MyHaus.EntryName, NewColor.R, NewColor.G, NewColor.B, 250);
    }
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
         string UrlPopUp = PopUpInfo.Get(PopUpType.Dimmer).ConfigPage;
         UrlPopUp += "?" + Keys.ENTRYNAME + "=" + Visi2Helper.UrlEncode(MyHaus.EntryName);
         // BackURL is the referrer saved on the first load, or empty if the browser sent none.
         UrlPopUp += "&Back=" + Visi2Helper.UrlEncode(BackURL);
         ScriptManager.RegisterStartupScript(this.Page, this.GetType(), String.Empty, ScriptHelper.GetScriptOpenMapPopUp(UrlPopUp), true);  
    }

    /// <summary>
    /// First resends the current slider value, then registers the script that closes the pop-up.
    /// </summary>
    private void ClosePopUp()
    {
        Visi2Helper.ScriptRunner.SetDimmerValue(MyHaus.EntryName, Slider.ActualVal, 250);
        ScriptManager.RegisterStartupScript(this, this.GetType(), UniqueID, ScriptHelper.GetScriptCloseMapPopUp(), false);   
    }
}
