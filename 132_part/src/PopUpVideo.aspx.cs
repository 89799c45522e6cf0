/*
 * Code-behind for a pop-up video control: it opens the house-base entry named by the decoded path
 * query value and evaluates its text settings as booleans to hide buttons and set their pressed
 * state. Clicks run the entry's named scripts. The power, mute and default clicks then schedule a
 * delayed client postback so the new state is redrawn, while the two volume clicks do not. The
 * entry accessor is rebuilt in Page_Load on every request, so the handlers rely on Page_Load
 * having run first.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.Configuration;
using ScriptRunner;
using HouseBaseData;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_SetVideo_PopUpVideo : Visi2PageBase
{
    /// <summary>
    /// Rebuilt on each request from the decoded path. Every click handler reads its path or entry
    /// name.
    /// </summary>
    private HouseBaseAccess _houseBaseAccess;

    protected void Page_Load(object sender, EventArgs e)
    {
        String path = HttpUtility.UrlDecode(Request.QueryString["path"]);
        // A path with a segment made only of dots, such as 'a/../b', gets a 400 before it is
        // appended to the house-base root.
        if (ContainsParentSegment(path))
            throw new HttpException(400, "Bad Request");
        _houseBaseAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + path);

        if (!IsPostBack)
        {
            // Captured only on the first load, so later postbacks, whose referrer is this page,
            // keep the original caller as the configuration page's back link.
            Referer = (Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : String.Empty);
        }

        //////////////// set parameters in user control 

        if (ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Disabled_On", "False")))
            ButtonConsumerOn.Visible = false;
        // Both volume buttons are hidden by the one Disabled_Volume setting.
        if (ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Disabled_Volume", "False")))
            ButtonVolumeDown.Visible = false;
        if (ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Disabled_Volume", "False")))
            ButtonVolumeUp.Visible = false;
        if (ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Disabled_Mute", "False")))
            ButtonMute.Visible = false;
        if (ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Disabled_Default", "False")))
            ButtonDefault.Visible = false;

        // Pressed states are set on postbacks too, so they follow the current settings after each
        // script run.
        ButtonConsumerOff.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_Off", "False"));
        ButtonConsumerOn.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_On", "False"));
        ButtonMute.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_Mute", "False"));

        if (!SecurityHelper.HasRight("MediaVideo_Edit"))
            ButtonCfg.Visible = false;
    }

    // Buttons

    protected void ButtonConsumerOffClicked(object sender, EventArgs e)
    {
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_Off");
        ManualPostBack();
    }

    protected void ButtonConsumerOnClicked(object sender, EventArgs e)
    {
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_On");
        ManualPostBack();
    }

    protected void ButtonVolumeDownClicked(object sender, EventArgs e)
    {
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_VolDn");
    }

    protected void ButtonVolumeUpClicked(object sender, EventArgs e)
    {
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_VolUp");
    }

    protected void ButtonMuteClicked(object sender, EventArgs e)
    {
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_Mute");
        ManualPostBack();
    }

    protected void ButtonDefaultClicked(object sender, EventArgs e)
    {
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_Default");
        ManualPostBack();
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        String url = PopUpInfo.Get(PopUpType.MediaVideoDev).ConfigPage;
        // The configuration page receives the encoded entry name and the saved referrer as its
        // return address.
        url += "?entryname=" + Visi2Helper.UrlEncode(_houseBaseAccess.EntryName);
        url += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }

    private static bool ContainsParentSegment(String path)
    {
        if (String.IsNullOrEmpty(path))
            return false;
        // Both slash kinds split segments. Trimming also catches ' .. ', while a lone '.' passes
        // because at least two dots are required.
        foreach (String segment in path.Split('/', '\\'))
        {
            String trimmed = segment.Trim();
            if (trimmed.Length >= 2 && trimmed.Trim('.').Length == 0)
                return true;
        }
        return false;
    }

    private void ManualPostBack(int timeInMs = 500)
    {
        // The fixed key 'manualPostBack' allows only one registration per request. The client
        // calls manualPostBack after timeInMs, which defaults to 500 ms.
        ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "manualPostBack", "setTimeout('manualPostBack();', " + timeInMs + ");", true);
    }

    protected void ButtonGotoClicked(object sender, EventArgs e)
    {
        // The entry name is URL-encoded and then escaped for a JavaScript string before it becomes
        // the ShowVideo consumer parameter.
        ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(String), String.Empty, "top.setTab('Video'); top.setTab2('Video', '/Visi2/Panels/Computer/Video/ShowVideo.aspx?consumer=" + HttpUtility.JavaScriptStringEncode(HttpUtility.UrlEncode(_houseBaseAccess.EntryName)) + "', '', false);", true);
    }
}
