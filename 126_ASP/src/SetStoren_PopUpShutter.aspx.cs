/*
 * Runs a shutter popup that reads a house entry's height and lamella state and writes commands
 * back to it. Page_Init opens the entry named in the query string and shows one of two views: the
 * active force locks with unlock buttons, or the normal controls. In the normal view, slider
 * height and lamella presets are only staged in hidden fields and are written when OK is clicked.
 * The up, stop, down, down-tilt and manual lamella buttons write to the entry at once and then
 * reload the stored values. All handlers share the hba accessor and the hidden fields, and most
 * actions end by registering a script that closes the popup.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using System.Text.RegularExpressions;

public class Panels_Computer_Assistants_SetStoren_PopUpShutter : Visi2PageBase
{
    #region "Declarations"
    /// <summary>
    /// Accessor for the one house entry this request works on; it is created in Page_Init, so every
    /// event handler below relies on Init having run first.
    /// </summary>
    HouseBaseAccess hba;
    protected HiddenField ProcLamPos;
    protected HiddenField ProcHeight;
    protected HiddenField HeightDisabled;
    /// <summary>
    /// Set to StrId.No when the lamella part is disabled; the up, stop and down handlers then skip
    /// their lamella commands.
    /// </summary>
    protected HiddenField LamPosDisabled;
    protected HiddenField LamPosManual;
    protected UserControls_Slider Slider; 
    protected HtmlGenericControl DivHeight;
    protected UserControls_Button ButtonLamPos100;
    protected UserControls_Button ButtonLamPos75;
    protected UserControls_Button ButtonLamPos50;
    protected UserControls_Button ButtonLamPos25;
    protected UserControls_Button ButtonLamPos00;
    protected HtmlGenericControl DivLamPos;
    protected UserControls_Button ButtonLamPosManualUp;
    protected UserControls_Button ButtonLamPosManualDown;
    protected HtmlGenericControl DivLamPosManual;
    protected UserControls_Button ButtonAuf;
    protected UserControls_Button ButtonStop;
    protected UserControls_Button ButtonAb;
    protected UserControls_Button ButtonDownTilt;
    protected HtmlGenericControl DivLamPosDownTilt;
    protected HtmlGenericControl DivMain;
    protected HtmlGenericControl DivNormal;
    protected HtmlGenericControl DivForce1Text1;
    protected HtmlGenericControl DivForce1Text2;
    protected UserControls_Button ButtonUnlockForce1;
    protected HtmlGenericControl DivForce1;
    protected HtmlGenericControl DivForce2Text1;
    protected HtmlGenericControl DivForce2Text2;
    protected UserControls_Button ButtonUnlockForce2;
    protected HtmlGenericControl DivForce2;
    protected HtmlGenericControl DivForce3Text1;
    protected HtmlGenericControl DivForce3Text2;
    protected UserControls_Button ButtonUnlockForce3;
    protected HtmlGenericControl DivForce3;
    protected HtmlGenericControl DivForce4Text1;
    protected HtmlGenericControl DivForce4Text2;
    protected UserControls_Button ButtonUnlockForce4;
    protected HtmlGenericControl DivForce4;
    protected HtmlGenericControl DivForced;
    protected UserControls_Button ButtonCfg;
    protected UserControls_Button ButtonClose;
    protected UserControls_Button ButtonOk;
    protected UpdatePanel UpdatePanelMain;
    #endregion

    #region "Page events"
    protected void Page_Init(object sender, EventArgs e)
    {
        // The entry name is URL-decoded and checked for ".." segments before it is appended to the
        // house base path.
        hba = new HouseBaseAccess(Visi2Helper.HouseBasePath + CheckEntryName(HttpUtility.UrlDecode(Request.QueryString[StrId.EntryName])));

        if (!Page.IsPostBack)
        {
            // Stored only on the first request, so later postbacks keep the page that opened the
            // popup; the configuration link uses it as its return URL.
            Referer = (Request.UrlReferrer != null) ? Request.UrlReferrer.ToString() : String.Empty;

            HtmlContainerControl DivMapPopUp = (HtmlContainerControl)Page.Master.FindControl(StrId.mapPopUp);
            DivMapPopUp.Attributes[StrId.display] = StrId.none;
        }

        // Either force text that is not empty after trimming switches the page to the forced view,
        // and the normal controls are never set up.
        if (!String.IsNullOrEmpty(hba.ReadText(StrId.Force1Activ, String.Empty).Trim()) ||
            !String.IsNullOrEmpty(hba.ReadText(StrId.Force2Activ, String.Empty).Trim()))
        {
            DisplayForced();
        }
        else
        {
            DisplayNormal();
        }

        // Konfiguration (nur für Rechte-Gruppe konfiguration)
        if (!SecurityHelper.HasRight(UserGroup.Configuration, null))
        {
            ButtonCfg.Visible = false;
        }
    }

    private static String CheckEntryName(String entryName)
    {
        // A name is rejected with HTTP 400 if any segment split on '/' or '\' trims to "..", so
        // "a/ .. /b" fails while "a/..b" passes; null or empty names are returned unchanged.
        if (!String.IsNullOrEmpty(entryName) && entryName.Split('/', '\\').Any(part => part.Trim() == ".."))
        {
            throw new HttpException(400, "Invalid entry name.");
        }

        return entryName;
    }
    #endregion

    #region "Normal"
    private void DisplayNormal()
    {
        DivNormal.Attributes[StrId.display] = StrId.displayblock;
        DivForced.Attributes[StrId.display] = StrId.none;

        // The values are read as floats with 0 as the fallback. SetHeight and SetLamPos parse them
        // with int.Parse, so they are rounded to whole numbers.
        ProcHeight.Value = ((int)Math.Round(hba.ReadFloatText(StrId.Height, 0))).ToString();
        ProcLamPos.Value = ((int)Math.Round(hba.ReadFloatText(StrId.LamPos, 0))).ToString();

        SetHeight();
        SetLamPos();


        // A missing flag reads as true, so height and lamella controls are hidden unless the entry
        // explicitly enables them.
        bool heightDisabled = hba.ReadBooleanText(StrId.SPGHDisabled, StrId.True);
        bool lamPosDisabled = hba.ReadBooleanText(StrId.SPGLPDisabled, StrId.True);
        bool lamPosManual = false;

        if (heightDisabled)
        {
            HeightDisabled.Value = StrId.No;
            DivHeight.Attributes[StrId.display] = StrId.none;
        }

        if (lamPosDisabled)
        {
            LamPosDisabled.Value = StrId.No;
            DivLamPos.Attributes[StrId.display] = StrId.none;

            // The manual lamella flag is read only when presets are disabled, so lamPosManual can
            // only be true in that case.
            lamPosManual = hba.ReadBooleanText(StrId.SPGLPManual, StrId.False);

            if (lamPosManual)
            {
                LamPosManual.Value = StrId.No;
            }
        }

        // --Main-- : set display
        if (!lamPosDisabled)
        {
            // When the height part is hidden, the lamella block takes a full row; otherwise it
            // sits inline beside the height slider.
            if (heightDisabled)
            {
                DivLamPos.Attributes[StrId.display] = StrId.displayblock;
            }
            else
            {
                DivLamPos.Attributes[StrId.display] = StrId.displayinlineblock;
            }
        }

        if (lamPosDisabled && lamPosManual)
        {
            if (heightDisabled)
            {
                DivLamPosManual.Attributes[StrId.display] = StrId.displayblock;
            }
            else
            {
                DivLamPosManual.Attributes[StrId.display] = StrId.displayinlineblock;
            }
        }

        // --Main-- : set height
        int popUpHeight = 230;

        // The popup starts at 230 px. With both parts gone it shrinks by 110 to 120 with 20 px
        // padding. With one part gone it shrinks by 55 to 175 with 10 px padding. "Gone" for the
        // lamella means presets disabled and no manual buttons.
        if (heightDisabled && lamPosDisabled && !lamPosManual)
        {
            DivMain.Attributes[StrId.padding] = StrId.Pxl20;
            popUpHeight -= 110;
        }
        else if (heightDisabled || (lamPosDisabled && !lamPosManual))
        {
            DivMain.Attributes[StrId.padding] = StrId.Pxl10;
            popUpHeight -= 55;
        }

        // A resize script is registered only when the height changed; the width stays 315.
        if (popUpHeight != 230)
        {
            ScriptManager.RegisterStartupScript(this, GetType(), sStrResizePopupMap, ScriptHelper.GetScriptResizeMapPopUp(PopUpInfo.Get(PopUpType.SetStoren_PopUpShutter).Type.ToString(), popUpHeight, 315), false);
        }

        // In two-state mode the top preset shows the auto symbol, the bottom one the off symbol,
        // and the three middle ones the medium symbol.
        if (hba.ReadBooleanText(StrId.LamPosTwoState, StrId.No))
        {
            ButtonLamPos100.Symbol = ButtonStateAuto;
            ButtonLamPos75.Symbol = ButtonStateMedium;
            ButtonLamPos50.Symbol = ButtonStateMedium;
            ButtonLamPos25.Symbol = ButtonStateMedium;
            ButtonLamPos00.Symbol = ButtonStateOff;
        }

        // An empty display value leaves the down-tilt block at its default layout, while none
        // hides it.
        DivLamPosDownTilt.Attributes[StrId.display] = hba.ReadBooleanText(StrId.DownTilt, StrId.No) ? String.Empty : StrId.none;
    }
    #endregion

    #region "Forced"
    private void DisplayForced()
    {
        DivNormal.Attributes[StrId.display] = StrId.none;
        DivForced.Attributes[StrId.display] = StrId.displayinlineblock;

        // Client-side guard that cancels the click if a second confirmation, with the Msg0213
        // text, is declined. Each unlock button asks "Deactivate ForceN?" first, then this, and
        // calls SendUnlockForceN only if both are accepted.
        String jscript;
        jscript = "if (!confirm(unescape('";
        jscript += JavaStr.Msg0213;
        jscript += @"')))";
        jscript += @"{";
        jscript += @" return;";
        jscript += @" }";

        // Forced
        ButtonUnlockForce1.OnClientClick = @" if (confirm ('Deactivate Force1?')) { " + jscript + @" SendUnlockForce1(); }";
        ButtonUnlockForce2.OnClientClick = @" if (confirm ('Deactivate Force2?')) { " + jscript + @" SendUnlockForce2(); }";
        ButtonUnlockForce3.OnClientClick = @" if (confirm ('Deactivate Force3?')) { " + jscript + @" SendUnlockForce3(); }";
        ButtonUnlockForce4.OnClientClick = @" if (confirm ('Deactivate Force4?')) { " + jscript + @" SendUnlockForce4(); }";

        List<String> value = GetForces();

        // Force block N is shown only when at least N entries were found; entries beyond the
        // fourth are not displayed.
        DivForce1.Attributes[StrId.display] = (value.Count < 1) ? StrId.none : StrId.displayblock;
        DivForce2.Attributes[StrId.display] = (value.Count < 2) ? StrId.none : StrId.displayblock;
        DivForce3.Attributes[StrId.display] = (value.Count < 3) ? StrId.none : StrId.displayblock;
        DivForce4.Attributes[StrId.display] = (value.Count < 4) ? StrId.none : StrId.displayblock;

        if (value.Count >= 1)
        {
            // Each entry has the form "user|text" as built by GetForces, so index 1 exists; the
            // two parts become the block's two text lines.
            DivForce1Text1.InnerText = value[0].Split('|')[0];
            DivForce1Text2.InnerText = value[0].Split('|')[1];
        }

        if (value.Count >= 2)
        {
            DivForce2Text1.InnerText = value[1].Split('|')[0];
            DivForce2Text2.InnerText = value[1].Split('|')[1];
        }

        if (value.Count >= 3)
        {
            DivForce3Text1.InnerText = value[2].Split('|')[0];
            DivForce3Text2.InnerText = value[2].Split('|')[1];
        }

        if (value.Count >= 4)
        {
            DivForce4Text1.InnerText = value[3].Split('|')[0];
            DivForce4Text2.InnerText = value[3].Split('|')[1];
        }
    }

    List<String> GetForces()
    {
        List<String> value = new List<String>();

        try
        {
            // Each match needs "USER", at least one non-colon character, then ": " and the rest of
            // the line. For example, "USERAdmin: service" yields MsgUser + "Admin|service". Force1
            // matches come before Force2 matches.
            var matches = Regex.Matches(hba.ReadText(StrId.Force1Activ, String.Empty), "USER([^:]+): (.+)");
            foreach (Match match in matches) value.Add(MsgStr.MsgUser + match.Groups[1] + "|" + match.Groups[2]);
            matches = Regex.Matches(hba.ReadText(StrId.Force2Activ, String.Empty), "USER([^:]+): (.+)");
            foreach (Match match in matches) value.Add(MsgStr.MsgUser + match.Groups[1] + "|" + match.Groups[2]);

        }
        catch
        {
            // Any failure while reading or matching discards partial results, so the forced view
            // shows no blocks.
            value = new List<String>();
        }

        return value;
    }
    #endregion

    #region Lamella Position
    protected void ButtonLamPos00Clicked(Object sender, EventArgs e)
    {
        ProcLamPos.Value = "0";
        SetLamPos();
        DisplayForProgramChanged();
    }
    protected void ButtonLamPos25Clicked(Object sender, EventArgs e)
    {
        // Presets use a 0–255 scale in quarter steps: 0, 63, 127, 191 and 255. They are only
        // staged here and written on OK.
        ProcLamPos.Value = 63 + String.Empty;
        SetLamPos();
        DisplayForProgramChanged();
    }

    protected void ButtonLamPos50Clicked(Object sender, EventArgs e)
    {
        ProcLamPos.Value = 127 + String.Empty;
        SetLamPos();
        DisplayForProgramChanged();
    }
    protected void ButtonLamPos75Clicked(Object sender, EventArgs e)
    {
        ProcLamPos.Value = 191 + String.Empty;
        SetLamPos();
        DisplayForProgramChanged();
    }
    protected void ButtonLamPos100Clicked(Object sender, EventArgs e)
    {
        ProcLamPos.Value = 255 + String.Empty;
        SetLamPos();
        DisplayForProgramChanged();
    }

    void SetLamPos()
    {
        // The value must be an integer string, or int.Parse throws; the stored values are rounded
        // before they are put here.
        int Value = int.Parse(ProcLamPos.Value);
        // The five bands are below 31, 31–92, 93–154, 155–216, and 217 or more, so exactly one
        // button is pressed. Each preset value falls in its own band, and a stored 100, for
        // example, lights the 50% button.
        ButtonLamPos00.Pressed = Value < 31;
        ButtonLamPos00.UpdateImageUrl();
        ButtonLamPos25.Pressed = Value >= 31 && Value < 93;
        ButtonLamPos25.UpdateImageUrl();
        ButtonLamPos50.Pressed = Value >= 93 && Value < 155;
        ButtonLamPos50.UpdateImageUrl();
        ButtonLamPos75.Pressed = Value >= 155 && Value < 217;
        ButtonLamPos75.UpdateImageUrl();
        ButtonLamPos100.Pressed = Value >= 217;
        ButtonLamPos100.UpdateImageUrl();
    }
    #endregion

    #region Lamella Position Manual
    protected void ButtonLamPosManualUpClicked(Object sender, EventArgs e)
    {
        // Manual lamella steps write straight to the entry and bypass OK.
        hba.WriteText(StrId.SPLPOpen, StrId.On);
        DisplayAfter();
    }
    protected void ButtonLamPosManualDownClicked(Object sender, EventArgs e)
    {
        hba.WriteText(StrId.SPLPClose, StrId.On);
        DisplayAfter();
    }
    #endregion

    #region Height
    void SetHeight()
    {
        // Slider.ActualVal is set from the hidden field, so the slider shows whatever height the
        // field holds.
        Slider.ActualVal = int.Parse(ProcHeight.Value);
    }

    protected void SliderClicked(Object sender, EventArgs e)
    {
        // The slider value is only copied into the hidden field; the height is written to the
        // entry later, on OK.
        ProcHeight.Value = Slider.ActualVal + String.Empty;
        DisplayForProgramChanged();
    }
    #endregion

    #region Fahrten
    protected void ButtonAufClicked(Object sender, EventArgs e)
    {
        // Movement commands write immediately. The lamella open command is added unless the
        // lamella part was marked disabled.
        hba.WriteText(StrId.SPGHUp, StrId.Go);

        if (LamPosDisabled.Value != StrId.No)
        {
            hba.WriteText(StrId.SPGLPOpen, StrId.Go);
        }

        DisplayAfter();

        // The popup closes only when the entry's AutoClose flag is set; a missing flag keeps it
        // open.
        if (hba.ReadBooleanText(StrId.AutoClose, StrId.False))
        {
            CloseMapPopUp();
        }
    }
    protected void ButtonStopClicked(Object sender, EventArgs e)
    {
        hba.WriteText(StrId.SPGHStop, StrId.On);

        if (LamPosDisabled.Value != StrId.No)
        {
            hba.WriteText(StrId.SPGLPStop, StrId.On);
        }

        DisplayAfter();

        if (hba.ReadBooleanText(StrId.AutoClose, StrId.False))
        {
            CloseMapPopUp();
        }
    }
    protected void ButtonAbClicked(Object sender, EventArgs e)
    {
        hba.WriteText(StrId.SPGHDown, StrId.Go);

        if (LamPosDisabled.Value != StrId.No)
        {
            hba.WriteText(StrId.SPGLPClose, StrId.Go);
        }

        DisplayAfter();

        if (hba.ReadBooleanText(StrId.AutoClose, StrId.False))
        {
            CloseMapPopUp();
        }
    }

    protected void ButtonDownTiltClicked(Object sender, EventArgs e)
    {
        hba.WriteText(StrId.SPGHDownTilt, StrId.Go);

        // Down-tilt closes the popup unconditionally, without checking AutoClose.
        CloseMapPopUp();
    }
    #endregion

    #region Konfiguration
    protected void ButtonCfgClicked(Object sender, EventArgs e)
    {
        // The configuration page is looked up from the shutter popup entry. The entry name and
        // return URL are appended URL-encoded.
        String configUrl = PopUpInfo.Get(PopUpType.SetStoren_PopUpShutter).ConfigPage;
        // The entry name and return URL are appended URL-encoded after the query keys from StrId.
        configUrl = configUrl + StrId.Q_EntryName + Visi2Helper.UrlEncode(hba.EntryName);
        configUrl = configUrl + StrId.Q_RefUrl + Visi2Helper.UrlEncode(Referer);
        // The last argument lets the ScriptManager wrap the function in script tags.
        ScriptManager.RegisterStartupScript(Page, GetType(), JavaStr.OpenConfigFunction, JavaStr.GetOpenConfigFunction(configUrl), true);
    }
    #endregion

    #region OkCancel
    void DisplayForProgramChanged()
    {
        // Staged changes show OK and hide Close, so the user must confirm before anything is
        // written.
        ButtonOk.Visible = true;
        ButtonClose.Visible = false;
    }

    void DisplayAfter()
    {
        // After a direct command there is nothing to confirm, so Close replaces OK.
        ButtonOk.Visible = false;
        ButtonClose.Visible = true;

        // The stored values are read back and rounded, so the slider and preset buttons reflect
        // the entry rather than staged values.
        ProcHeight.Value = ((int)Math.Round(hba.ReadFloatText(StrId.Height, 0))).ToString();
        ProcLamPos.Value = ((int)Math.Round(hba.ReadFloatText(StrId.LamPos, 0))).ToString();

        SetHeight();
        SetLamPos();
    }

    protected void ButtonOkClicked(Object sender, EventArgs e)
    {
        // write required data
        hba.ReadText(StrId.Height, String.Empty);
        // Height is written only when the disabled flag reads false; as in DisplayNormal, a
        // missing flag counts as disabled.
        if (!hba.ReadBooleanText(StrId.SPGHDisabled, StrId.True))
        {
            hba.WriteText(StrId.Height, ProcHeight.Value);
        }
        // The read results are discarded; only the flag check decides whether LamPos is written.
        hba.ReadText(StrId.LamPos, String.Empty);
        if (!hba.ReadBooleanText(StrId.SPGLPDisabled, StrId.True))
        {
            hba.WriteText(StrId.LamPos, ProcLamPos.Value);
        }

        // close popup
        CloseMapPopUp();
    }

    protected void ButtonCloseClicked(Object sender, EventArgs e)
    {
        // close popup
        CloseMapPopUp();
    }

    void CloseMapPopUp()
    {
        // Closing runs as a startup script, so it takes effect in the browser after this postback
        // returns.
        ScriptManager.RegisterStartupScript(this, GetType(), sStrCloseMapPopup, ScriptHelper.GetScriptCloseMapPopUp(), false);
    }
    #endregion

    #region "Forced"
    protected void ButtonUnlockForce1Clicked(Object sender, EventArgs e)
    {
        // The block's two displayed lines are passed as the user text and the log text.
        UnlockForced(DivForce1Text1.InnerText, DivForce1Text2.InnerText);
    }
    protected void ButtonUnlockForce2Clicked(Object sender, EventArgs e)
    {
        UnlockForced(DivForce2Text1.InnerText, DivForce2Text2.InnerText);
    }
    protected void ButtonUnlockForce3Clicked(Object sender, EventArgs e)
    {
        UnlockForced(DivForce3Text1.InnerText, DivForce3Text2.InnerText);
    }
    protected void ButtonUnlockForce4Clicked(Object sender, EventArgs e)
    {
        UnlockForced(DivForce4Text1.InnerText, DivForce4Text2.InnerText);
    }

    void UnlockForced(String user, String log)
    {
        // UnlockForce1 is chosen only when the displayed user text is exactly MsgStr.MsgUser; any
        // other text selects UnlockForce2.
        String value = user == MsgStr.MsgUser ? StrId.UnlockForce1 : StrId.UnlockForce2;
        String jscript = value;
        // The entry name and log text go inside single-quoted JavaScript literals, so both are
        // escaped first; for example, entry "Hall" and log "it's" give Fn('Hall', 'it\'s');.
        jscript += "('" + EscapeScriptString(hba.EntryName) + "', '";
        jscript += EscapeScriptString(log);
        jscript += "');";

        // The generated call is passed to ScriptRunner.RunScript, and the popup is closed
        // afterwards.
        Visi2Helper.ScriptRunner.RunScript(jscript);
        CloseMapPopUp();
    }

    static String EscapeScriptString(String text)
    {
        // Null or empty input is returned as is.
        if (String.IsNullOrEmpty(text))
        {
            return text;
        }

        // Backslashes are doubled first, so the backslashes added for quotes and line breaks are
        // not doubled again.
        return text.Replace("\\", "\\\\").Replace("'", "\\'").Replace("\r", "\\r").Replace("\n", "\\n");
    }
    #endregion !Forced
}
