using System;
using System.Security.Principal;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class PDA_UserControls_PDAShutter : UserControl
{
    // Property for accessing Shutterentry
    public string EntryName { get; set; }
    private HouseBaseAccess _hv = null;

    /// <summary>
    /// Handles the pageLoad event
    /// </summary>
    /// <remarks>
    /// Reads and calculates proper initial values for display
    /// </remarks>
    protected void Page_Load(object sender, EventArgs e)
    {
        // EntryName arrives URL-encoded and must be decoded before building the data path;
        // Page_Load creates _hv, and every click handler depends on it.
        _hv = new HouseBaseAccess(Visi2Helper.HouseBasePath + "/" + Visi2Helper.UrlDecode(EntryName));
        string entryName = _hv.ReadText("EntryName", string.Empty);
        // A blank or whitespace display name falls back to the entry's own name.
        if (string.IsNullOrEmpty(entryName) || entryName.Trim()== string.Empty)
        {
            entryName = _hv.EntryName;
        }
        pda_map_element_title.InnerText = entryName;
            // Visibility styles and press colours are set once; later postbacks keep them through
            // view state. The controls below run on every request.
            if (!IsPostBack)
            // first call
            {
                Visi2Helper v2Helper = new Visi2Helper(Request);
                ButtonStop.PressColor = v2Helper.GetPanelParameter("PressColorStop", "#E5E5E5");
                ButtonDownTilt.PressColor = v2Helper.GetPanelParameter("PressColorDownTilt", "#FF9600");
                bool bval1, bval2, bval3;
                // get hide flag for height slider
                if (bool.TryParse(_hv.ReadText("HideHeightSlider", "false"), out bval1))
                {
                    if (bval1)
                    {
                        DivHeight.Attributes["style"] = "display:none";  // hide
                    }
                }
                if (bool.TryParse(_hv.ReadText("ExtendedAddressRange", "false"), out bval2))
                {
                    if (bval2)
                    {
                        DivLamPos.Attributes["style"] = "display:none";  // hide
                    }
                }
                // Reads HideManualLamAdjust only when ExtendedAddressRange parsed true; otherwise
                // bval2 is false and the manual buttons stay visible.
                if (bval2 && bool.TryParse(_hv.ReadText("HideManualLamAdjust", "true"), out bval3))
                {
                    if (bval3)
                    {
                        DivLamPosManual.Attributes["style"] = "display:none";  // hide
                    }
                }
            }
            bool bval;
            if (bool.TryParse(_hv.ReadText("Use4SlatGroups", "false"), out bval))
            {
                if(bval)
                   {      // activate lamella pos buttons
                        ButtonLamPos100.Symbol = "<div class='img_100'/>";
                        ButtonLamPos75.Symbol = "<div class='img_75'/>";
                        ButtonLamPos50.Symbol = "<div class='img_50'/>";
                        ButtonLamPos25.Symbol = "<div class='img_25'/>";
                        ButtonLamPos00.Symbol = "<div class='img_00'/>";
                    }
            }
            
            // Default is true, so the tilt button shows unless the setting parses as false; the
            // up, stop and down buttons are then narrowed to make room.
            if (!(bool.TryParse(_hv.ReadText("UseManualLamPos", "true"), out bval) && bval))
            {
                ButtonDownTilt.GetImageButton().Attributes["style"] = "display: none;"; // hide lower lam pos button
            }
            else
            {   // smaller width
                ButtonAuf.Width = 57;
                ButtonStop.Width = 58;
                ButtonAb.Width = 57;
            }

        DisplayValues();
    }


    /// <summary>
    /// Okay-Button to set LamPos Full Closed
    /// </summary>
    protected void ButtonLamPos00Clicked(object sender, EventArgs e)
    {
        ProcLamPos.Value = "0";
        ProcHeight.Value = _hv.ReadText("CmdKey", string.Empty);
        WriteResultAndReadStatus();
    }

    ///<summary>
    ///Okay-Button to set LamPos 25%
    ///</summary>
    ///
    protected void ButtonLamPos25Clicked(object sender, EventArgs e)
    {
        // Presets map 25% steps onto 0..255: 63, 127, 191, 255.
        ProcLamPos.Value = "63" + string.Empty;
        ProcHeight.Value = _hv.ReadText("CmdKey", string.Empty);
        WriteResultAndReadStatus();
    }

    ///<summary>
    /// Okay-Button to set Lampos 50%
    ///</summary>
    protected void ButtonLamPos50Clicked(object sender, EventArgs e)
    {
        ProcLamPos.Value = "127" + string.Empty;
        ProcHeight.Value = _hv.ReadText("CmdKey", string.Empty);
        WriteResultAndReadStatus();
    }

    /// <summary>
    /// Okay-Button to set LamPos 75%
    /// </summary>
    protected void ButtonLamPos75Clicked(object sender, EventArgs e)
    {
        ProcLamPos.Value = "191" + string.Empty;
        ProcHeight.Value = _hv.ReadText("CmdKey", string.Empty);
        WriteResultAndReadStatus();
    }

    /// <summary>
    /// Okay-Button to set LamPos Full Open
    /// </summary>
    protected void ButtonLamPos100Clicked(object sender, EventArgs e)
    {
        ProcLamPos.Value = "255" + string.Empty;
        ProcHeight.Value = _hv.ReadText("CmdKey", string.Empty);
        WriteResultAndReadStatus();
    }

    ///<summary>
    ///OkayButton to set Shutter height
    ///</summary>
    ///
    protected void SliderClicked(object sender, EventArgs e)
    {
        // Slider value becomes the height command; it is written only if it differs from the
        // stored CmdKey.
        ProcHeight.Value = Slider.ActualVal + string.Empty;
        WriteResultAndReadStatus();
    }

    ///<summary>
    ///OkayButton to open the shutter fully
    ///</summary>
    ///
    protected void ButtonAufClicked(object sender, EventArgs e)
    {
        ProcHeight.Value = "Up";
        ProcLamPos.Value = "Open";
        WriteResultAndReadStatus();
    }

    ///<summary>
    ///OkayButton to to stop moving shutter
    ///</summary>
    ///
    protected void ButtonStopClicked(object sender, EventArgs e)
    {
        // Stop sends Step for height and Stop for the slats in one write pass.
        ProcHeight.Value = "Step";
        ProcLamPos.Value = "Stop";
        WriteResultAndReadStatus();
    }

    ///<summary>
    ///OkayButton to close the shutter fully 
    ///</summary>
    ///
    protected void ButtonAbClicked(object sender, EventArgs e)
    {
        ProcHeight.Value = "Down";
        ProcLamPos.Value = "Closed";
        WriteResultAndReadStatus();
   }

    ///<summary>
    ///Okay-Button to lower blind angle up to closed
    ///</summary>
    ///
    protected void ButtonDownTiltClicked(object sender, EventArgs e)
    {
        ProcLamPos.Value = "Down";
        // Writes CmdKey directly without WriteResultAndReadStatus, so the display is not refreshed
        // after this click.
        _hv.WriteText("CmdKey", "CmdDown");
    }

    ///<summary>
    ///Okay-Button to lift blind angle one notch
    ///</summary>
    ///
    protected void ButtonLamPosManualUpClicked(object sender, EventArgs e)
    {
        ProcLamPos.Value = "Up";
        _hv.WriteText("CmdKey", "CmdUp");
    }

    ///<summary>
    ///Okay-Button to lower blind angle one notch
    ///</summary>
    protected void ButtonLamPosManualDownClicked(object sender, EventArgs e)
    {
        ProcLamPos.Value = "Down";
        _hv.WriteText("CmdKey", "CmdDown");
    }

    /// <summary>
    /// Main event handler, writes all results and calls DisplayValues to display new values
    /// </summary>
    private void WriteResultAndReadStatus()
    {
        bool bval;
        string slatCurrentValue = _hv.ReadText("CmdKey",string.Empty);
        // With ExternalHeightSync set, height is never written here. A value that is not a boolean
        // also counts as false, so the write happens.
        if (!bool.TryParse(_hv.ReadText("ExternalHeightSync", "false"), out bval) || !bval)
        {
            // Writes only when the stored command differs, so repeating the same command causes no
            // new write.
            if (slatCurrentValue != ProcHeight.Value)
            {
                _hv.WriteText("CmdKey", ProcHeight.Value);
            }
        }

        string paramName = _hv.ReadText("ParamName",string.Empty);
        if (!bool.TryParse(_hv.ReadText("ExternalLamAdjustSync", "false"), out bval) || !bval)
        {
            if (paramName != ProcLamPos.Value)
            {
                _hv.WriteText("ParamName", ProcLamPos.Value);
            }
        }

        DisplayValues();
    }

    /// <summary>
    /// Display-Method to set button status dependant on current shutter status
    /// </summary>
    private void DisplayValues()
    {
        // Fallback 30000 shows when nothing is stored; it parses to a height that matches neither
        // end, so neither up nor down looks pressed.
        string valh = _hv.ReadText("CmdKey", "30000");
        // Up, Down and Step are commands, not heights, so the numeric lift position is shown instead.
        if (valh == "Up" || valh == "Down" || valh == "Step")
        {
            valh = _hv.ReadText("PLCValueLift", "255");
        }
        ProcHeight.Value = valh;

        string vall = _hv.ReadText("ParamName", "30000");
        // Open and Pos50 are also replaced by the numeric slat value; other words such as Closed
        // or Stop stay as text and the slat display falls back to 0.
        if (vall == "Open" || vall == "Pos50")
        {
            vall = _hv.ReadText("PLCValueSlat", "127");
        }
        ProcLamPos.Value = vall;
        
        // switch on display
        SetLightLevelButtonsOn();
        SetButtonSelectionOn();
    }

    ///<summary>
    ///Sets the display status according to the current shutter status from Visi
    ///</summary>
    ///
    private void SetLightLevelButtonsOn()
    { 
        float valL;
        int valLInt=0;
        if (float.TryParse(ProcLamPos.Value, out valL))
        {
            valLInt = (int)valL;
        }
       
        // Slat value 0..255 is split into five bands centred on the preset values 0, 63, 127, 191,
        // 255; each band ends about 31 past its preset, e.g. 100 lights the 50% button. Unparsable
        // text gives 0, so Closed.
        ButtonLamPos00.Pressed = (valLInt <  31);
        ButtonLamPos25.Pressed = (valLInt >= 31) && (valLInt < 93);
        ButtonLamPos50.Pressed = (valLInt >= 93) && (valLInt < 155);
        ButtonLamPos75.Pressed = (valLInt >= 155) && (valLInt < 217);
        ButtonLamPos100.Pressed = (valLInt >= 217);
    }

    /// <summary>
    /// Sets the display status of the slider according to the current shutterstatus from Visi
    /// </summary>
    /// 
    private void SetButtonSelectionOn()
    {
        double val;
        int valInt=0;
        // Non-numeric height or an unparsed read leaves valInt at 0, which also
        // marks the down button pressed.
        if (double.TryParse(ProcHeight.Value, out val))
        {
            valInt = (int)val;
        }
        Slider.ActualVal = valInt;
        // Only the exact end values count as fully up or down; a slider value of 254 lights
        // neither button.
        ButtonAuf.Pressed = (valInt == 255);
        ButtonAb.Pressed = (valInt == 0);
    }
}
