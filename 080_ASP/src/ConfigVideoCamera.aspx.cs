/*
 * Loads one camera's settings from house-base text entries into the page's controls, lets the user
 * edit them, and writes them back. The camera folder comes from the "entryname" query string.
 * Page_Init builds three HouseBaseAccess objects: the shared Cameras folder, that camera's folder,
 * and its MotionDetection subfolder. It then fills every tab from stored values and hooks Save
 * onto the master page's save event. Save writes each control back and ORs into
 * _changesThatRequireVideoServerRestart whenever the stored text differs from the new value. If
 * anything changed, a client-side prompt appears whose two buttons post back to restart the video
 * server or simply navigate back; otherwise the page goes back at once.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Xml.Serialization;
using System.IO;
using Resources;
using Ionic.Zip;
using HouseBaseData;
using HouseBaseData.Sensors;
using InterfacesAndClasses;
using UserControls;
using System.Drawing.Imaging;
using System.Security.Cryptography;
using System.Net.Mail;
using HouseBaseData.Systems;
using InterfacesAndClasses2;
using ASP;
using ScriptRunner;

public partial class Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera : Visi2PageBase
{
    /// <summary>
    /// Shared default for all five overlay program editors (stand picture, video, photo, time
    /// lapse, streaming). InitVideoCamera and InitMotionDetection assign it to DefaultProgram,
    /// while Program is filled from the stored key.
    /// </summary>
    private const string PRG_OVERLAY_DEFAULT = "GraphicDrawString 5, 5, \"Arial\", 24, \"Black\", false, false, false, false, Now(), 0, 0";
    /// <summary>
    /// Fallback selection for the three log-and-record list boxes when the stored value is empty or
    /// whitespace only.
    /// </summary>
    private const string DEFAULT_LOG_AND_RECORD = "StatusLog";
    /// <summary>
    /// The selected camera's own folder. Most keys are read and written here, and its path is
    /// checked by GetCameraPath before use.
    /// </summary>
    private HouseBaseAccess _hba;
    /// <summary>
    /// MotionDetection subfolder of _hba. It holds the motion settings and trigger grid read by
    /// InitMotionDetection and written by SaveMotionDetection.
    /// </summary>
    private HouseBaseAccess _hbaMotionDetection;
    /// <summary>
    /// The Cameras folder itself. Here it is only used for the StreamingDisablePorts key and as the
    /// root that GetCameraPath checks against.
    /// </summary>
    private HouseBaseAccess _hbaCameras;
    /// <summary>
    /// Set by |= throughout Save and SaveMotionDetection, so once any compared value differs it
    /// stays true for the rest of the request. A new page instance per request means it starts
    /// false on each save.
    /// </summary>
    private bool _changesThatRequireVideoServerRestart;

    /// <summary>
    /// Typed view of the request's profile object; the cast fails if the profile is of another
    /// type.
    /// </summary>
    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }
    }

    protected global_asax ApplicationInstance
    {
        get { return (global_asax)Context.ApplicationInstance; }
    }

    /// <summary>
    /// Hides base.Master so Save and the restart handlers can use MasterPages_Config members such
    /// as Back and SaveClicked.
    /// </summary>
    public new MasterPages_Config Master
    {
        get { return (MasterPages_Config)base.Master; }
    }

    #region Events

    /// <summary>
    /// Controls are filled here, before posted data is applied. On a postback the values the user
    /// submitted therefore replace these stored ones, and Save sees the edited values.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        _hbaCameras = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras"));
        // _hba must be built before _hbaMotionDetection, which is derived from its path, and
        // before InitVideoCamera reads from it. An entry name resolving outside the Cameras folder
        // ends the request with HTTP 400.
        _hba = new HouseBaseAccess(GetCameraPath(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras"), Visi2Helper.UrlDecode(Request.QueryString["entryname"])));
        _hbaMotionDetection = new HouseBaseAccess(Path.Combine(_hba.HauseBasePath, "MotionDetection"));

        // Runs on every request so the MotionDetection folder exists before any of its keys are
        // read or written.
        IOAccess.DirectoryCreate(_hbaMotionDetection.HauseBasePath);

        InitVideoCamera();

        // Save decides for itself whether to go back or to prompt for a restart, so the master's
        // own redirect and save message are turned off.
        Master.DoNotRedirectAfterSave = true;
        Master.DontShowMessageOnSave = true;
        // Save runs only when the master page raises SaveClicked; no other code here calls it.
        Master.SaveClicked += Save;



        // The client click stores "Cancel" or "Empty" in the hidden field before the postback.
        // Page_Load reads that command and rebuilds the grid area accordingly.
        ButtonSelectableGridCancel.OnClientClick = "$('#" + HiddenFieldCommand.ClientID + "').val('Cancel')";
        ButtonSelectableGridEmpty.OnClientClick = "$('#" + HiddenFieldCommand.ClientID + "').val('Empty')";
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // "Cancel" reloads the stored grid areas, dropping any unsaved selection; "Empty" clears
        // the grid without touching stored data. Any other value, including empty, leaves the grid
        // as posted.
        string command = HiddenFieldCommand.Value;

        switch (command)
        {
            case "Cancel":
                InitGridArea();
                break;
            case "Empty":
                InitGridArea(true);
                break;
        }

        // Cleared so the same command is not acted on again by the next postback.
        HiddenFieldCommand.Value = string.Empty;


        // Labels are reassigned on every load, first request and postback alike.
        CONFIG_VIDEOUNITS_PER_MINUTE.Text = Resource.CONFIG_VIDEO_UNIT_PICS_PER_MINUTE;
        CONFIG_VIDEOIMAGES_PER_SECOND.Text = Resource.CONFIG_VIDEO_IMAGES_PER_SECOND;
        CONFIG_VIDEO_MINUTES.Text = Resource.MINUTES;
        CONFIG_VIDEO_RECORDING_MINUTES.Text = Resource.MINUTES;
        CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE.Text = Resource.CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE;

        // Appended with +=, so on each load the confirm call is added after any existing
        // client-click script. The trailing "return false" stops the normal postback;
        // altavioConfirm handles the confirmation.
        ButtonEditStreamingPort.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_VIDEO_STREAMING_PORT_BUTTON_CHANGE_MSG) + "'); return false;";
    }

    #endregion

    #region Video Camera

    /// <summary>
    /// Returns camerasPath combined with entryName, but only after checking that the fully resolved
    /// path lies strictly inside camerasPath. Otherwise it throws HttpException 400.
    /// </summary>
    private static string GetCameraPath(string camerasPath, string entryName)
    {
        // A trailing separator is forced onto the base so a sibling folder whose name starts with
        // the same text cannot pass the prefix test. For example, "...\CamerasOld" does not start
        // with "...\Cameras\".
        string basePath = Path.GetFullPath(camerasPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(Path.Combine(basePath, entryName));
        // With base "C:\HB\Sensors\Cameras\", entry "Cam1" resolves to
        // "C:\HB\Sensors\Cameras\Cam1" and passes. "..\Other" resolves to "C:\HB\Sensors\Other"
        // and fails the prefix test. "" or "." resolve to the base itself and fail the length
        // test.
        if (!fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) || fullPath.Length <= basePath.Length)
            throw new HttpException(400, "Bad Request");
        // The unnormalised combination is returned, not fullPath; the check only gates it.
        return Path.Combine(camerasPath, entryName);
    }

    /// <summary>
    /// Fills every tab from _hba. Each optional row is hidden when its key does not exist in the
    /// store. Save checks the same Visible flags, so keys of hidden rows are neither shown nor
    /// written.
    /// </summary>
    private void InitVideoCamera()
    {
        // The shared tab controls get the same camera folder so their own Save calls write to it.
        ConfigTabVisu.Hba = _hba;
        ConfigTabCommon.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;
        ConfigTabVideo.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        BoolFlipHorizontal.BoolValue = _hba.ReadBooleanText("FlipHorizontal", "False");
        BoolFlipVertical.BoolValue = _hba.ReadBooleanText("FlipVertical", "False");

        // Runs before the device rows, so the resolution list and text boxes are set even when the
        // camera has no VideoDevice key.
        InitVideoResolution();

        // The URL row appears only when a VideoURL key already exists. This page never creates the
        // key, it only updates it.
        if (!_hba.ExistsText("VideoURL"))
        {
            ConfigRowVideoURL.Visible = false;
        }
        else
        {
            TextBoxVideoURL.Text = _hba.ReadText("VideoURL", string.Empty);
        }

        // Username and password share one row, gated only on VideoUserName. VideoPassword is read
        // with an empty default whenever that row is shown.
        if (!_hba.ExistsText("VideoUserName"))
        {
            ConfigRowVideoUserCredentials.Visible = false;
        }
        else
        {
            ConfigSubRowTextBoxVideoUserName.Value = _hba.ReadText("VideoUserName", string.Empty);
            ConfigSubRowTextBoxVideoPassword.Value = _hba.ReadText("VideoPassword", string.Empty);
            ConfigSubRowTextBoxVideoPassword.Control.IsLastSubRow = true;
        }

        // Device, capability and input lists are built only when a VideoDevice key exists.
        // InitVideoInput can further hide the input sub row.
        if (!_hba.ExistsText("VideoDevice"))
        {
            ConfigRowVideoInput.Visible = false;
        }
        else
        {
            InitVideoDevices();
            InitVideoCapabilities();
            InitVideoInput();
        }

        // Stored values are passed with defaults of 60 pictures per minute and quality 90 when the
        // keys are missing.
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxStandPicPerMinute, _hba.ReadIntegerText("StandPic_PicPerMin", 60));
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxStandPicQuality, _hba.ReadIntegerText("StandPic_Quality", 90));
        PrgStandPicOverlay.Program = _hba.ReadText("Prg_Overlay_StandPic", string.Empty);
        PrgStandPicOverlay.DefaultProgram = PRG_OVERLAY_DEFAULT;

        ConfigTabAudio.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        if (!_hba.ExistsText("AudioDevice"))
        {
            ConfigSubRowAudioDevice.Visible = false;
        }
        else
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxAudioDevice, _hba.ReadIntegerText("AudioDevice", 0));
        }

        if (!_hba.ExistsText("AudioInput"))
        {
            ConfigSubRowAudioInput.Visible = false;
        }
        else
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxAudioInput, _hba.ReadIntegerText("AudioInput", 0));
        }

        if (!_hba.ExistsText("RecVideo_WithAudio"))
        {
            ConfigRowVideoWithAudio.Visible = false;
        }
        else
        {
            BoolVideoWithAudio.BoolValue = _hba.ReadBooleanText("RecVideo_WithAudio", "False");
        }

        // The audio row is hidden only when both of its sub rows are hidden. The audio tab is
        // hidden only when that row and the with-audio row are both hidden.
        if (!ConfigSubRowAudioDevice.Visible && !ConfigSubRowAudioInput.Visible)
        {
            ConfigRowAudio.Visible = false;
        }

        if (!ConfigRowVideoWithAudio.Visible && !ConfigRowAudio.Visible)
        {
            ConfigTabAudio.Visible = false;
        }

        ConfigTabAudio.Visible = false;

        ConfigTabRecording.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoFps, _hba.ReadIntegerText("VideoFPS", 25));
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoBitrate, _hba.ReadIntegerText("VideoBitrate", 400));
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoCodec, _hba.ReadText("VideoCodec", "WMV"));
        // The integer default 10 is turned into text by concatenating an empty string. The same
        // pattern is used for the time-lapse text boxes below.
        TextBoxVideoMaxLength.Text = _hba.ReadIntegerText("NewFileAfterMin", 10) + string.Empty;

        // Each of the three log-and-record lists gets the category folder names plus its stored
        // selection. The category text defaults to the entry name, and for time lapse to the entry
        // name plus " (TL)".
        InitListBoxLogAndRecord(ListBoxLogRecVideo, _hba.ReadText("RecVideo_LogAndRecord", string.Empty));
        TextBoxLogRecVideoColumn.Text = _hba.ReadText("RecVideo_LogAndRecord_Category", _hba.EntryName);
        PrgVideoOverlay.Program = _hba.ReadText("Prg_Overlay_RecVideo", string.Empty);
        PrgVideoOverlay.DefaultProgram = PRG_OVERLAY_DEFAULT;
        TextBoxVideoSendRecDefault.Text = _hba.ReadText("SendRec_Video_Default", string.Empty);

        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxPhotoPicQuality, _hba.ReadIntegerText("PhotoPic_Quality", 90));
        InitListBoxLogAndRecord(ListBoxLogRecPhoto, _hba.ReadText("RecPhoto_LogAndRecord", string.Empty));
        TextBoxLogRecPhotoColumm.Text = _hba.ReadText("RecPhoto_LogAndRecord_Category", _hba.EntryName);
        PrgPhotoOverlay.Program = _hba.ReadText("Prg_Overlay_RecPhoto", string.Empty);
        PrgPhotoOverlay.DefaultProgram = PRG_OVERLAY_DEFAULT;
        TextBoxPhotoSendRecDefault.Text = _hba.ReadText("SendRec_Photo_Default", string.Empty);
        // The default record-button program embeds the entry name, e.g. entry Cam1 gives
        // RecCameraPhoto "Cam1". It is also the read fallback, so a camera without Prg_Rec_Button
        // shows this program.
        PrgRecButton.DefaultProgram = "RecCameraPhoto \"" + _hba.EntryName + "\"";
        PrgRecButton.Program = _hba.ReadText("Prg_Rec_Button", PrgRecButton.DefaultProgram);

        ConfigTabTimeLapse.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        BoolTimeLapsPermanentlyEnabled.BoolValue = _hba.ReadBooleanText("TimeLapse_PermanentlyRecording", "false");
        IntTimeLapseDeleteAfterDays.IntValue = _hba.ReadIntegerText("TimeLapse_DeleteAfterDays", 0);
        TextBoxTimeLapsPicsPerMin.Text = _hba.ReadIntegerText("TimeLapse_PicsPerMin", 120) + string.Empty;
        TextBoxTimeLapsNewFileAfterMin.Text = _hba.ReadIntegerText("TimeLapse_NewFileAfterMin", 60) + string.Empty;
        InitListBoxLogAndRecord(ListBoxLogTimeLaps, _hba.ReadText("TimeLapse_LogAndRecord", string.Empty));
        TextBoxLogTimeLapsColumn.Text = _hba.ReadText("TimeLapse_LogAndRecord_Category", _hba.EntryName + " (TL)");
        PrgTimeLapsOverlay.Program = _hba.ReadText("Prg_Overlay_TimeLapse", string.Empty);
        PrgTimeLapsOverlay.DefaultProgram = PRG_OVERLAY_DEFAULT;
        TextBoxTimeLapseSendRecDefault.Text = _hba.ReadText("SendRec_TimeLapse_Default", string.Empty);

        InitMotionDetection();

        ConfigTabStreaming.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        TextBoxStreamingPort.Text = _hba.ReadText("StreamingPort", string.Empty);
        // The stored key is a disable flag in the shared Cameras folder, not in the camera's own
        // folder, so the checkbox shows its inverse. A missing key reads as False, which shows
        // ports enabled.
        BoolStreamingMjpegEnablePorts.BoolValue = !_hbaCameras.ReadBooleanText("StreamingDisablePorts", "False");
        PrgStreamingOverlay.Program = _hba.ReadText("Prg_Overlay_Streaming", string.Empty);
        PrgStreamingOverlay.DefaultProgram = PRG_OVERLAY_DEFAULT;
        string url = Request.Url.GetLeftPart(UriPartial.Authority) + "/Visi2/_Library/Cam.ashx?cam=" + Visi2Helper.UrlEncode(_hba.EntryName);
        TextBoxStreamingUrls.Text = "Einzelbild-URL:\n" + url;
        // The MJPEG URL uses the request's scheme and host with the stored streaming port, not the
        // port of the current request. An empty port yields "host:/mjpeg".
        TextBoxStreamingUrls.Text += "\n\nMJPEG-URL:\n" + Request.Url.Scheme + Uri.SchemeDelimiter + Request.Url.Host + ":" + TextBoxStreamingPort.Text + "/mjpeg";
        TextBoxStreamingUrls.Text += "\n\nStandbild-URL:\n" + url + "&type=standpic";
        TextBoxStreamingUrls.Text += "\n\nBewegungsbild-URL:\n" + url + "&type=motionpic";
    }

    /// <summary>
    /// Disabled defaults to "True", so motion detection shows as off for a camera without stored
    /// motion settings.
    /// </summary>
    private void InitMotionDetection()
    {
        ConfigTabMotionDetection.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        BoolMotionDetectionEnabled.BoolValue = !_hbaMotionDetection.ReadBooleanText("Disabled", "True");
        IntMotionDetectionIntervalInMs.IntValue = _hbaMotionDetection.ReadIntegerText("IntervalInMs", 500);
        IntMotionDetectionLockTimeInSec.IntValue = _hbaMotionDetection.ReadIntegerText("LockTimeInSec", 10);
        // The slider range depends on the stored trigger value. At 2 or below, max becomes 3 with
        // step 0.1 (e.g. 1.5). Up to 16, max becomes 20 (e.g. the default 5). Above 16 (e.g. 30),
        // the control keeps its own max and step.
        SliderMotionDetectionTriggerMin.ActualVal = _hbaMotionDetection.ReadFloatText("TriggerMin", 5f);
        if (SliderMotionDetectionTriggerMin.ActualVal <= 2f)
        {
            SliderMotionDetectionTriggerMin.MaxVal = 3f;
            SliderMotionDetectionTriggerMin.StepVal = 0.1f;
        }
        else if (SliderMotionDetectionTriggerMin.ActualVal <= 16f)
        {
            SliderMotionDetectionTriggerMin.MaxVal = 20f;
        }
        // TriggerMax and TriggerCount are read as integers, and SaveMotionDetection truncates them
        // back to integers when writing.
        SliderMotionDetectionTriggerMax.ActualVal = _hbaMotionDetection.ReadIntegerText("TriggerMax", 10);
        SliderMotionDetectionTriggerCount.ActualVal = _hbaMotionDetection.ReadIntegerText("TriggerCount", 3);
        PrgMove.Program = _hbaMotionDetection.ReadText("Prg_Move", string.Empty);
        PrgMoveReset.Program = _hbaMotionDetection.ReadText("Prg_MoveReset", string.Empty);

        InitGridArea();
    }

    /// <summary>
    /// The background image is the camera's StandPic_Picture.jpg. With empty set, the grid values
    /// are cleared on the page only; the stored TriggerGridAreas changes only when Save runs.
    /// </summary>
    private void InitGridArea(bool empty = false)
    {
        ImageSelectableGrid.ImagePath = Path.Combine(_hba.HauseBasePath, "StandPic_Picture.jpg");
        ImageSelectableGrid.Values = empty ? string.Empty : _hbaMotionDetection.ReadText("TriggerGridAreas", string.Empty);
    }

    /// <summary>
    /// Each non-empty line of the shared AvailableVideoDevices.txt must hold exactly one "=". Other
    /// lines are skipped. "0=USB Camera" becomes the item text "USB Camera (0)" with value "0". An
    /// item already carrying that value is relabelled instead of added twice. The value part is not
    /// trimmed, but the text part is.
    /// </summary>
    private void InitVideoDevices()
    {
        string filename = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", "AvailableVideoDevices.txt");
        if (File.Exists(filename))
        {
            foreach (string line in File.ReadAllLines(filename))
            {
                if (!string.IsNullOrEmpty(line))
                {
                    string[] value = line.Split('=');
                    if (value.Length == 2)
                    {
                        ListItem listItem = ListBoxVideoDevice.Items.FindByValue(value[0]);
                        if (listItem != null)
                        {
                            listItem.Text = value[1].Trim() + " (" + value[0] + ")";
                        }
                        else
                        {
                            listItem = new ListItem(value[1].Trim() + " (" + value[0] + ")", value[0]);
                            ListBoxVideoDevice.Items.Add(listItem);
                        }
                    }
                }
            }
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoDevice, _hba.ReadIntegerText("VideoDevice", 0));
    }

    /// <summary>
    /// Reads the camera's own AvailableVideoCapabilities.txt with the same "value=text" rule.
    /// Unlike devices and inputs, the list is cleared first, so when the file exists it replaces
    /// the existing items rather than adding to them.
    /// </summary>
    private void InitVideoCapabilities()
    {
        string filename = Path.Combine(_hba.HauseBasePath, "AvailableVideoCapabilities.txt");
        if (File.Exists(filename))
        {
            ListBoxVideoCapability.Items.Clear();
            foreach (string line in File.ReadAllLines(filename))
            {
                if (!string.IsNullOrEmpty(line))
                {
                    string[] value = line.Split('=');
                    if (value.Length == 2)
                    {
                        ListItem listItem = ListBoxVideoCapability.Items.FindByValue(value[0]);
                        if (listItem != null)
                        {
                            listItem.Text = value[1].Trim() + " (" + value[0] + ")";
                        }
                        else
                        {
                            listItem = new ListItem(value[1].Trim() + " (" + value[0] + ")", value[0]);
                            ListBoxVideoCapability.Items.Add(listItem);
                        }
                    }
                }
            }
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoCapability, _hba.ReadIntegerText("VideoCapability", 0));
    }

    /// <summary>
    /// Reads the camera's own AvailableVideoInputs.txt with the same "value=text" rule, then
    /// decides from the "VideoImput" key whether the input sub row is shown at all.
    /// </summary>
    private void InitVideoInput()
    {
        string filename = Path.Combine(_hba.HauseBasePath, "AvailableVideoInputs.txt");
        if (File.Exists(filename))
        {
            foreach (string line in File.ReadAllLines(filename))
            {
                if (!string.IsNullOrEmpty(line))
                {
                    string[] value = line.Split('=');
                    if (value.Length == 2)
                    {
                        ListItem listItem = ListBoxVideoInput.Items.FindByValue(value[0]);
                        if (listItem != null)
                        {
                            listItem.Text = value[1].Trim() + " (" + value[0] + ")";
                        }
                        else
                        {
                            listItem = new ListItem(value[1].Trim() + " (" + value[0] + ")", value[0]);
                            ListBoxVideoInput.Items.Add(listItem);
                        }
                    }
                }
            }
        }

        // Without a stored "VideoImput" key, the input sub row is hidden and the capability row
        // becomes the last sub row. Save then skips writing the input.
        if (!_hba.ExistsText("VideoImput"))
        {
            ConfigSubRowVideoCapability.IsLastSubRow = true;
            ConfigSubRowVideoInput.Visible = false;
            return;
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxVideoInput, _hba.ReadIntegerText("VideoImput", 0));
    }

    /// <summary>
    /// Builds "WxH" from the stored values, e.g. 1280 and 720 give "1280x720". If no item has that
    /// value, the item with value "x" is chosen instead. That item must exist, because setting
    /// SelectedValue to an absent value throws.
    /// </summary>
    private void InitVideoResolution()
    {
        int resH = _hba.ReadIntegerText("VideoResH", 0);
        int resV = _hba.ReadIntegerText("VideoResV", 0);
        string resHResV = resH + "x" + resV;
        if (ListBoxVideoResolution.Items.FindByValue(resHResV) == null)
            resHResV = "x";

        ListBoxVideoResolution.SelectedValue = resHResV;
        // The chosen item is marked with " *" and its value is rewritten to the stored numbers.
        // For example, the "x" item becomes "0x0" when nothing is stored, so the change handler
        // can split it.
        ListBoxVideoResolution.SelectedItem.Text += " *";
        ListBoxVideoResolution.SelectedItem.Value = resH + "x" + resV;
        TextBoxVideoResH.Text = resH + string.Empty;
        TextBoxVideoResV.Text = resV + string.Empty;
        // Called directly with a null EventArgs to copy the numbers into the text boxes and show
        // or hide the custom resolution span.
        ListBoxVideoResolutionChanged(ListBoxVideoResolution, null);
    }

    /// <summary>
    /// Setup StatusLog or CategoryName (with each sub-directory a category name)
    /// </summary>
    private static void InitListBoxLogAndRecord(ListBox listbox, string value)
    {
        // Each call appends one item per subfolder of Controls\LogAndRecord, without clearing the
        // list first. The stored value is trimmed and selected afterwards.
        string path = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "LogAndRecord");
        if (Directory.Exists(path))
        {
            foreach (string dir in Directory.GetDirectories(path))
                listbox.Items.Add(Path.GetFileName(dir));
        }
        if (string.IsNullOrWhiteSpace(value))
            value = DEFAULT_LOG_AND_RECORD;
        value = value.Trim();
        Visi2Helper.ListBoxSelectOrInsertValue(listbox, value);
    }

    /// <summary>
    /// Each setting follows the same pattern: compare the stored text with the new value, then
    /// write it. Comparisons are on text, so "25" and "025" count as a change. Boolean keys are
    /// instead compared after parsing.
    /// </summary>
    private void Save(object sender, EventArgs e)
    {
        // Read before ConfigTabCommon.Save so that a change it makes to Disabled can be detected
        // afterwards. Moving this line below that call would hide such a change.
        bool Disabled = _hba.ReadBooleanText("Disabled", "false");

        ConfigTabCommon.Save();

        _changesThatRequireVideoServerRestart |= Disabled != _hba.ReadBooleanText("Disabled", "false");

        ConfigTabVisu.Save();
        ConfigTabFunctionDesc.Save();

        _changesThatRequireVideoServerRestart |= _hba.ReadBooleanText("FlipHorizontal", "False") != BoolFlipHorizontal.BoolValue;
        _hba.WriteText("FlipHorizontal", BoolFlipHorizontal.BoolValue + string.Empty);
        _changesThatRequireVideoServerRestart |= _hba.ReadBooleanText("FlipVertical", "False") != BoolFlipVertical.BoolValue;
        _hba.WriteText("FlipVertical", BoolFlipVertical.BoolValue + string.Empty);

        // Visibility is set again by InitVideoCamera on every request, so the same keys gate what
        // was loaded and what is saved here.
        if (ConfigRowVideoInput.Visible)
        {
            _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoDevice", string.Empty) != ListBoxVideoDevice.SelectedValue;
            _hba.WriteText("VideoDevice", ListBoxVideoDevice.SelectedValue);
            _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoCapability", string.Empty) != ListBoxVideoCapability.SelectedValue;
            _hba.WriteText("VideoCapability", ListBoxVideoCapability.SelectedValue);
            if (ConfigSubRowVideoInput.Visible)
            {
                _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoImput", string.Empty) != ListBoxVideoInput.SelectedValue;
                _hba.WriteText("VideoImput", ListBoxVideoInput.SelectedValue);
            }
        }
        // Resolution text boxes are always written, whether they were filled from the list or
        // typed into the custom span.
        _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoResH", string.Empty) != TextBoxVideoResH.Text;
        _hba.WriteText("VideoResH", TextBoxVideoResH.Text);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoResV", string.Empty) != TextBoxVideoResV.Text;
        _hba.WriteText("VideoResV", TextBoxVideoResV.Text);
        if (ConfigRowVideoURL.Visible)
        {
            _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoURL", string.Empty) != TextBoxVideoURL.Text;
            _hba.WriteText("VideoURL", TextBoxVideoURL.Text);
        }
        if (ConfigRowVideoUserCredentials.Visible)
        {
            _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoUserName", string.Empty) != ConfigSubRowTextBoxVideoUserName.Value;
            _hba.WriteText("VideoUserName", ConfigSubRowTextBoxVideoUserName.Value);
            _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoPassword", string.Empty) != ConfigSubRowTextBoxVideoPassword.Value;
            _hba.WriteText("VideoPassword", ConfigSubRowTextBoxVideoPassword.Value);
        }
        _changesThatRequireVideoServerRestart |= _hba.ReadText("StandPic_PicPerMin", string.Empty) != ListBoxStandPicPerMinute.SelectedValue;
        _hba.WriteText("StandPic_PicPerMin", ListBoxStandPicPerMinute.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("StandPic_Quality", string.Empty) != ListBoxStandPicQuality.SelectedValue;
        _hba.WriteText("StandPic_Quality", ListBoxStandPicQuality.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("Prg_Overlay_StandPic", string.Empty) != PrgStandPicOverlay.Program;
        _hba.WriteText("Prg_Overlay_StandPic", PrgStandPicOverlay.Program);
        if (ConfigSubRowAudioDevice.Visible)
        {
            _changesThatRequireVideoServerRestart |= _hba.ReadText("AudioDevice", string.Empty) != ListBoxAudioDevice.SelectedValue;
            _hba.WriteText("AudioDevice", ListBoxAudioDevice.SelectedValue);
        }
        if (ConfigSubRowAudioInput.Visible)
        {
            _changesThatRequireVideoServerRestart |= _hba.ReadText("AudioInput", string.Empty) != ListBoxAudioInput.SelectedValue;
            _hba.WriteText("AudioInput", ListBoxAudioInput.SelectedValue);
        }
        if (ConfigRowVideoWithAudio.Visible)
        {
            _changesThatRequireVideoServerRestart |= _hba.ReadBooleanText("RecVideo_WithAudio", "False") != BoolVideoWithAudio.BoolValue;
            _hba.WriteText("RecVideo_WithAudio", BoolVideoWithAudio.BoolValue + string.Empty);
        }
        _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoFPS", string.Empty) != ListBoxVideoFps.SelectedValue;
        _hba.WriteText("VideoFPS", ListBoxVideoFps.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoBitrate", string.Empty) != ListBoxVideoBitrate.SelectedValue;
        _hba.WriteText("VideoBitrate", ListBoxVideoBitrate.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("VideoCodec", string.Empty) != ListBoxVideoCodec.SelectedValue;
        _hba.WriteText("VideoCodec", ListBoxVideoCodec.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("NewFileAfterMin", string.Empty) != TextBoxVideoMaxLength.Text;
        _hba.WriteText("NewFileAfterMin", TextBoxVideoMaxLength.Text);

        _changesThatRequireVideoServerRestart |= _hba.ReadText("RecVideo_LogAndRecord", string.Empty) != ListBoxLogRecVideo.SelectedValue;
        _hba.WriteText("RecVideo_LogAndRecord", ListBoxLogRecVideo.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("RecVideo_LogAndRecord_Category", string.Empty) != TextBoxLogRecVideoColumn.Text;
        _hba.WriteText("RecVideo_LogAndRecord_Category", TextBoxLogRecVideoColumn.Text);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("Prg_Overlay_RecVideo", string.Empty) != PrgVideoOverlay.Program;
        _hba.WriteText("Prg_Overlay_RecVideo", PrgVideoOverlay.Program);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("SendRec_Video_Default", string.Empty) != TextBoxVideoSendRecDefault.Text;
        _hba.WriteText("SendRec_Video_Default", TextBoxVideoSendRecDefault.Text);

        _changesThatRequireVideoServerRestart |= _hba.ReadText("PhotoPic_Quality", string.Empty) != ListBoxPhotoPicQuality.SelectedValue;
        _hba.WriteText("PhotoPic_Quality", ListBoxPhotoPicQuality.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("RecPhoto_LogAndRecord", string.Empty) != ListBoxLogRecPhoto.SelectedValue;
        _hba.WriteText("RecPhoto_LogAndRecord", ListBoxLogRecPhoto.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("RecPhoto_LogAndRecord_Category", string.Empty) != TextBoxLogRecPhotoColumm.Text;
        _hba.WriteText("RecPhoto_LogAndRecord_Category", TextBoxLogRecPhotoColumm.Text);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("Prg_Overlay_RecPhoto", string.Empty) != PrgPhotoOverlay.Program;
        _hba.WriteText("Prg_Overlay_RecPhoto", PrgPhotoOverlay.Program);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("SendRec_Photo_Default", string.Empty) != TextBoxPhotoSendRecDefault.Text;
        _hba.WriteText("SendRec_Photo_Default", TextBoxPhotoSendRecDefault.Text);

        _changesThatRequireVideoServerRestart |= _hba.ReadText("Prg_Rec_Button", string.Empty) != PrgRecButton.Program;
        _hba.WriteText("Prg_Rec_Button", PrgRecButton.Program);

        _changesThatRequireVideoServerRestart |= _hba.ReadBooleanText("TimeLapse_PermanentlyRecording", "false") != BoolTimeLapsPermanentlyEnabled.BoolValue;
        _hba.WriteText("TimeLapse_PermanentlyRecording", BoolTimeLapsPermanentlyEnabled.BoolValue + string.Empty);
        // Integer controls are turned into text before comparing, so a stored "7" equals IntValue
        // 7, while " 7" or "07" count as a change.
        _changesThatRequireVideoServerRestart |= _hba.ReadText("TimeLapse_DeleteAfterDays", string.Empty) != IntTimeLapseDeleteAfterDays.IntValue + string.Empty;
        _hba.WriteText("TimeLapse_DeleteAfterDays", IntTimeLapseDeleteAfterDays.IntValue + string.Empty);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("TimeLapse_PicsPerMin", string.Empty) != TextBoxTimeLapsPicsPerMin.Text;
        _hba.WriteText("TimeLapse_PicsPerMin", TextBoxTimeLapsPicsPerMin.Text);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("TimeLapse_NewFileAfterMin", string.Empty) != TextBoxTimeLapsNewFileAfterMin.Text;
        _hba.WriteText("TimeLapse_NewFileAfterMin", TextBoxTimeLapsNewFileAfterMin.Text);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("TimeLapse_LogAndRecord", string.Empty) != ListBoxLogTimeLaps.SelectedValue;
        _hba.WriteText("TimeLapse_LogAndRecord", ListBoxLogTimeLaps.SelectedValue);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("TimeLapse_LogAndRecord_Category", string.Empty) != TextBoxLogTimeLapsColumn.Text;
        _hba.WriteText("TimeLapse_LogAndRecord_Category", TextBoxLogTimeLapsColumn.Text);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("Prg_Overlay_TimeLapse", string.Empty) != PrgTimeLapsOverlay.Program;
        _hba.WriteText("Prg_Overlay_TimeLapse", PrgTimeLapsOverlay.Program);
        _changesThatRequireVideoServerRestart |= _hba.ReadText("SendRec_TimeLapse_Default", string.Empty) != TextBoxTimeLapseSendRecDefault.Text;
        _hba.WriteText("SendRec_TimeLapse_Default", TextBoxTimeLapseSendRecDefault.Text);

        SaveMotionDetection();

        // The port is written only after ButtonEditStreamingPort_OnClick has set ReadOnly to false
        // on an earlier postback. Otherwise the stored port is left as it is.
        if (!TextBoxStreamingPort.ReadOnly)
        {
            _changesThatRequireVideoServerRestart |= _hba.ReadText("StreamingPort", string.Empty) != TextBoxStreamingPort.Text;
            _hba.WriteText("StreamingPort", TextBoxStreamingPort.Text);
        }
        // The checkbox is inverted back into the shared disable flag before comparing and writing,
        // matching how InitVideoCamera inverted it for display.
        _changesThatRequireVideoServerRestart |= _hbaCameras.ReadBooleanText("StreamingDisablePorts", "False") != !BoolStreamingMjpegEnablePorts.BoolValue;
        _hbaCameras.WriteText("StreamingDisablePorts", (!BoolStreamingMjpegEnablePorts.BoolValue).ToString());

        _changesThatRequireVideoServerRestart |= _hba.ReadText("Prg_Overlay_Streaming", string.Empty) != PrgStreamingOverlay.Program;
        _hba.WriteText("Prg_Overlay_Streaming", PrgStreamingOverlay.Program);

        // The user stays on the page and sees a startup script that calls confirmRestart with both
        // restart buttons' client IDs, each with the "_ImageButton" suffix added. Their postbacks
        // lead to the two handlers at the end of this class.
        if (_changesThatRequireVideoServerRestart)
        {
            string text = Resource.CONFIG_VIDEO_MSG_SETTINGS_SAVED;
            string script = "confirmRestart('" + ButtonRestartVideoServerConfirmed.ClientID + "_ImageButton', '" + text + "', '" + ButtonRestartVideoServerNotConfirmed.ClientID + "_ImageButton');";
            ScriptManager.RegisterStartupScript(this, GetType(), "confirmRestart", script, true);
        }
        else
        {
            Master.Back();
        }
    }
    /// <summary>
    /// The motion settings are written to the MotionDetection subfolder and share the restart flag
    /// with Save. The Disabled key is stored as the inverse of the checkbox. Float and integer
    /// values are compared as text: a stored "5" equals TriggerMin 5f. Slider values cast to int
    /// are truncated, e.g. 10.7 is written as "10".
    /// </summary>
    private void SaveMotionDetection()
    {
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadBooleanText("Disabled", "True") != !BoolMotionDetectionEnabled.BoolValue;
        _hbaMotionDetection.WriteText("Disabled", !BoolMotionDetectionEnabled.BoolValue + string.Empty);
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("IntervalInMs", string.Empty) != IntMotionDetectionIntervalInMs.IntValue + string.Empty;
        _hbaMotionDetection.WriteText("IntervalInMs", IntMotionDetectionIntervalInMs.IntValue + string.Empty);
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("LockTimeInSec", string.Empty) != IntMotionDetectionLockTimeInSec.IntValue + string.Empty;
        _hbaMotionDetection.WriteText("LockTimeInSec", IntMotionDetectionLockTimeInSec.IntValue + string.Empty);
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("TriggerMin", string.Empty) != SliderMotionDetectionTriggerMin.ActualVal + string.Empty;
        _hbaMotionDetection.WriteText("TriggerMin", SliderMotionDetectionTriggerMin.ActualVal + string.Empty);
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("TriggerMax", string.Empty) != (int)SliderMotionDetectionTriggerMax.ActualVal + string.Empty;
        _hbaMotionDetection.WriteText("TriggerMax", (int)SliderMotionDetectionTriggerMax.ActualVal + string.Empty);
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("TriggerCount", string.Empty) != (int)SliderMotionDetectionTriggerCount.ActualVal + string.Empty;
        _hbaMotionDetection.WriteText("TriggerCount", (int)SliderMotionDetectionTriggerCount.ActualVal + string.Empty);
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("Prg_Move", string.Empty) != PrgMove.Program;
        _hbaMotionDetection.WriteText("Prg_Move", PrgMove.Program);
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("Prg_MoveReset", string.Empty) != PrgMoveReset.Program;
        _hbaMotionDetection.WriteText("Prg_MoveReset", PrgMoveReset.Program);
        // The grid is saved as whatever Page_Load left in it: the posted selection, the stored
        // areas after Cancel, or empty after Empty.
        _changesThatRequireVideoServerRestart |= _hbaMotionDetection.ReadText("TriggerGridAreas", string.Empty) != ImageSelectableGrid.Values;
        _hbaMotionDetection.WriteText("TriggerGridAreas", ImageSelectableGrid.Values);
    }

    /// <summary>
    /// Splits the selected value on 'x': "1280x720" gives "1280" and "720", and the bare "x" item
    /// gives two empty strings. Every item value therefore needs an 'x', or the second index
    /// throws. The custom span is shown only when the last item is selected.
    /// </summary>
    protected void ListBoxVideoResolutionChanged(object sender, EventArgs e)
    {
        string[] resHResV = ListBoxVideoResolution.SelectedValue.Split("x".ToCharArray());
        TextBoxVideoResH.Text = resHResV[0];
        TextBoxVideoResV.Text = resHResV[1];
        SpanCustomVideoRes.Attributes["style"] = ListBoxVideoResolution.SelectedIndex == ListBoxVideoResolution.Items.Count - 1 ? string.Empty : "display:none";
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

    protected void ButtonEditStreamingPort_OnClick(object sender, EventArgs e)
    {
        // Unlocks the port box for this and later postbacks, which enables the port write in Save.
        TextBoxStreamingPort.ReadOnly = false;
    }

    protected void ButtonRestartVideoServerConfirmedClicked(object sender, EventArgs e)
    {
        // A new HBVideoServer object gets the command "Restart", and the page then navigates back.
        // The settings were already written by Save before the prompt appeared.
        HouseBaseData.Systems.ProcessControl.HBVideoServer videoServer = new HouseBaseData.Systems.ProcessControl.HBVideoServer();
        videoServer.Command = "Restart";
        Master.Back();
    }

    protected void ButtonRestartVideoServerNotConfirmedClicked(object sender, EventArgs e)
    {
        // The restart is declined: the settings stay saved and only the navigation back happens.
        Master.Back();
    }
    #endregion
}
