/*
 * Code-behind for the camera configuration page whose controls the layout class builds. OnInit
 * fetches or creates a per-session cache object. OnLoad turns away users who are not logged in and
 * keeps the chosen recording hour in session. Page_PreRender fills the controls once, from request
 * parameters or else from the user's computer settings. ButtonClick either changes the hour and
 * reloads, or calls SendConfig, which packs every setting into the configuration command and moves
 * on to the report page.
 */
using System;

using System.Data;

using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.ServiceModel.Syndication;

public partial class Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera : System.Web.UI.Page
{
    /// <summary>
    /// Filled in OnLoad from session, with "00:00" when nothing is stored. The hour buttons step
    /// this value.
    /// </summary>
    protected string RecVideoHour { get; set; }

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);
        // Get-or-create, so repeated requests in one session share the same cache object and its
        // PageInitialized flag.
        if (SessionAscx.GetCacheItem("ConfigVideoCameraAscx") == null)
        {
            SessionAscx.NewCacheItem("ConfigVideoCameraAscx", new CacheConfigVideoCameraAscx());
        }
        _cacheConfigVideoCameraAscx = (CacheConfigVideoCameraAscx)SessionAscx.GetCacheItem("ConfigVideoCameraAscx");
        _uiControlMethods = new UiControlMethods(Page);
    }

    protected override void OnLoad(EventArgs e)
    {
        // No-cache headers go out before the redirect so the browser does not show a stored copy
        // of this page after logout.
        if (!UserAccount.IsUserLoggedIn())
        {
            Response.CacheControl = "no-cache";
            Response.AddHeader("Pragma", "no-cache");
            Response.Expires = -1;
            Response.Redirect("~/Default.aspx");
            return;
        }
        // When Step is 0, every input is disabled first and then only the picture quality, log
        // entries and log column controls are enabled again. Swapping the order would leave those
        // disabled too.
        if (Step == 0)
        {
            Utils.DisableAllInput(this);
            ListBoxPhotoPicQuality.Enabled = true;
            ListBoxLogRecPhoto.Enabled = true;
            TextBoxLogRecPhotoColumm.Enabled = true;
        }
        // A request value wins and is saved to session, so the hour survives the parameterless
        // redirects that ButtonClick issues.
        if (!string.IsNullOrEmpty(UiControlMethods.GetRequestString(Request, "RecVideoHour", "")))
        {
            Session["VideoCameraPickerSelectHour"] = UiControlMethods.GetRequestString(Request, "RecVideoHour", "");
        }
        RecVideoHour = Convert.ToString(Session["VideoCameraPickerSelectHour"]);
        if (string.IsNullOrEmpty(RecVideoHour))
        {
            RecVideoHour = "00:00";
        }
        // The back button clears the stored hour, so after the reload RecVideoHour falls back to
        // "00:00".
        if (UiControlMethods.GetRequestString(Request, "BTN_BACK", "") == "←")
        {
            Session["VideoCameraPickerSelectHour"] = "";
            Response.Redirect("ConfigVideoCamera.aspx", true);
            return;
        }
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Fills controls only while PageInitialized is false, then sets it. Later requests keep
        // the values already in the controls until SendConfig clears the cache.
        if (!_cacheConfigVideoCameraAscx.PageInitialized)
        {
            // Request parameters override saved settings. The boolean LogRecVideo maps to "1" or
            // "0", and LogRecPhoto maps any positive count to "1", so 3 selects "1" and 0 selects
            // "0".
            ConfigRowLogRecVideo.ConfigValue = Convert.ToString(UiControlMethods.GetRequestString(Request, "LogRecVideo", (UserConfig.ComputerSettings.LogRecVideo ? "1" : "0")));
            PrgVideoOverlay.SelectedPrgFilename = UiControlMethods.GetRequestString(Request, "PrgVideoOverlay", UserConfig.ComputerSettings.PrgVideoOverlay);
            TextBoxVideoSendRecDefault.Text = UiControlMethods.GetRequestString(Request, "VideoSendRecDefault", UserConfig.ComputerSettings.VideoSendRecDefault);
            _uiControlMethods.SetListBoxStringValue(
                ListBoxPhotoPicQuality,
                UiControlMethods.GetRequestString(Request, "PhotoPicQuality", Convert.ToString(UserConfig.ComputerSettings.PhotoPicQuality))
            );
            PrgPhotoOverlay.SelectedPrgFilename = UiControlMethods.GetRequestString(Request, "PrgPhotoOverlay", UserConfig.ComputerSettings.PrgPhotoOverlay);
            _uiControlMethods.SetListBoxStringValue(
                ListBoxLogRecPhoto,
                UiControlMethods.GetRequestString(Request, "LogRecPhoto", (UserConfig.ComputerSettings.LogRecPhoto > 0 ? "1" : "0"))
            );
            TextBoxLogRecPhotoColumm.Text = UiControlMethods.GetRequestString(Request, "LogRecPhotoColumm", Convert.ToString(UserConfig.ComputerSettings.LogRecPhotoColumm));
            TextBoxPhotoSendRecDefault.Text = UiControlMethods.GetRequestString(Request, "PhotoSendRecDefault", UserConfig.ComputerSettings.PhotoSendRecDefault);

            _cacheConfigVideoCameraAscx.PageInitialized = true;
        }
    }

    protected void ButtonClick(object sender, EventArgs e)
    {
        var buttonId = "";
        // Exact type match: any other sender leaves buttonId empty and falls through to the plain
        // reload.
        if (sender != null && sender.GetType() == typeof(ImageButton))
        {
            buttonId = ((ImageButton)sender).ID;
        }

        if (buttonId == "BtnRecHourGetClock")
        {
            Session["VideoCameraPickerSelectHour"] = "";
            Response.Redirect("ConfigVideoCamera.aspx", true);
            return;
        }
        // Steps of 60 and 1 move the hour by an hour or a minute. The result goes to session, and
        // the redirect lets OnLoad pick it up.
        if (buttonId == "BtnRecHourMinusHour")
        {
            Session["VideoCameraPickerSelectHour"] = (UserConfig.Minus(RecVideoHour, 60));
            Response.Redirect("ConfigVideoCamera.aspx", true);
            return;
        }
        if (buttonId == "BtnRecHourMinusMinute")
        {
            Session["VideoCameraPickerSelectHour"] = (UserConfig.Minus(RecVideoHour, 1));
            Response.Redirect("ConfigVideoCamera.aspx", true);
            return;
        }
        if (buttonId == "BtnRecHourPlusMinute")
        {
            Session["VideoCameraPickerSelectHour"] = (UserConfig.Plus(RecVideoHour, 1));
            Response.Redirect("ConfigVideoCamera.aspx", true);
            return;
        }
        if (buttonId == "BtnRecHourPlusHour")
        {
            Session["VideoCameraPickerSelectHour"] = (UserConfig.Plus(RecVideoHour, 60));
            Response.Redirect("ConfigVideoCamera.aspx", true);
            return;
        }
        if (buttonId == "BTN_FORWARD_COMMAND_A")
        {
            // Send config
            SendConfig();
            return;
        }
        if (buttonId == "BTN_FORWARD_REAPEAT")
        {
            Response.Redirect("ConfigVideoCamera.aspx", true);
            return;
        }

        Response.Redirect("ConfigVideoCamera.aspx", true);
    }

    /// <summary>
    /// Builds a query string that starts with "?". Overlay programs are URL-encoded and only added
    /// when set. Send texts are Base64, so "ab" becomes "YWI=". The string is spliced in after each
    /// "SwitchID=1" in the command, and if that text is absent the command stays unchanged.
    /// </summary>
    private void SendConfig()
    {
        string strVariables = "?LogRecVideo=" + (ConfigRowLogRecVideo.ConfigValue == "1" ? "1" : "0");
        if (!string.IsNullOrEmpty(PrgVideoOverlay.SelectedPrgFilename))
        {
            strVariables += "&PrgVideoOverlay=" + Server.UrlEncode(PrgVideoOverlay.SelectedPrgFilename);
        }
        strVariables += "&VideoSendRecDefault=" + base64ForUrlEncode(TextBoxVideoSendRecDefault.Text);
        strVariables += "&PhotoPicQuality=" + Convert.ToString(ListBoxPhotoPicQuality.SelectedValue);
        if (!string.IsNullOrEmpty(PrgPhotoOverlay.SelectedPrgFilename))
        {
            strVariables += "&PrgPhotoOverlay=" + Server.UrlEncode(PrgPhotoOverlay.SelectedPrgFilename);
        }
        strVariables += "&LogRecPhoto=" + Convert.ToString(ListBoxLogRecPhoto.SelectedValue);
        strVariables += "&LogRecPhotoColumm=" + Convert.ToString(TextBoxLogRecPhotoColumm.Text);
        strVariables += "&PhotoSendRecDefault=" + base64ForUrlEncode(TextBoxPhotoSendRecDefault.Text);
        HouseUtils.LogDebug("strVariables: " + strVariables);
        Session["ConfigCommand"] = UserConfig.AddSecureKeyForPanelConfigCommand(LcarsStrings.LStr("CONFIG_COMMAND"), false, false);
        Session["ConfigCommand"] = Session["ConfigCommand"].ToString().Replace("SwitchID=1", "SwitchID=1" + strVariables);
        // Clearing the cache resets PageInitialized, so the next visit refills the controls from
        // settings.
        SessionAscx.ClearAllCache();
        Response.Redirect("ConfigVideoCameraReport.aspx", true);
        return;
    }

    /// <summary>
    /// Encodes the text as UTF-8 bytes and then as standard Base64.
    /// </summary>
    protected static string base64ForUrlEncode(string str)
    {
        byte[] encbuff = System.Text.Encoding.UTF8.GetBytes(str);
        return Convert.ToBase64String(encbuff);
    }
}
