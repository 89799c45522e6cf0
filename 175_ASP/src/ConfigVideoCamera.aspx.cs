/*
 * Backs a configuration page for one camera entry, whose folder is named by a query-string value
 * and checked to lie inside the cameras folder before use. Page_Init opens three HouseBaseAccess
 * stores: the camera folder, a motion-detection subfolder of it, and a shared video-settings
 * folder. It then loads every stored value into the tab controls and subscribes to the master
 * page's Save event. MasterSaveClicked compares each control value with the stored text before
 * overwriting it, and collects any difference in _restartRequired. If anything changed, it shows a
 * startup script offering a video server restart; otherwise it navigates back. The two restart
 * buttons later either write a restart request or simply navigate back.
 */
#pragma warning disable 1591

using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using Lookups;

public partial class Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera : Visi2PageBase
{
    /// <summary>
    /// Designer-style control fields, grouped by tab: common, visualisation, video, audio,
    /// recording, time lapse, motion detection, streaming and function description, followed by the
    /// two restart buttons that the startup script in MasterSaveClicked refers to by client ID.
    /// </summary>
    protected global::ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
    protected global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVideoResolution;
    protected global::System.Web.UI.WebControls.TextBox TextBoxVideoResH;
    protected global::System.Web.UI.WebControls.TextBox TextBoxVideoResV;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanCustomVideoRes;

    protected global::System.Web.UI.UpdatePanel UpdatePanelVideoResolution;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVideoResolution;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolFlipHorizontal;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowFlipHorizontal;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolFlipVertical;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowFlipVertical;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowFlip;
    protected global::System.Web.UI.WebControls.TextBox TextBoxVideoURL;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVideoURL;
    protected global::ASP.usercontrols_config_configsubrowtextboxcontrol_ascx ConfigSubRowTextBoxVideoUserName;
    protected global::ASP.usercontrols_config_configsubrowtextboxcontrol_ascx ConfigSubRowTextBoxVideoPassword;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVideoUserCredentials;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVideoDevice;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowVideoDevice;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVideoCapability;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowVideoCapability;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVideoInput;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowVideoInput;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVideoInput;
    protected global::System.Web.UI.WebControls.ListBox ListBoxStandPicPerMinute;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowStandPicPerMinute;
    protected global::System.Web.UI.WebControls.ListBox ListBoxStandPicQuality;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowStandPicQuality;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgStandPicOverlay;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabVideo;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolVideoWithAudio;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVideoWithAudio;
    protected global::System.Web.UI.WebControls.ListBox ListBoxAudioDevice;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowAudioDevice;
    protected global::System.Web.UI.WebControls.ListBox ListBoxAudioInput;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowAudioInput;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAudio;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabAudio;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVideoFps;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVideoFps;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVideoBitrate;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVideoCodec;
    protected global::System.Web.UI.WebControls.TextBox TextBoxVideoMaxLength;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVideoMaxLength;
    protected global::System.Web.UI.WebControls.ListBox ListBoxLogRecVideo;
    protected global::System.Web.UI.WebControls.TextBox TextBoxLogRecVideoColumn;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLogRecVideo;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgVideoOverlay;
    protected global::System.Web.UI.WebControls.TextBox TextBoxVideoSendRecDefault;
    protected global::System.Web.UI.WebControls.ListBox ListBoxPhotoPicQuality;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPhotoPicQuality;
    protected global::System.Web.UI.WebControls.ListBox ListBoxLogRecPhoto;
    protected global::System.Web.UI.WebControls.TextBox TextBoxLogRecPhotoColumm;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLogRecPhoto;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgPhotoOverlay;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPhotoSendRecDefault;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgRecButton;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabRecording;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolTimeLapsPermanentlyEnabled;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntTimeLapseDeleteAfterDays;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowTimeLapsPermanentlyEnabled;
    protected global::System.Web.UI.WebControls.TextBox TextBoxTimeLapsPicsPerMin;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowTimeLapsPicPerMin;
    protected global::System.Web.UI.WebControls.TextBox TextBoxTimeLapsNewFileAfterMin;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowTimeLapsNewFileAfterMin;
    protected global::System.Web.UI.WebControls.ListBox ListBoxLogTimeLaps;
    protected global::System.Web.UI.WebControls.TextBox TextBoxLogTimeLapsColumn;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLogTimeLaps;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgTimeLapsOverlay;
    protected global::System.Web.UI.WebControls.TextBox TextBoxTimeLapseSendRecDefault;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabTimeLapse;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolMotionDetectionEnabled;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntMotionDetectionIntervalInMs;
    protected global::ASP.usercontrols_slider_ascx SliderMotionDetectionTriggerMin;
    protected global::ASP.usercontrols_slider_ascx SliderMotionDetectionTriggerCount;
    protected global::ASP.usercontrols_slider_ascx SliderMotionDetectionTriggerMax;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntMotionDetectionLockTimeInSec;
    protected global::ASP.usercontrols_config_imageselectablegridcontrol_ascx ImageSelectableGrid;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldCommand;
    protected global::ASP.usercontrols_button_ascx ButtonSelectableGridEmpty;
    protected global::ASP.usercontrols_button_ascx ButtonSelectableGridCancel;
    protected global::ASP.usercontrols_button_ascx ButtonSelectableGridRefreshImage;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgMove;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgMoveReset;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabMotionDetection;
    protected global::System.Web.UI.WebControls.TextBox TextBoxStreamingPort;
    protected global::ASP.usercontrols_button_ascx ButtonEditStreamingPort;
    protected global::System.Web.UI.UpdatePanel UpdatePanelStreamingPort;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowStreamingPort;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolStreamingMjpegEnablePorts;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowStreamingMjpegEnablePorts;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgStreamingOverlay;
    protected global::System.Web.UI.WebControls.TextBox TextBoxStreamingUrls;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabStreaming;
    protected global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;
    protected global::ASP.usercontrols_button_ascx ButtonRestartVideoServerConfirmed;
    protected global::ASP.usercontrols_button_ascx ButtonRestartVideoServerNotConfirmed;

