/*
 * Code-behind for a page that adapts to the requesting browser and turns button clicks into
 * controller commands. On init it seeds the PdaExtendedMode hidden field, takes PDA or normal mode
 * from the "mode" query string into IsPdaMode, and shows DivCommand when PDA mode is on. Each
 * button handler clears PosX and PosY to "0", then calls ASPHelper.GetObject().SendCommand with
 * the same command value and a fixed per-button code, passing the Command, PosX and PosY controls
 * along. One handler only flips the PdaExtendedMode flag and sends nothing.
 */
using System;
using System.Data.SqlTypes;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using ASP;

public partial class Panels_Computer_Video_ShowVideo : System.Web.UI.Page
{
    #region Protected methods

    protected override void OnInit(EventArgs e)
    {
        // Runs before base.OnInit, which raises the Init event, so the mode fields and DivCommand
        // visibility are already set when Init handlers on the page run.
        setBrowserDetectMode();
        base.OnInit(e);
    }

    /// <summary>
    /// Page load
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {        
        return;
        
    }

    #endregion

    #region Page mode management

    /// <summary>
    /// True only when the browser's reported input type is exactly "keyboard"; any other value
    /// gives false.
    /// </summary>
    public static bool IsCapableForPDAExtenedMode(HttpRequest e)
    {
        return e.Browser.InputType == "keyboard";
    }

    /// <summary>
    /// Sets settings for browser
    /// </summary>
    protected void setBrowserDetectMode()
    {
        
        // Only an empty value is replaced: "" becomes "0", while "1" or "0" is kept, so a value
        // already in the field survives this step.
        PdaExtendedMode.Value = PdaExtendedMode.Value == "" ? "0" : PdaExtendedMode.Value;        
        
        // A missing "mode" parameter becomes "" and falls to default. Matching is case-sensitive,
        // so "PDA" also falls to default. In that case IsPdaMode keeps whatever value it already
        // had.
        switch (Request.QueryString["mode"] != null ? Request.QueryString["mode"].ToString() : "")
        {
            case "pda":
                IsPdaMode.Value = "1";
                break;
            case "normal":
                IsPdaMode.Value = "0";
                break;
            default:            
                break;
        }

        // This only ever makes DivCommand visible. When PDA mode is off, its visibility is left as
        // the markup or earlier code set it.
        if (IsPdaMode.Value == "1")
        {
            // Update layout
            DivCommand.Visible = true;
        }
    }



    #endregion

    // Return state of the mode as text "1"=Enabled or "0"=Normal 
    public string GetText(string valueString) {
        // Any value other than "1", including null or "0", yields "Normal"; for example "1" gives
        // "Enabled".
        return (valueString == "1" ? "Enabled" : "Normal");
    }

    protected void ButtonDefaultClicked(object sender, EventArgs e)
    {
        // Every button handler below sends this same command value and differs only in param_1.
        // Here param_1 is 601, and param_2 is always 0.
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 601;
        int param_2 = 0;

        // The position fields are reset before every send, so no earlier coordinates travel with a
        // button command.
        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command,param_1,param_2,Command,PosX,PosY);
    }

    protected void ButtonVolumeDownClicked(object sender, EventArgs e)
    {
        // Same pattern as ButtonDefaultClicked, with code 602.
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 602;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonVolumeUpClicked(object sender, EventArgs e)
    {
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 603;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);

    }

    protected void ButtonMuteClicked(object sender, EventArgs e)
    {
        // Same pattern, with code 604.
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 604;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonConsumerOffClicked(object sender, EventArgs e)
    {        
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 605;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonConsumerOnClicked(object sender, EventArgs e)
    {
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 606;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonConfigClicked(object sender, EventArgs e)
    {        
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 607;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonF1Clicked(object sender, EventArgs e)
    {
        // The F1 to F4 handlers use consecutive codes 608 through 611.
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 608;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonF2Clicked(object sender, EventArgs e)
    {
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 609;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonF3Clicked(object sender, EventArgs e)
    {
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 610;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }

    protected void ButtonF4Clicked(object sender, EventArgs e)
    {
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        int param_1 = 611;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    }


    protected void ButtonSourceClicked(object sender, EventArgs e)
    {
        int command = (int)DUIDU.OndemandControllerAspCommandGet;
        // Uses 1012, which lies outside the 601 to 611 run used by the other buttons.
        int param_1 = 1012;
        int param_2 = 0;

        PosX.Value = "0";
        PosY.Value = "0";

        ASPHelper.GetObject().SendCommand(command, param_1, param_2, Command, PosX, PosY);
    
    }

    protected void ButtonPdaExtendedModeClicked(object sender, EventArgs e)
    {
        // Flips the flag: "1" becomes "0", and any other value, such as "0" or "", becomes "1".
        // Nothing is sent to ASPHelper.
        PdaExtendedMode.Value = PdaExtendedMode.Value == "1" ? "0" : "1";
    }

}
