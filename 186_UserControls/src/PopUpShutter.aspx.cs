/*
 * Runs a popup that operates one shutter. Init builds the HBShutter from the house base path plus
 * the decoded query path and hands it to the embedded control. It also writes the shutter's path,
 * parameters, entry name and type label into data attributes of the info element. Each button
 * handler sends a text command naming the shutter's entry through ScriptRunnerWrapper. It then
 * either swaps OK for Close while storing the current height and LamPos, or closes the popup with
 * a startup script. Because hbShutter is rebuilt in Page_Init on every request, click handlers
 * later in that request can use it.
 */
using System;
using System.Data.SqlClient;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Actors;
using System.Globalization;

public partial class Panels_Computer_Assistants_SetStoren_PopUpShutter : Visi2PageBase
{

    protected void Page_Init(object sender, EventArgs e)
    {
        hbShutter = new HBShutter(Visi2Helper.HouseBasePath+HttpUtility.UrlDecode(Request.QueryString["path"]));

        shutterMobile.HbNode = hbShutter;

        // A backslash is prefixed to the relative path before it is encoded.
        popUpInfo.Attributes["data-subpath"] = Visi2Helper.UrlEncode("\\" + hbShutter.HouseBasePathRelative);

        popUpInfo.Attributes["data-params"] = SmartIconHelper.CreateUrl(hbShutter, Application);
        popUpInfo.Attributes["data-entryname"] = hbShutter.EntryName;

        popUpInfo.Attributes["data-defaultinfotext"] = HouseBaseData.HBNode.GetResourcedType(hbShutter.HouseBaseType);


        if (!IsPostBack)
        {
            // Referer is captured only on the first load, since a postback's referrer would be
            // this page itself. ButtonCfgClicked later passes it on as BackAds.
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
            // Hides the master page's close container when the popup is first shown.
            var divButtonClose=(HtmlContainerControl)Page.Master.FindControl("DivButtonClose");
            divButtonClose.Attributes["style"] = "display:none";
        }

        // Registered on every request, including postbacks. The three setup functions run 300, 305
        // and 310 ms later, in that order, while the button container fades from 0.1 to full
        // opacity over 300 ms.
        ScriptManager.RegisterStartupScript(Page, GetType(), "register",
            "setTimeout(registerPopupEvents,300);" +
            "setTimeout(initDefaultButtons,305);" +
            "setTimeout(registerDefaultButtonEvents,310);" +
            "$('.ib_mobile_ButtonContainer').css('opacity','0.1').animate({opacity:1},300);",
            true);

        // ohne Bearbeitungsrecht: Einstellen-Knopf ausblenden
        if (!SecurityHelper.HasRight("ActorSettings_Edit"))
        {
            // Checked on every request, so the button stays hidden on postbacks too.
            ButtonCfg.Visible = false;
        }

    }



    /// <summary>
    /// Shutter for the current request, created in Page_Init; every handler below depends on it.
    /// </summary>
    private HouseBaseData.Actors.HBShutter hbShutter;