    /// <summary>
    /// Store for the selected camera's own folder; most settings on the page are read from and
    /// written to it.
    /// </summary>
    private HouseBaseAccess _cameraHba;
    /// <summary>
    /// Store for a subfolder of the camera folder, created in Page_Init so reads and writes have a
    /// directory to work on.
    /// </summary>
    private HouseBaseAccess _motionDetectionHba;
    /// <summary>
    /// Store for a folder shared under the house base path rather than per camera; only the MJPEG
    /// port flag on the streaming tab uses it.
    /// </summary>
    private HouseBaseAccess _videoSettingsHba;
    /// <summary>
    /// Set when any saved value differs from the stored one; it is only ever OR-ed, so one change
    /// anywhere on any tab is enough to trigger the restart prompt. A new page instance serves each
    /// request, so the flag starts false on every save.
    /// </summary>
    private bool _restartRequired;

    /// <summary>
    /// Runs on every request, postbacks included, so LoadSettings fills controls each time; for
    /// standard TextBox and ListBox controls, posted values are applied after Init and replace
    /// these loaded values before the Save handler reads them.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        // Both path parts come from fixed ResourceLookup entries, so this store does not depend on
        // the request.
        _videoSettingsHba = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, ResourceLookup.k7aGRMB5vy(0), ResourceLookup.k7aGRMB5vy(18)));
        string camerasPath = Path.Combine(Visi2Helper.HouseBasePath, ResourceLookup.k7aGRMB5vy(36), ResourceLookup.k7aGRMB5vy(54));
        // Path.Combine returns the second argument unchanged when it is rooted, so an absolute
        // path in the query value would escape camerasPath; the IsInsideFolder check below catches
        // that case as well as '..' segments.
        string cameraPath = Path.Combine(camerasPath, Visi2Helper.UrlDecode(Request.QueryString[ResourceLookup.k7aGRMB5vy(72)]));
        // Rejecting here, before any store is created, means no read, write or CreateDirectory
        // ever touches a folder outside the cameras folder.
        if (!IsInsideFolder(camerasPath, cameraPath))
        {
            // Returns HTTP 400 to the client instead of loading the page.
            throw new HttpException(400, "Bad Request");
        }
        _cameraHba = new HouseBaseAccess(cameraPath);
        // HauseBasePath of the camera store is the folder it was built from, so the
        // motion-detection store sits one level below the camera folder.
        _motionDetectionHba = new HouseBaseAccess(Path.Combine(_cameraHba.HauseBasePath, ResourceLookup.k7aGRMB5vy(94)));
        // CreateDirectory does nothing when the folder already exists, so calling it on every
        // request is harmless and ensures later writes have a target.
        Directory.CreateDirectory(_motionDetectionHba.HauseBasePath);
        // Must come after all three stores are assigned, because LoadSettings and
        // LoadMotionDetection read from each of them.
        LoadSettings();
        ((MasterPages_Config)Master).DoNotRedirectAfterSave = true;
        ((MasterPages_Config)Master).SaveClicked += MasterSaveClicked;
        // The client-side click script is assembled around the hidden field's client ID, so
        // clicking sets HiddenFieldCommand on the browser before the postback; Page_Load then
        // reads that value.
        ButtonSelectableGridCancel.OnClientClick = ResourceLookup.k7aGRMB5vy(128) + HiddenFieldCommand.ClientID + ResourceLookup.k7aGRMB5vy(140);
        ButtonSelectableGridEmpty.OnClientClick = ResourceLookup.k7aGRMB5vy(176) + HiddenFieldCommand.ClientID + ResourceLookup.k7aGRMB5vy(188);
    }

    /// <summary>
    /// Resolves both paths to absolute form and reports whether path lies strictly below folder,
    /// comparing ordinal and case-insensitively.
    /// </summary>
    private static bool IsInsideFolder(string folder, string path)
    {
        // Trailing separators are trimmed and exactly one is appended, so a sibling folder with a
        // longer name does not pass. For example, folder C:\h\cams becomes C:\h\cams\, and
        // C:\h\cams2\x does not start with that prefix.
        string fullFolder = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        // The length test rejects the folder itself. An empty query value combined onto
        // camerasPath resolves to camerasPath, gives the same length as fullFolder minus nothing
        // beyond it, and returns false.
        return fullPath.StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase) && fullPath.Length > fullFolder.Length;
    }

    /// <summary>
    /// Runs after Init and after postback data is applied, so a command set by a client click
    /// script can override the grid values that LoadSettings loaded from the store.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        string command = HiddenFieldCommand.Value;
        // The first command reloads the grid values from the motion-detection store, and the
        // second clears them; any other value, including empty, leaves the grid as it is.
        if (command == ResourceLookup.k7aGRMB5vy(222))
        {
            LoadSelectableGrid(false);
        }
        else if (command == ResourceLookup.k7aGRMB5vy(238))
        {
            LoadSelectableGrid(true);
        }
        // The field is cleared so the command is not sent again with the next postback and does
        // not repeat.
        HiddenFieldCommand.Value = string.Empty;
    }

    /// <summary>
    /// Pushes every stored setting into the controls, tab by tab, using the given numbers as
    /// defaults when a key is missing. The visibility of rows set here later decides which values
    /// MasterSaveClicked writes back.
    /// </summary>
    private void LoadSettings()
    {
        // The common, visualisation and function-description tabs get the camera store directly
        // and load and save through it themselves.
        ConfigTabVisu.Hba = _cameraHba;
        ConfigTabCommon.Hba = _cameraHba;
        ConfigTabFunctionDesc.Hba = _cameraHba;

        // Video
        ConfigTabVideo.Title = ResourceLookup.k7aGRMB5vy(252) + HouseBaseHelper.GetDescriptionOrEntryName(_cameraHba);
        BoolFlipHorizontal.BoolValue = _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(292), ResourceLookup.k7aGRMB5vy(324));
        BoolFlipVertical.BoolValue = _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(338), ResourceLookup.k7aGRMB5vy(366));
        LoadVideoResolution();
        // Rows whose key does not exist in the camera store are hidden, so options the camera
        // entry lacks are not shown or saved.
        if (!_cameraHba.ExistsText(ResourceLookup.k7aGRMB5vy(380)))
        {
            ConfigRowVideoURL.Visible = false;
        }
        else
        {
            TextBoxVideoURL.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(400), string.Empty);
        }
        if (!_cameraHba.ExistsText(ResourceLookup.k7aGRMB5vy(420)))
        {
            ConfigRowVideoUserCredentials.Visible = false;
        }
        else
        {
            ConfigSubRowTextBoxVideoUserName.Value = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(450), string.Empty);
            ConfigSubRowTextBoxVideoPassword.Value = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(480), string.Empty);
            // Only set when the credential row is shown, because the password sub-row is then the
            // last one in it.
            ConfigSubRowTextBoxVideoPassword.Control.IsLastSubRow = true;
        }
        if (!_cameraHba.ExistsText(ResourceLookup.k7aGRMB5vy(510)))
        {
            ConfigRowVideoInput.Visible = false;
        }
        else
        {
            // Devices are loaded before capabilities and inputs; LoadVideoInputs may then hide its
            // sub-row and mark the capability sub-row as last.
            LoadVideoDevices();
            LoadVideoCapabilities();
            LoadVideoInputs();
        }
        // Missing keys fall back to 60 pictures per minute and quality 90.
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxStandPicPerMinute, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(536), 60));
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxStandPicQuality, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(576), 90));
        PrgStandPicOverlay.Program = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(612), string.Empty);
        // DefaultProgram is a fixed resource text, while Program holds the stored text, which
        // defaults to empty.
        PrgStandPicOverlay.DefaultProgram = ResourceLookup.k7aGRMB5vy(656);

        // Audio
        ConfigTabAudio.Title = ResourceLookup.k7aGRMB5vy(830) + HouseBaseHelper.GetDescriptionOrEntryName(_cameraHba);
        // Each audio sub-row is shown only when its key exists; the enclosing row and tab are
        // hidden below when none of their children remain visible.
        if (!_cameraHba.ExistsText(ResourceLookup.k7aGRMB5vy(870)))
        {
            ConfigSubRowAudioDevice.Visible = false;
        }
        else
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxAudioDevice, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(896), 0));
        }
        if (!_cameraHba.ExistsText(ResourceLookup.k7aGRMB5vy(922)))
        {
            ConfigSubRowAudioInput.Visible = false;
        }
        else
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxAudioInput, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(946), 0));
        }
        if (!_cameraHba.ExistsText(ResourceLookup.k7aGRMB5vy(970)))
        {
            ConfigRowVideoWithAudio.Visible = false;
        }
        else
        {
            BoolVideoWithAudio.BoolValue = _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(1010), ResourceLookup.k7aGRMB5vy(1050));
        }
        // The parent audio row is hidden only when both of its sub-rows are hidden.
        if (!ConfigSubRowAudioDevice.Visible && !ConfigSubRowAudioInput.Visible)
        {
            ConfigRowAudio.Visible = false;
        }
        if (!ConfigRowVideoWithAudio.Visible && !ConfigRowAudio.Visible)
        {
            ConfigTabAudio.Visible = false;
        }
        ConfigTabAudio.Visible = false;

        // Recording
        ConfigTabRecording.Title = ResourceLookup.k7aGRMB5vy(1064) + HouseBaseHelper.GetDescriptionOrEntryName(_cameraHba);
        // Missing keys fall back to 25 fps, bitrate 400 and a fixed codec entry from the
        // resources.
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoFps, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(1104), 25));
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoBitrate, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(1124), 400));
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoCodec, _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1152), ResourceLookup.k7aGRMB5vy(1176)));
        TextBoxVideoMaxLength.Text = _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(1186), 10).ToString();
        // FillLogList adds the existing log folder names as items and selects the stored one, or a
        // fixed fallback when the stored value is blank.
        FillLogList(ListBoxLogRecVideo, _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1220), string.Empty));
        // The log column defaults to the camera's entry name.
        TextBoxLogRecVideoColumn.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1266), _cameraHba.EntryName);
        PrgVideoOverlay.Program = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1330), string.Empty);
        PrgVideoOverlay.DefaultProgram = ResourceLookup.k7aGRMB5vy(1374);
        TextBoxVideoSendRecDefault.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1548), string.Empty);
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxPhotoPicQuality, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(1594), 90));
        FillLogList(ListBoxLogRecPhoto, _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1630), string.Empty));
        TextBoxLogRecPhotoColumm.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1676), _cameraHba.EntryName);
        PrgPhotoOverlay.Program = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1740), string.Empty);
        PrgPhotoOverlay.DefaultProgram = ResourceLookup.k7aGRMB5vy(1784);
        TextBoxPhotoSendRecDefault.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(1958), string.Empty);
        // Unlike the other program editors, the default here embeds the camera's entry name, and
        // the stored program falls back to that default rather than to empty.
        PrgRecButton.DefaultProgram = ResourceLookup.k7aGRMB5vy(2004) + _cameraHba.EntryName + ResourceLookup.k7aGRMB5vy(2040);
        PrgRecButton.Program = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(2046), PrgRecButton.DefaultProgram);

        // Time lapse
        ConfigTabTimeLapse.Title = ResourceLookup.k7aGRMB5vy(2078) + HouseBaseHelper.GetDescriptionOrEntryName(_cameraHba);
        BoolTimeLapsPermanentlyEnabled.BoolValue = _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(2118), ResourceLookup.k7aGRMB5vy(2182));
        // Missing keys give 0 days, 120 pictures per minute and 60 minutes per file.
        IntTimeLapseDeleteAfterDays.IntValue = _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(2196), 0);
        TextBoxTimeLapsPicsPerMin.Text = _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(2250), 120).ToString();
        TextBoxTimeLapsNewFileAfterMin.Text = _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(2294), 60).ToString();
        FillLogList(ListBoxLogTimeLaps, _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(2348), string.Empty));
        // The default column is the entry name followed by a fixed suffix, so time-lapse log
        // entries differ from the video column default.
        TextBoxLogTimeLapsColumn.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(2396), _cameraHba.EntryName + ResourceLookup.k7aGRMB5vy(2462));
        PrgTimeLapsOverlay.Program = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(2476), string.Empty);
        PrgTimeLapsOverlay.DefaultProgram = ResourceLookup.k7aGRMB5vy(2522);
        TextBoxTimeLapseSendRecDefault.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(2696), string.Empty);

        // Motion detection reads from its own subfolder store, so it is loaded separately.
        LoadMotionDetection();

        // Streaming
        ConfigTabStreaming.Title = ResourceLookup.k7aGRMB5vy(2750) + HouseBaseHelper.GetDescriptionOrEntryName(_cameraHba);
        // Read before the URL texts below, because the second URL line embeds this port text.
        TextBoxStreamingPort.Text = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(2790), string.Empty);
        // The stored flag has the opposite meaning of the check box, so its value is negated on
        // load and again on save.
        BoolStreamingMjpegEnablePorts.BoolValue = !_videoSettingsHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(2820), ResourceLookup.k7aGRMB5vy(2866));
        PrgStreamingOverlay.Program = _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(2880), string.Empty);
        PrgStreamingOverlay.DefaultProgram = ResourceLookup.k7aGRMB5vy(2926);
        // Base stream URL: scheme, host and port of the current request, then a fixed path and the
        // URL-encoded entry name.
        string streamUrl = Request.Url.GetLeftPart(UriPartial.Authority) + ResourceLookup.k7aGRMB5vy(3100) + Visi2Helper.UrlEncode(_cameraHba.EntryName);
        TextBoxStreamingUrls.Text = ResourceLookup.k7aGRMB5vy(3162) + streamUrl;
        // This line uses the request host with the configured streaming port instead of the
        // request's own port. An empty stored port gives the host, the separator and no number.
        TextBoxStreamingUrls.Text += ResourceLookup.k7aGRMB5vy(3198) + Request.Url.Scheme + Uri.SchemeDelimiter + Request.Url.Host + ResourceLookup.k7aGRMB5vy(3228) + TextBoxStreamingPort.Text + ResourceLookup.k7aGRMB5vy(3234);
        TextBoxStreamingUrls.Text += ResourceLookup.k7aGRMB5vy(3250) + streamUrl + ResourceLookup.k7aGRMB5vy(3288);
        TextBoxStreamingUrls.Text += ResourceLookup.k7aGRMB5vy(3320) + streamUrl + ResourceLookup.k7aGRMB5vy(3366);
    }

    /// <summary>
    /// Loads the motion-detection tab from the subfolder store and sets the trigger-minimum
    /// slider's range from the stored value so that small thresholds get finer steps.
    /// </summary>
    private void LoadMotionDetection()
    {
        ConfigTabMotionDetection.Title = ResourceLookup.k7aGRMB5vy(3400) + HouseBaseHelper.GetDescriptionOrEntryName(_cameraHba);
        // Negated like the MJPEG flag: the stored boolean is the inverse of the enabled check box.
        BoolMotionDetectionEnabled.BoolValue = !_motionDetectionHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(3440), ResourceLookup.k7aGRMB5vy(3460));
        // Missing keys give a 500 ms interval and a 10 s lock time.
        IntMotionDetectionIntervalInMs.IntValue = _motionDetectionHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(3472), 500);
        IntMotionDetectionLockTimeInSec.IntValue = _motionDetectionHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(3500), 10);
        SliderMotionDetectionTriggerMin.ActualVal = _motionDetectionHba.ReadFloatText(ResourceLookup.k7aGRMB5vy(3530), 5f);
        // Picks a range that fits the stored value. For example, 1.5 gives a maximum of 3 and
        // steps of 0.1; 8 gives a maximum of 20; 25 leaves the slider's own range and step
        // unchanged.
        if (SliderMotionDetectionTriggerMin.ActualVal <= 2d)
        {
            SliderMotionDetectionTriggerMin.MaxVal = 3d;
            SliderMotionDetectionTriggerMin.StepVal = 0.1;
        }
        else if (SliderMotionDetectionTriggerMin.ActualVal <= 16d)
        {
            SliderMotionDetectionTriggerMin.MaxVal = 20d;
        }
        // Maximum and count are stored as integers, defaulting to 10 and 3; SaveMotionDetection
        // casts them back to int when writing.
        SliderMotionDetectionTriggerMax.ActualVal = _motionDetectionHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(3554), 10);
        SliderMotionDetectionTriggerCount.ActualVal = _motionDetectionHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(3578), 3);
        PrgMove.Program = _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(3606), string.Empty);
        PrgMoveReset.Program = _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(3626), string.Empty);
        // Loads the grid from the stored values; Page_Load may then replace this with an empty or
        // reloaded grid.
        LoadSelectableGrid(false);
    }

    /// <summary>
    /// The grid image always comes from a fixed file in the camera folder. When empty is true, the
    /// values are set to an empty string instead of the stored selection.
    /// </summary>
    private void LoadSelectableGrid(bool empty = false)
    {
        ImageSelectableGrid.ImagePath = Path.Combine(_cameraHba.HauseBasePath, ResourceLookup.k7aGRMB5vy(3656));
        ImageSelectableGrid.Values = empty ? string.Empty : _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(3700), string.Empty);
    }

    /// <summary>
    /// Merges lines of a shared device file, in the form value=text, into the list, then selects
    /// the stored device number, defaulting to 0.
    /// </summary>
    private void LoadVideoDevices()
    {
        // The device file sits under the house base path rather than in the camera folder, so all
        // cameras share one list.
        string fileName = Path.Combine(Visi2Helper.HouseBasePath, ResourceLookup.k7aGRMB5vy(3736), ResourceLookup.k7aGRMB5vy(3754), ResourceLookup.k7aGRMB5vy(3772));
        if (File.Exists(fileName))
        {
            foreach (string line in File.ReadAllLines(fileName))
            {
                if (string.IsNullOrEmpty(line))
                {
                    continue;
                }
                // A line must split into exactly two parts. "0=Cam" is used, "0=A=B" gives three
                // parts and is skipped, and a line with no '=' gives one part and is skipped too.
                string[] parts = line.Split('=');
                if (parts.Length != 2)
                {
                    continue;
                }
                // If the list already has an item with this value, only its text is replaced, so
                // duplicate keys in the file never add a second item; the last line with a given
                // key decides the text.
                ListItem item = ListBoxVideoDevice.Items.FindByValue(parts[0]);
                if (item != null)
                {
                    item.Text = parts[1].Trim() + ResourceLookup.k7aGRMB5vy(3826) + parts[0] + ResourceLookup.k7aGRMB5vy(3834);
                }
                else
                {
                    ListBoxVideoDevice.Items.Add(new ListItem(parts[1].Trim() + ResourceLookup.k7aGRMB5vy(3840) + parts[0] + ResourceLookup.k7aGRMB5vy(3848), parts[0]));
                }
            }
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoDevice, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(3854), 0));
    }

    /// <summary>
    /// Works like LoadVideoDevices but reads the file from the camera folder and clears the list
    /// first, so only entries from the file remain when it exists.
    /// </summary>
    private void LoadVideoCapabilities()
    {
        string fileName = Path.Combine(_cameraHba.HauseBasePath, ResourceLookup.k7aGRMB5vy(3880));
        if (File.Exists(fileName))
        {
            // Clearing happens only when the file exists; otherwise the items already defined on
            // the page are kept for the selection below.
            ListBoxVideoCapability.Items.Clear();
            foreach (string line in File.ReadAllLines(fileName))
            {
                if (string.IsNullOrEmpty(line))
                {
                    continue;
                }
                string[] parts = line.Split('=');
                if (parts.Length != 2)
                {
                    continue;
                }
                ListItem item = ListBoxVideoCapability.Items.FindByValue(parts[0]);
                if (item != null)
                {
                    item.Text = parts[1].Trim() + ResourceLookup.k7aGRMB5vy(3944) + parts[0] + ResourceLookup.k7aGRMB5vy(3952);
                }
                else
                {
                    ListBoxVideoCapability.Items.Add(new ListItem(parts[1].Trim() + ResourceLookup.k7aGRMB5vy(3958) + parts[0] + ResourceLookup.k7aGRMB5vy(3966), parts[0]));
                }
            }
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoCapability, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(3972), 0));
    }

    /// <summary>
    /// Fills inputs the same way as devices, without clearing, from a file in the camera folder;
    /// then hides the input sub-row when its key is missing.
    /// </summary>
    private void LoadVideoInputs()
    {
        string fileName = Path.Combine(_cameraHba.HauseBasePath, ResourceLookup.k7aGRMB5vy(4006));
        if (File.Exists(fileName))
        {
            foreach (string line in File.ReadAllLines(fileName))
            {
                if (string.IsNullOrEmpty(line))
                {
                    continue;
                }
                string[] parts = line.Split('=');
                if (parts.Length != 2)
                {
                    continue;
                }
                ListItem item = ListBoxVideoInput.Items.FindByValue(parts[0]);
                if (item != null)
                {
                    item.Text = parts[1].Trim() + ResourceLookup.k7aGRMB5vy(4058) + parts[0] + ResourceLookup.k7aGRMB5vy(4066);
                }
                else
                {
                    ListBoxVideoInput.Items.Add(new ListItem(parts[1].Trim() + ResourceLookup.k7aGRMB5vy(4072) + parts[0] + ResourceLookup.k7aGRMB5vy(4080), parts[0]));
                }
            }
        }
        // Items are filled before this check, but when the key is absent the sub-row is hidden,
        // capability becomes the last sub-row, and no selection is made. MasterSaveClicked then
        // skips saving the input because ConfigSubRowVideoInput is not visible.
        if (!_cameraHba.ExistsText(ResourceLookup.k7aGRMB5vy(4086)))
        {
            ConfigSubRowVideoCapability.IsLastSubRow = true;
            ConfigSubRowVideoInput.Visible = false;
            return;
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoInput, _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(4110), 0));
    }

    /// <summary>
    /// Selects the list item matching the stored width and height, or a fixed fallback item, and
    /// ensures the selected item's value carries the stored size. ListBoxVideoResolutionChanged
    /// then copies that size into both text boxes.
    /// </summary>
    private void LoadVideoResolution()
    {
        // Missing keys give 0 by 0, which is looked up like any other size.
        int width = _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(4134), 0);
        int height = _cameraHba.ReadIntegerText(ResourceLookup.k7aGRMB5vy(4156), 0);
        // Example: width 1280 and height 720 give "1280", the separator resource and "720". If no
        // item has that value, the fixed fallback value is selected instead.
        string value = width + ResourceLookup.k7aGRMB5vy(4178) + height;
        if (ListBoxVideoResolution.Items.FindByValue(value) == null)
        {
            value = ResourceLookup.k7aGRMB5vy(4184);
        }
        ListBoxVideoResolution.SelectedValue = value;
        // A fixed suffix is appended to the selected item's text to mark the current setting.
        ListBoxVideoResolution.SelectedItem.Text += ResourceLookup.k7aGRMB5vy(4190);
        // Overwrites the selected item's value with the stored size, so even when the fallback
        // item was chosen, the split in ListBoxVideoResolutionChanged yields the stored width and
        // height.
        ListBoxVideoResolution.SelectedItem.Value = width + ResourceLookup.k7aGRMB5vy(4198) + height;
        TextBoxVideoResH.Text = width.ToString();
        TextBoxVideoResV.Text = height.ToString();
        // Called directly with a null EventArgs; the handler ignores both arguments.
        ListBoxVideoResolutionChanged(ListBoxVideoResolution, null);
    }

    /// <summary>
    /// Lists the folder names under a fixed log path as items of the given list box, then selects
    /// the given value. When that value is blank, a fixed fallback is used; otherwise it is
    /// trimmed.
    /// </summary>
    private static void FillLogList(ListBox listBox, string selectedValue)
    {
        string logPath = Path.Combine(Visi2Helper.HouseBasePath, ResourceLookup.k7aGRMB5vy(4204), ResourceLookup.k7aGRMB5vy(4224));
        // When the log folder is missing, no items are added and only the selection step runs.
        if (Directory.Exists(logPath))
        {
            foreach (string directory in Directory.GetDirectories(logPath))
            {
                // Only the last path segment is added, so each item's text and value are the bare
                // folder name.
                listBox.Items.Add(Path.GetFileName(directory));
            }
        }
        if (string.IsNullOrWhiteSpace(selectedValue))
        {
            selectedValue = ResourceLookup.k7aGRMB5vy(4252);
        }
        selectedValue = selectedValue.Trim();
        Visi2Helper.ListBoxSelectOrInsertValue(listBox, selectedValue);
    }

    /// <summary>
    /// Handles the master page's Save. For each setting it reads the stored value, compares it with
    /// the control, and writes the control value, in that order. Writing first would make every
    /// comparison equal, and no restart would ever be offered.
    /// </summary>
    private void MasterSaveClicked(object sender, EventArgs e)
    {
        // The flag is read before and after ConfigTabCommon.Save so that a change made by that
        // control's own save also counts toward the restart.
        bool before = _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(4274), ResourceLookup.k7aGRMB5vy(4294));
        ConfigTabCommon.Save();
        bool after = _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(4308), ResourceLookup.k7aGRMB5vy(4328));
        _restartRequired |= before != after;
        ConfigTabVisu.Save();
        ConfigTabFunctionDesc.Save();

        // Video
        _restartRequired |= _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(4342), ResourceLookup.k7aGRMB5vy(4374)) != BoolFlipHorizontal.BoolValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4388), BoolFlipHorizontal.BoolValue.ToString());
        _restartRequired |= _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(4420), ResourceLookup.k7aGRMB5vy(4448)) != BoolFlipVertical.BoolValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4462), BoolFlipVertical.BoolValue.ToString());
        // Only rows that LoadSettings left visible are saved, so the stored values of options
        // hidden for this camera stay untouched.
        if (ConfigRowVideoInput.Visible)
        {
            // Text comparisons are exact, so a missing key, read as empty, differs from any
            // non-empty selection. The first save after a key is added therefore always flags a
            // restart.
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4490), string.Empty) != ListBoxVideoDevice.SelectedValue;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4516), ListBoxVideoDevice.SelectedValue);
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4542), string.Empty) != ListBoxVideoCapability.SelectedValue;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4576), ListBoxVideoCapability.SelectedValue);
            if (ConfigSubRowVideoInput.Visible)
            {
                _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4610), string.Empty) != ListBoxVideoInput.SelectedValue;
                _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4634), ListBoxVideoInput.SelectedValue);
            }
        }
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4658), string.Empty) != TextBoxVideoResH.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4680), TextBoxVideoResH.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4702), string.Empty) != TextBoxVideoResV.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4724), TextBoxVideoResV.Text);
        if (ConfigRowVideoURL.Visible)
        {
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4746), string.Empty) != TextBoxVideoURL.Text;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4766), TextBoxVideoURL.Text);
        }
        if (ConfigRowVideoUserCredentials.Visible)
        {
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4786), string.Empty) != ConfigSubRowTextBoxVideoUserName.Value;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4816), ConfigSubRowTextBoxVideoUserName.Value);
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4846), string.Empty) != ConfigSubRowTextBoxVideoPassword.Value;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4876), ConfigSubRowTextBoxVideoPassword.Value);
        }
        // Each remaining pair follows the same pattern: compare the stored text with the control,
        // OR the result into the flag, then write the control value.
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4906), string.Empty) != ListBoxStandPicPerMinute.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(4946), ListBoxStandPicPerMinute.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(4986), string.Empty) != ListBoxStandPicQuality.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5022), ListBoxStandPicQuality.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5058), string.Empty) != PrgStandPicOverlay.Program;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5102), PrgStandPicOverlay.Program);

        // Audio
        if (ConfigSubRowAudioDevice.Visible)
        {
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5146), string.Empty) != ListBoxAudioDevice.SelectedValue;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5172), ListBoxAudioDevice.SelectedValue);
        }
        if (ConfigSubRowAudioInput.Visible)
        {
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5198), string.Empty) != ListBoxAudioInput.SelectedValue;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5222), ListBoxAudioInput.SelectedValue);
        }
        if (ConfigRowVideoWithAudio.Visible)
        {
            _restartRequired |= _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(5246), ResourceLookup.k7aGRMB5vy(5286)) != BoolVideoWithAudio.BoolValue;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5300), BoolVideoWithAudio.BoolValue.ToString());
        }

        // Recording
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5340), string.Empty) != ListBoxVideoFps.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5360), ListBoxVideoFps.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5380), string.Empty) != ListBoxVideoBitrate.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5408), ListBoxVideoBitrate.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5436), string.Empty) != ListBoxVideoCodec.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5460), ListBoxVideoCodec.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5484), string.Empty) != TextBoxVideoMaxLength.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5518), TextBoxVideoMaxLength.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5552), string.Empty) != ListBoxLogRecVideo.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5598), ListBoxLogRecVideo.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5644), string.Empty) != TextBoxLogRecVideoColumn.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5708), TextBoxLogRecVideoColumn.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5772), string.Empty) != PrgVideoOverlay.Program;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5816), PrgVideoOverlay.Program);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5860), string.Empty) != TextBoxVideoSendRecDefault.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5906), TextBoxVideoSendRecDefault.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(5952), string.Empty) != ListBoxPhotoPicQuality.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(5988), ListBoxPhotoPicQuality.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6024), string.Empty) != ListBoxLogRecPhoto.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6070), ListBoxLogRecPhoto.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6116), string.Empty) != TextBoxLogRecPhotoColumm.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6180), TextBoxLogRecPhotoColumm.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6244), string.Empty) != PrgPhotoOverlay.Program;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6288), PrgPhotoOverlay.Program);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6332), string.Empty) != TextBoxPhotoSendRecDefault.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6378), TextBoxPhotoSendRecDefault.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6424), string.Empty) != PrgRecButton.Program;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6456), PrgRecButton.Program);

        // Time lapse
        _restartRequired |= _cameraHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(6488), ResourceLookup.k7aGRMB5vy(6552)) != BoolTimeLapsPermanentlyEnabled.BoolValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6566), BoolTimeLapsPermanentlyEnabled.BoolValue.ToString());
        // Integer controls are compared by their string form. A stored "007" differs from "7", so
        // it flags a restart and is rewritten as "7".
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6630), string.Empty) != IntTimeLapseDeleteAfterDays.IntValue.ToString();
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6684), IntTimeLapseDeleteAfterDays.IntValue.ToString());
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6738), string.Empty) != TextBoxTimeLapsPicsPerMin.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6782), TextBoxTimeLapsPicsPerMin.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6826), string.Empty) != TextBoxTimeLapsNewFileAfterMin.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6880), TextBoxTimeLapsNewFileAfterMin.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(6934), string.Empty) != ListBoxLogTimeLaps.SelectedValue;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(6982), ListBoxLogTimeLaps.SelectedValue);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(7030), string.Empty) != TextBoxLogTimeLapsColumn.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(7096), TextBoxLogTimeLapsColumn.Text);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(7162), string.Empty) != PrgTimeLapsOverlay.Program;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(7208), PrgTimeLapsOverlay.Program);
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(7254), string.Empty) != TextBoxTimeLapseSendRecDefault.Text;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(7308), TextBoxTimeLapseSendRecDefault.Text);

        // Uses and updates the same _restartRequired flag, so motion-detection changes also
        // trigger the prompt.
        SaveMotionDetection();

        // Streaming
        if (!TextBoxStreamingPort.ReadOnly)
        {
            _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(7362), string.Empty) != TextBoxStreamingPort.Text;
            _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(7392), TextBoxStreamingPort.Text);
        }
        // Negated on both sides, to match the inverted load in LoadSettings.
        _restartRequired |= _videoSettingsHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(7422), ResourceLookup.k7aGRMB5vy(7468)) != !BoolStreamingMjpegEnablePorts.BoolValue;
        _videoSettingsHba.WriteText(ResourceLookup.k7aGRMB5vy(7482), (!BoolStreamingMjpegEnablePorts.BoolValue).ToString());
        _restartRequired |= _cameraHba.ReadText(ResourceLookup.k7aGRMB5vy(7528), string.Empty) != PrgStreamingOverlay.Program;
        _cameraHba.WriteText(ResourceLookup.k7aGRMB5vy(7574), PrgStreamingOverlay.Program);

        // When a restart is needed, the page stays open, and a startup script wired to the two
        // restart buttons' client IDs lets the user choose; each button's handler then navigates
        // back.
        if (_restartRequired)
        {
            string message = ResourceLookup.k7aGRMB5vy(7620);
            string script = ResourceLookup.k7aGRMB5vy(7908) + ButtonRestartVideoServerConfirmed.ClientID + ResourceLookup.k7aGRMB5vy(7944) + message + ResourceLookup.k7aGRMB5vy(7980) + ButtonRestartVideoServerNotConfirmed.ClientID + ResourceLookup.k7aGRMB5vy(7992);
            // RegisterStartupScript with a fixed key registers the script once for this response;
            // the final true adds script tags around it.
            ScriptManager.RegisterStartupScript(this, GetType(), ResourceLookup.k7aGRMB5vy(8026), script, true);
            return;
        }
        ((MasterPages_Config)Master).Back();
    }

    /// <summary>
    /// Saves the motion-detection tab to the subfolder store, using the same read, compare, then
    /// write pattern and accumulating into _restartRequired.
    /// </summary>
    private void SaveMotionDetection()
    {
        _restartRequired |= _motionDetectionHba.ReadBooleanText(ResourceLookup.k7aGRMB5vy(8058), ResourceLookup.k7aGRMB5vy(8078)) != !BoolMotionDetectionEnabled.BoolValue;
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8090), (!BoolMotionDetectionEnabled.BoolValue).ToString());
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8110), string.Empty) != IntMotionDetectionIntervalInMs.IntValue.ToString();
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8138), IntMotionDetectionIntervalInMs.IntValue.ToString());
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8166), string.Empty) != IntMotionDetectionLockTimeInSec.IntValue.ToString();
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8196), IntMotionDetectionLockTimeInSec.IntValue.ToString());
        // The minimum is written in its fractional double form, while the next two sliders are
        // cast to int first. A value of 7.9 on the maximum slider is therefore stored as 7.
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8226), string.Empty) != SliderMotionDetectionTriggerMin.ActualVal.ToString();
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8250), SliderMotionDetectionTriggerMin.ActualVal.ToString());
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8274), string.Empty) != ((int)SliderMotionDetectionTriggerMax.ActualVal).ToString();
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8298), ((int)SliderMotionDetectionTriggerMax.ActualVal).ToString());
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8322), string.Empty) != ((int)SliderMotionDetectionTriggerCount.ActualVal).ToString();
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8350), ((int)SliderMotionDetectionTriggerCount.ActualVal).ToString());
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8378), string.Empty) != PrgMove.Program;
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8398), PrgMove.Program);
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8418), string.Empty) != PrgMoveReset.Program;
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8448), PrgMoveReset.Program);
        // Saves the current grid selection. After an empty command in Page_Load this is an empty
        // string, which clears the stored selection.
        _restartRequired |= _motionDetectionHba.ReadText(ResourceLookup.k7aGRMB5vy(8478), string.Empty) != ImageSelectableGrid.Values;
        _motionDetectionHba.WriteText(ResourceLookup.k7aGRMB5vy(8514), ImageSelectableGrid.Values);
    }

    /// <summary>
    /// Splits the selected value on the separator characters into width and height, fills both text
    /// boxes, and sets an attribute on the custom-size span. The attribute is empty only when the
    /// last item is selected.
    /// </summary>
    protected void ListBoxVideoResolutionChanged(object sender, EventArgs e)
    {
        // Every character of the resource string acts as a separator. For a value such as "1280",
        // separator, "720", size[0] is "1280" and size[1] is "720".
        string[] size = ListBoxVideoResolution.SelectedValue.Split(ResourceLookup.k7aGRMB5vy(8550).ToCharArray());
        TextBoxVideoResH.Text = size[0];
        TextBoxVideoResV.Text = size[1];
        SpanCustomVideoRes.Attributes[ResourceLookup.k7aGRMB5vy(8556)] = ListBoxVideoResolution.SelectedIndex == ListBoxVideoResolution.Items.Count - 1 ? string.Empty : ResourceLookup.k7aGRMB5vy(8570);
    }

    protected void ButtonSelectableGridCancel_Click(object sender, EventArgs e)
    {
    }

    protected void ButtonSelectableGridEmpty_Click(object sender, EventArgs e)
    {
    }

    protected void ButtonSelectableGridRefreshImage_Click(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Lets the streaming port be edited; MasterSaveClicked saves the port only while ReadOnly is
    /// false.
    /// </summary>
    protected void ButtonEditStreamingPort_OnClick(object sender, EventArgs e)
    {
        TextBoxStreamingPort.ReadOnly = false;
    }

    /// <summary>
    /// Writes a fixed key and value to the video server's process-control store, then navigates
    /// back.
    /// </summary>
    protected void ButtonRestartVideoServerConfirmedClicked(object sender, EventArgs e)
    {
        Visi2Helper.GetProcessControlVideoServerHba().WriteText(ResourceLookup.k7aGRMB5vy(8598), ResourceLookup.k7aGRMB5vy(8616));
        ((MasterPages_Config)Master).Back();
    }

    /// <summary>
    /// Declining the restart only navigates back; the new settings are already saved by
    /// MasterSaveClicked.
    /// </summary>
    protected void ButtonRestartVideoServerNotConfirmedClicked(object sender, EventArgs e)
    {
        ((MasterPages_Config)Master).Back();
    }
}
#pragma warning restore 1591
