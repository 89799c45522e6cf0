/*
 * Backs a camera popup. Page_Load resolves the "path" query value under the house base, checks it
 * and keeps the entry in a field. Because Page_Load runs on every postback before the click
 * handlers, that field and _prgDefaultRec are always filled when the handlers read them. It also
 * sets up the thumbnail refresh and the record button. The handlers build URLs for the live view,
 * history and configuration pages and register them as startup scripts, or run the record script.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using InterfacesAndClasses;
using ScriptRunner;
using HouseBaseData;

public partial class Panels_Computer_Assistants_VideoCamera_PopUpCamera : Visi2PageBase
{

    HouseBaseAccess houseBaseAccess;
    string _prgDefaultRec;

    protected void Page_Load(object sender, EventArgs e)
    {
        // This is plain concatenation, so the decoded value needs its own leading separator unless
        // HouseBasePath ends with one. Otherwise the path lands beside the base and the check
        // below rejects it.
        string entryPath = Visi2Helper.HouseBasePath + System.Web.HttpUtility.UrlDecode(Request.QueryString["path"]);
        EnsureInsideBase(Visi2Helper.HouseBasePath, entryPath);
        houseBaseAccess = new HouseBaseAccess(entryPath);

        if (!Page.IsPostBack)
        {
            // The referrer is taken only on the first request, because a postback's referrer is
            // this page. Referer is later sent as BackAds and to the popup scripts.
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        // Users without the SensorSettings_Edit right don't see the configuration button.
        if (!SecurityHelper.HasRight("SensorSettings_Edit", null))
        {
            ButtonCfg.Visible = false;
        }

        // This uses the raw, undecoded query value. QueryString keys ignore case, so "Path" reads
        // the same parameter as "path" above.
        CamPic.Source = Request.QueryString["Path"] + @"\StandPic_Picture_Tumb.jpg";

        int PicPerMin = houseBaseAccess.ReadIntegerText("StandPic_PicPerMin", 60);
        if (PicPerMin > 0)
        {
            // The default of 60 per minute gives 60/60*1000 = 1000 ms, and 12 gives 5000 ms. A
            // value of 0 or less leaves the control's interval as it was.
            CamPic.RefreshSpeedInMillis = (int)((60f / (float)PicPerMin) * 1000);
        }
        // A rate of 1000 per minute gives 60 ms, which is raised to 100 here.
        if (CamPic.RefreshSpeedInMillis < 100)
            CamPic.RefreshSpeedInMillis = 100;

        _prgDefaultRec = houseBaseAccess.ReadText("Prg_Rec_Button", string.Empty);
        if (!string.IsNullOrWhiteSpace(_prgDefaultRec))
        {
            ButtonRec.Tooltip = _prgDefaultRec;
        }

        // The record button appears only when Prg_Rec_Button holds non-blank text, which also
        // becomes its tooltip.
        ButtonRec.Visible = !string.IsNullOrWhiteSpace(_prgDefaultRec);
    }
    protected void ButtonViewCamPicClicked(object sender, EventArgs e)
    {
        string popUpUrl = "../Assistants/VideoCamera/ViewVideoCamera.aspx?cam=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
        popUpUrl += "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, 
            ScriptHelper.GetScriptNewParentPage(popUpUrl, houseBaseAccess.EntryName, Referer));
    }
    protected void ButtonHistory_Click(object sender, EventArgs e)
    {
        // The first non-empty key wins, in the order video, photo, time-lapse, LogInstance. If all
        // four are empty, LogInstance is sent empty.
        string log = houseBaseAccess.ReadText("RecVideo_LogAndRecord", string.Empty);
        if (string.IsNullOrEmpty(log))
        {
            log = houseBaseAccess.ReadText("RecPhoto_LogAndRecord", string.Empty);
        }
        if (string.IsNullOrEmpty(log))
        {
            log = houseBaseAccess.ReadText("TimeLapse_LogAndRecord", string.Empty);
        }
        if (string.IsNullOrEmpty(log))
        {
            log = houseBaseAccess.ReadText("LogInstance", string.Empty);
        }

        string popUpUrl = @"../Assistants/LogAndRecord/Records.aspx?LogInstance=" + log;

        Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, 
            ScriptHelper.GetScriptNewParentPage(popUpUrl, houseBaseAccess.EntryName, Referer));
    }
    protected void ButtonRec_Click(object sender, EventArgs e)
    {
        // The record script runs only when Prg_Rec_Button has text, re-read by Page_Load on this
        // postback.
        if (!string.IsNullOrEmpty(_prgDefaultRec))
            ScriptRunnerWrapper.RunScript(new HBNode(houseBaseAccess.HauseBasePath), "Prg_Rec_Button", null);
    }
    private static void EnsureInsideBase(string basePath, string entryPath)
    {
        string baseFull = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        string entryFull = Path.GetFullPath(string.IsNullOrEmpty(entryPath) ? "." : entryPath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        // For example, with a base of C:\H, an entry of C:\H\..\X normalises to C:\X and is
        // refused, while C:\H\Cam passes.
        if (!entryFull.Equals(baseFull, StringComparison.OrdinalIgnoreCase)
            && !entryFull.StartsWith(baseFull + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid path.");
        }
    }
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        string popUpUrl = PopUpInfo.Get(PopUpType.ConfigCamera).ConfigPage;
        popUpUrl += "?entryname=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
        popUpUrl += "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + popUpUrl + "');", true);
    }
}