    protected void ButtonLamPosManualUpClicked(object sender, EventArgs e)
    {
        // Manual up sends 255 as LamPos; the down handler sends 0.
        ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterLamPos \"" + hbShutter.EntryName + "\", 255", null);
        ShowCloseButton();
    }

    protected void ButtonLamPosManualDownClicked(object sender, EventArgs e)
    {
        ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterLamPos \"" + hbShutter.EntryName + "\", 0", null);
        ShowCloseButton();
    }

    protected void ButtonAufClicked(object sender, EventArgs e)
    {
        // When LamPosDisabled holds "1", the command switches from ShutterUp to setting the height
        // to 255. Stop and Down follow the same pattern with -1 and 0.
        if (LamPosDisabled.Value != "1") // !lamPos
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "ShutterUp \"" + hbShutter.EntryName + "\"", null);
        }
        else 
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterHeight \"" + hbShutter.EntryName + "\", 255", null);
        }

        ShowCloseButton();

        // Close is shown first; the popup then closes only if the shutter is set to close after
        // up, stop or down.
        if (hbShutter.ClosePopUpOnUpStopDown)
        {
            ClosePopUp();
        }
    }

    protected void ButtonStopClicked(object sender, EventArgs e)
    {
        if (LamPosDisabled.Value != "1") // !lamPos
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "ShutterStop \"" + hbShutter.EntryName + "\"", null);
        }
        else 
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterHeight \"" + hbShutter.EntryName + "\", -1", null);
        }

        ShowCloseButton();

        if (hbShutter.ClosePopUpOnUpStopDown)
        {
            ClosePopUp();
        }
    }

    protected void ButtonAbClicked(object sender, EventArgs e)
    {
        if (LamPosDisabled.Value != "1") // !lamPos
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "ShutterDown \"" + hbShutter.EntryName + "\"", null);
        }
        else 
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterHeight \"" + hbShutter.EntryName + "\", 0", null);
        }

        ShowCloseButton();
        if (hbShutter.ClosePopUpOnUpStopDown)
        {
            ClosePopUp();
        }
    }

    protected void ButtonDownTiltClicked(object sender, EventArgs e)
    {
        // Sends -2 as LamPos and closes at once, without storing values or showing Close.
        ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterLamPos \"" + hbShutter.EntryName + "\", -2", null);
        ClosePopUp();
    }
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // For entry "S1", this yields the config page followed by "?entryname=S1&BackAds=", then
        // the URL-encoded referrer.
        String configPage = PopUpInfo.Get(PopUpType.Shutter).ConfigPage;
        configPage += "?entryname=" + Visi2Helper.UrlEncode(hbShutter.EntryName);
        configPage += "&" + "BackAds=" + Visi2Helper.UrlEncode(Referer);
        // Calls setUrlOfCurrentIframe in the top window, which receives the built URL.
        ScriptManager.RegisterStartupScript(Page, GetType(), "showConfigPage", "top.setUrlOfCurrentIframe('" + configPage + "');", true);
    }

    private void ShowOkButton()
    {
        ButtonOk.Visible = true;
        ButtonClose.Visible = false;
    }

    private void ShowCloseButton()
    {
        ButtonOk.Visible = false;
        ButtonClose.Visible = true;
        // Snapshots the current height and LamPos as text; ButtonOkClicked later checks these
        // fields and sends them.
        ProcHeight.Value = hbShutter.VisiHeight + "";
        ProcLamPos.Value = hbShutter.VisiLamPos + "";
    }

    private static bool IsNumber(string value)
    {
        double number;
        // Allows only an optional sign and a decimal point, parsed with the invariant culture.
        // "-12.5" passes, while "1,5", "1e3", " 5" and "" fail.
        return double.TryParse(value, NumberStyles.AllowLeadingSign | NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, out number);
    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        // A value is treated as unusable when the shutter disables it or its field text is not
        // numeric.
        bool bHeight = hbShutter.HeightDisabled || !IsNumber(ProcHeight.Value);
        bool bLamPos = hbShutter.LamPosDisabled || !IsNumber(ProcLamPos.Value);
        // If both values are usable, one SetShutterValue command is sent; otherwise only the
        // usable one is sent. For example, height "50" with LamPos "x" sends SetShutterHeight
        // "S1", 50. If neither is usable, nothing is sent, but the popup still closes.
        if (!bHeight && !bLamPos)
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterValue \"" + hbShutter.EntryName + "\", " + ProcHeight.Value + ", " + ProcLamPos.Value, null);
        }
        else if (!bHeight)
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterHeight \"" + hbShutter.EntryName + "\", " + ProcHeight.Value, null);
        }
        else if (!bLamPos)
        {
            ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, "SetShutterLamPos \"" + hbShutter.EntryName + "\", " + ProcLamPos.Value, null);
        }

        ClosePopUp();
    }

    protected void ButtonCloseClicked(object sender, EventArgs e)
    {
        ClosePopUp();
    }

    private void ClosePopUp()
    {
        // The helper's script is inserted as returned, with no script tags added, and is
        // registered against this page.
        ScriptManager.RegisterStartupScript(this, GetType(), "closePopUp", ScriptHelper.GetScriptCloseMapPopUp(), false);
    }

    private void RunShutterReset(String text1, String text2)
    {
        // Any text1 other than exactly "Zwangs-Ab" selects ShutterResetForceUp.
        string cmdMerker = text1 == "Zwangs-Ab" ? "ShutterResetForceDown" : "ShutterResetForceUp";

        string cmd;
        // For text1 "Zwangs-Ab", entry "S1" and text2 "x", this builds: ShutterResetForceDown
        // "S1", "x", False.
        cmd = cmdMerker + " \"" + hbShutter.EntryName + "\", \"" + text2 + "\", " + "False";

        ScriptRunner.ScriptRunnerWrapper.RunScript(hbShutter, null, cmd, null);
        ClosePopUp();
    }


}
