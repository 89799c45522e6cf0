/*
 * Code-behind for the media tube configuration page. On first load it sets the page title, reads
 * the media tube settings through ConfigXmlDocument, and pushes each value into its config row or
 * program editor, substituting defaults for some empty values. It also builds an upload URL from
 * the current request, and IsMachine decides whether the host name is first resolved through DNS.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using Ede.Uof.Utility.Resource;
using Ede.Uof.Utility.Page.Common;
using Ede.Uof.Utility.Page.Tool;
using System.IO;
using System.Globalization;
using Ede.Uof.Utility.Configuration;
using System.Threading;
using System.Web.UI.HtmlControls;
using System.Net;
using System.Text.RegularExpressions;

public partial class Panels_Computer_Media_Config_ConfigMediaTube : System.Web.UI.Page
{
    /// <summary>
    /// 載入網頁
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Runs only on the first GET, so postbacks do not overwrite what the user has edited with
        // stored values.
        if (!IsPostBack)
        {
            // Example: when the physical file is ConfigMediaTube.aspx, ToTitleCase gives
            // "Configmediatube". SITE_NAME is then appended after " - ".
            System.Globalization.CultureInfo local_culture = CultureInfo.CreateSpecificCulture(Thread.CurrentThread.CurrentUICulture.ToString());
            Page.Header.Title = local_culture.TextInfo.ToTitleCase(System.IO.Path.GetFileNameWithoutExtension(Request.PhysicalPath)) + " - " + System.Configuration.ConfigurationManager.AppSettings["SITE_NAME"];

            // 讀設定
            Ede.Uof.Utility.Page.Common.ConfigXmlDocument doc = new Ede.Uof.Utility.Page.Common.ConfigXmlDocument();
            doc.LoadComputerMediaTube();

            // 設定控制項
            string strGlobalSoundGain = doc.GetNodeValue("GLOBAL_SOUND_GAIN");
            // Empty or missing gains fall back to "100". The announce gains further down get no
            // fallback and are passed as read.
            if (string.IsNullOrEmpty(strGlobalSoundGain))
                strGlobalSoundGain = "100";
            this.ConfigRowGlobalSoundGain.SetControlByValue(strGlobalSoundGain);

            string strGlobalVoiceGain = doc.GetNodeValue("GLOBAL_VOICE_GAIN");
            if (string.IsNullOrEmpty(strGlobalVoiceGain))
                strGlobalVoiceGain = "100";
            this.ConfigRowGlobalVoiceGain.SetControlByValue(strGlobalVoiceGain);

            string strClientPlaylistImportUri;
            string proto = (this.Request.Url.Scheme == Uri.UriSchemeHttp) ? "http://" : "https://";
            string host = this.Request.Url.Host;
            string absPath = this.Request.Url.AbsolutePath;
            // Strips the file name and then one folder. For example, "/app/Panels/X.aspx" gives
            // "/app/Panels" and then "/app". The path needs at least two slashes, because with
            // only one, Substring gets -1 and throws.
            int sp = absPath.LastIndexOf("/");
            string folderPath = absPath.Substring(0, sp);
            string appPath = folderPath.Substring(0, folderPath.LastIndexOf("/"));
            if (this.IsMachine(host))
            {
                // Replaces the host with the name Dns.GetHostEntry returns. A failed lookup
                // throws.
                strClientPlaylistImportUri = proto + Dns.GetHostEntry(host).HostName + appPath + "/UploadFromComputerWin.aspx";
            }
            else
                strClientPlaylistImportUri = proto + host + appPath + "/UploadFromComputerWin.aspx";

            this.ConfigRowClientPlaylistImportUri.SetControlByValue(strClientPlaylistImportUri);

            string strTempPlaylistImportUri = doc.GetNodeValue("TEMP_PLAYLIST_IMPORT_URI");
            if (string.IsNullOrEmpty(strTempPlaylistImportUri))
                strTempPlaylistImportUri = "http://tempuri.org/TempPlaylistImport";
            this.ConfigRowTempPlaylistImportUri.SetControlByValue(strTempPlaylistImportUri);

            string strGpiPlaylistImportUri = doc.GetNodeValue("GPI_PLAYLIST_IMPORT_URI");
            if (string.IsNullOrEmpty(strGpiPlaylistImportUri))
                strGpiPlaylistImportUri = "";
            this.ConfigRowGpiPlaylistImportUri.SetControlByValue(strGpiPlaylistImportUri);

            this.ConfigRowAnnounceSoundGain.SetControlByValue(doc.GetNodeValue("ANNOUNCE_SOUND_GAIN"));
            this.ConfigRowAnnounceVoiceGain.SetControlByValue(doc.GetNodeValue("ANNOUNCE_VOICE_GAIN"));

            this.PrgEditGlobalPlay.SetControlByValue(doc.GetNodeValue(doc.Prg_GlobalPlay));
            this.PrgEditGlobalStop.SetControlByValue(doc.GetNodeValue(doc.Prg_GlobalStop));

            // 初始化建立新儲存路徑按鍵
            this.ButtonCreateNewStore.OnClientClick = "return TakeNewStore();";
        }
    }

    /// <summary>
    /// Returns true when the host contains, anywhere in it, one or more h's followed by three
    /// digits, or a b with optional j's followed by three digits. For example, "hh123" and "bj001"
    /// both match, and matching ignores case.
    /// </summary>
    private bool IsMachine(string host)
    {
        Regex m_regex_handong = new Regex(@"[hH][hH]*\d{3}[hH]*[-_\w]*", RegexOptions.Compiled);
        Regex m_regex_beijing = new Regex(@"[bB][jJ]*\d{3}[bB]*[-_\w]*", RegexOptions.Compiled);
        return m_regex_handong.IsMatch(host) || m_regex_beijing.IsMatch(host);
    }
}
