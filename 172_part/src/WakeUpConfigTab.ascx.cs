/*
 * Edits one wake-up call, which the host must assign to WakeUp before Page_Init runs. Page_Init
 * wires the time buttons to client-side script, builds the four audio source buttons, hides rows
 * the user has no rights for, and fills the snooze list. Page_Load fills the description, active
 * flag, time hidden fields, weekdays and programs on the first request only. Page_PreRender
 * rebuilds the device and choice lists and restores the selection. SelectedValueChoice carries the
 * chosen audio item across postbacks, because Choice is emptied on every load. Save copies the
 * control values back onto WakeUp.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using Resources;
using System.IO;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Actors;
using System.Drawing;
using InterfacesAndClasses2.ScriptRunner;
using ScriptRunner;

public partial class Panels_Computer_Assistants_WakeUp_WakeUpConfigTab : System.Web.UI.UserControl
{
    #region member variables
    /// <summary>
    /// Read in every page event, starting with Page_Init, so a null value fails at the first access
    /// to DisplayName.
    /// </summary>
    public HBWakeUpCall WakeUp;
    #endregion
    
    #region init
    protected void Page_Init(object sender, EventArgs e)
    {
        // Init Tab
        ConfigTab.Tab = WakeUp.DisplayName;

        // Time Buttons
        ButtonHoursMinus.OnClientClick += "adjustTime" + LabelTime.ClientID + "(-1, 0);" + "return false;";
        ButtonHoursPlus.OnClientClick += "adjustTime" + LabelTime.ClientID + "(1, 0);" + "return false;";
        ButtonMinutesMinus.OnClientClick += "adjustTime" + LabelTime.ClientID + "(0, -1);" + "return false;";
        ButtonMinutesPlus.OnClientClick += "adjustTime" + LabelTime.ClientID + "(0, 1);" + "return false;";
        ButtonMinutesMinusMinus.OnClientClick += "adjustTime" + LabelTime.ClientID + "(0, -10);" + "return false;";
        ButtonMinutesPlusPlus.OnClientClick += "adjustTime" + LabelTime.ClientID + "(0, 10);" + "return false;";
        // The confirmation text is URL-encoded before it is placed inside the single-quoted script
        // argument; "return false" keeps the click from posting back at once.
        ButtonDeleteWakeUp.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_CLOCK_CONFIRM_DELETE) + "'); " + "return false;";

        // Multtibutton
        MultiButton.Color = "555555";
        MultiButton.Width = 48;
        MultiButton.Margin = 6;
        MultiButton.Size = 48;
        MultiButton.SymbolOffsetY = 10;
        MultiButton.AllowMultipleSelection = false;
        // The Name values "radio", "favorite", "playlist" and "file" are the keys that
        // SetAudioSourceSelection, UpdateMusicChoices and Save test against, so renaming one here
        // breaks them.
        List<UserControls_MultiButtonControl.ButtonElement> mbes = new List<UserControls_MultiButtonControl.ButtonElement>();
        mbes.Add(new UserControls_MultiButtonControl.ButtonElement { Name = "radio", Symbol = "tmi-radio", BGPressedColor = GlobalParameters.DefaultGreenColorAsHex, BGColor = "4F5D65", TextPressedColor = "ffffff" });
        mbes.Add(new UserControls_MultiButtonControl.ButtonElement { Name = "favorite", Symbol = "tmi-star", BGPressedColor = GlobalParameters.DefaultGreenColorAsHex, BGColor = "4F5D65", TextPressedColor = "ffffff" });
        mbes.Add(new UserControls_MultiButtonControl.ButtonElement { Name = "playlist", Symbol = "tmi-playlist", BGPressedColor = GlobalParameters.DefaultGreenColorAsHex, BGColor = "4F5D65", TextPressedColor = "ffffff" });
        mbes.Add(new UserControls_MultiButtonControl.ButtonElement { Name = "file", Symbol = "tmi-sound", BGPressedColor = GlobalParameters.DefaultGreenColorAsHex, BGColor = "4F5D65", TextPressedColor = "ffffff" });
        MultiButton.Buttons = mbes;

        // Also called again from LoadAudio and UpdateMusicChoices, after the device list has been
        // filled and a device chosen.
        SetAudioSourceSelection();

        // Set only on the first request so that a volume posted back from the slider is not
        // overwritten.
        if (!IsPostBack)
        {
            // Audio
            SliderVolume.ActualVal = WakeUp.Volume;
        }

        // Without the edit right, every editable row and the save button are hidden; the delete
        // row is hidden here as well, so it shows only when both this right and Wakeup_Delete are
        // held.
        if (!SecurityHelper.HasRight("Wakeup_Edit"))
        {
            PanelTimeControls.Visible = false;
            ConfigRowDescription.Visible = false;
            ConfigRowActivated.Visible = false;
            ConfigRowWeekdays.Visible = false;
            ConfigRowVolume.Visible = false;
            ConfigRowAudio.Visible = false;
            ConfigRowSnooze.Visible = false;
            ConfigRowDeleteWakeUpCall.Visible = false;
            ConfigTab.HideSaveButton = true;
        }
        if (!SecurityHelper.HasRight("Wakeup_Prg"))
        {
            ConfigPrg.Visible = false;
            ConfigRowPrg_Off.Visible = false;
            ConfigRowPrg_Snooze.Visible = false;
        }
        if (!SecurityHelper.HasRight("Wakeup_Delete"))
        {
            ConfigRowDeleteWakeUpCall.Visible = false;
        }
       
        // Snooze
        List<UserControls_AnimatedListElements.ControlELement> elements = new List<UserControls_AnimatedListElements.ControlELement>();
        // The snooze list runs from 0 to 5 minutes in steps of 1 (6 entries) and then from 10 to
        // 60 in steps of 5 (11 entries), 17 in all. Each ControlID is the bare number, which Save
        // passes to int.Parse.
        for (int i = 0; i <= 5; i = i + 1)
        {
            UserControls_AnimatedListElements.ControlELement ele = new UserControls_AnimatedListElements.ControlELement
            {
                Text = i + "min",
                ControlID = "" + i
            };
            elements.Add(ele);
        }

        for (int i = 10; i <= 60; i = i + 5)
        {
            UserControls_AnimatedListElements.ControlELement ele2 = new UserControls_AnimatedListElements.ControlELement
            {
                Text = i + "min",
                ControlID = "" + i
            };
            elements.Add(ele2);
        }
        SnoozeSelect.Elements = elements;

        if (!IsPostBack)
        {
            SnoozeSelect.SetSelected("" + WakeUp.StdSnoozeTime);
        }
    }

    /// <summary>
    /// Sonos and Bluesound tubes, matched without regard to case, offer only favorites, and any
    /// other tube type offers radio, playlist and file. With no device selected or an unknown
    /// device name, the list stays empty and no source button is shown.
    /// </summary>
    private void SetAudioSourceSelection()
    {
        List<string> vises = new List<string>();

        if (!string.IsNullOrEmpty(AudioPlayDevice.SelectedValue))
        {
            HBMediaTube mediaTube = HBMediaTube.FindByName(AudioPlayDevice.SelectedValue, GlobalParameters.HouseBaseRoot);
            if (mediaTube != null)
            {switch (mediaTube.Type.ToLower())
                {
                    case "sonos.tube":
                    case "bluesound.tube":
                        vises.Add("favorite");
                        break;
                    default:
                        vises.Add("radio");
                        vises.Add("playlist");
                        vises.Add("file");
                        break;
                }
            }
        }
        MultiButton.VisibleIds = vises;
    }
    #endregion

    #region My Events
    protected void Page_Load(object sender, EventArgs e)
    {
        ConfigTab.Title = WakeUp.DisplayName;
        ConfigTab.Subtitle = WakeUp.DisplayName + " " + Resources.Resource.EDIT;

        // The posted choice is copied before the list is cleared, because after Clear the value
        // would be lost. PreRender selects it again, and Save reads it from the hidden field.
        SelectedValueChoice.Value = Choice.SelectedValue;
        Choice.Items.Clear();

        // Invisble, will be set in audio part
        Choice.Visible = false;
        AudioControls.Visible = false;

        if (!IsPostBack)
        {
            TextBoxDescription.Text = WakeUp.Description;
            EntryActive.BoolValue = WakeUp.Active;
            // Fills only the hidden fields; PreRender copies them into the label.
            InitTime();
            if (!IsPostBack)
            {
                Week.Days = WakeUp.GetActiveDays();
            }
            Prg.Program = WakeUp.Prg;
            Prg_Off.Program = WakeUp.PrgOff;
            Prg_Snooze.Program = WakeUp.PrgSnooze;
        }
        // The script key includes the snooze panel's client ID, so each instance of this control
        // registers its own init call.
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "initAnimate" + SnoozeSelect.MainPanelClientID(), "InitAnimatedList('" + SnoozeSelect.MainPanelClientID() + "',true,false);", true);
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // The label shows the hidden fields' time, which the time buttons set in the browser (also after a postback).
        LabelTime.Text = HiddenFieldHour.Value + " : " + HiddenFieldMinute.Value;
        // InitAudio runs on every request and rebuilds Choice for the current device and source.
        // On the first request LoadAudio then selects the stored values; on a postback the value
        // saved in Page_Load is selected again.
        InitAudio();
        if (!IsPostBack)
        {
            LoadAudio();
        }
        else
        {
            SetDropdownToValue(Choice, SelectedValueChoice.Value);
        }
    }

    /// <summary>
    /// The first non-empty stored source wins, in the order favorite, radio, playlist, file. The
    /// source button is set before InitAudio so that Choice holds that source's items when the
    /// stored value is looked up. With nothing stored and no source selected, radio is the default.
    /// The final line records the result so that Save works even if the user changes nothing.
    /// </summary>
    private void LoadAudio()
    {
        SetDropdownToValue(AudioPlayDevice, WakeUp.MediaTube);

        SetAudioSourceSelection();

        if (!string.IsNullOrEmpty(WakeUp.Favorite))
        {
            MultiButton.SetSelected = "favorite";
            InitAudio();
            SetDropdownToValue(Choice, WakeUp.Favorite);
        }
        else if (!string.IsNullOrEmpty(WakeUp.RadioStation))
        {
            MultiButton.SetSelected = "radio";
            InitAudio();
            SetDropdownToValue(Choice, WakeUp.RadioStation);
        }
        else if (!string.IsNullOrEmpty(WakeUp.Playlist))
        {
            MultiButton.SetSelected = "playlist";
            InitAudio();
            SetDropdownToValue(Choice, WakeUp.Playlist);
        }
        else if (!string.IsNullOrEmpty(WakeUp.AnnounceSound))
        {
            MultiButton.SetSelected = "file";
            InitAudio();
            SetDropdownToValue(Choice, WakeUp.AnnounceSound);
        }
        else if (string.IsNullOrWhiteSpace(MultiButton.GetSelected))
        {
            MultiButton.SetSelected = "radio";
            InitAudio();
        }
        SelectedValueChoice.Value = Choice.SelectedValue;
    }

    /// <summary>
    /// ListItem equality compares both text and value, so each device is added once although this
    /// method runs several times per request.
    /// </summary>
    private void InitAudio()
    {
        AudioControls.Visible = true;
        MultiButtonPanel.Visible = true;

        foreach (HBMediaTube mt in HBMediaTube.FindAll(false))
        {
            ListItem li = new ListItem(mt.DisplayName, mt.EntryName);
            if (!AudioPlayDevice.Items.Contains(li))
            {
                AudioPlayDevice.Items.Add(li);
            }
        }
        MultiButton.AllowMultipleSelection = false;
        UpdateMusicChoices();
    }

    /// <summary>
    /// With multiple selection off, at most one of the four branches matches.
    /// </summary>
    private void UpdateMusicChoices()
    {
        SetAudioSourceSelection();
        string action = MultiButton.GetSelected;
        Choice.Items.Clear();
        // The radio list holds a "favorites" header, the radio favorites, a blank separator, a
        // "channels" header and then the channels. Items with an empty value are skipped, so only
        // the headers and the separator carry an empty value.
        if (action.Contains("radio"))
        {
            Choice.Visible = true;
            Choice.Items.Add(new ListItem(Resource.FAVORITES + ":", ""));
            foreach (ListItem li in ScriptHelper.GetRadioFavorites(GlobalParameters.HouseBaseRoot, AudioPlayDevice.SelectedValue))
            {
                if(!string.IsNullOrEmpty(li.Value))
                    Choice.Items.Add(new ListItem(li.Text, li.Value));
            }
            Choice.Items.Add("");

            Choice.Items.Add(new ListItem(Resource.CONFIG_ALARM_CLOCK_RADIO_CHANNELS + ":", "")); ;
            foreach (ListItem li in ScriptHelper.GetRadioChannels(GlobalParameters.HouseBaseRoot, AudioPlayDevice.SelectedValue))
            {
                if(!string.IsNullOrEmpty(li.Value))
                    Choice.Items.Add(new ListItem(li.Text, li.Value));
            }

        }
        if (action.Contains("favorite"))
        {
            Choice.Visible = true;
            foreach (ListItem li in ScriptHelper.GetAudioFavorites(GlobalParameters.HouseBaseRoot, AudioPlayDevice.SelectedValue))
            {
                if (!string.IsNullOrEmpty(li.Value))
                    Choice.Items.Add(new ListItem(li.Text, li.Value));
            }
        }
        if (action.Contains("playlist"))
        {
            Choice.Visible = true;
            foreach (ListItem li in ScriptHelper.GetAudioPlaylists(GlobalParameters.HouseBaseRoot, AudioPlayDevice.SelectedValue))
            {
                if(!string.IsNullOrEmpty(li.Value))
                    Choice.Items.Add(new ListItem(li.Text, li.Value));
            }
        }
        if (action.Contains("file"))
        {
            Choice.Visible = true;
            // Lists the files under HouseBaseRoot\Ressources\Sounds; a file whose text and value
            // are already present is not added twice.
            string path = Path.Combine(GlobalParameters.HouseBaseRoot, "Ressources", "Sounds");
            foreach (ListItem li in ScriptHelper.GetFilesFromLocation(path, "*", false))
            {
                if (!Choice.Items.Contains(li))
                {
                    Choice.Items.Add(new ListItem(li.Text, li.Value));
                }
            }
        }
    }

    /// <summary>
    /// The "D2" format pads to two digits; for example, hour 7 and minute 5 become "07" and "05",
    /// and the label shows "07 : 05".
    /// </summary>
    private void InitTime()
    {
        int min = WakeUp.TimeMinute;
        int hour = WakeUp.TimeHour;
        HiddenFieldHour.Value = hour.ToString("D2");
        HiddenFieldMinute.Value = min.ToString("D2");
    }

    /// <summary>
    /// Uses the stored StdSnoozeTime, not the current list selection. For EntryName Bedroom and 10
    /// minutes the script is: WakeUpSnooze "Bedroom", 10.
    /// </summary>
    protected void ButtonSnoozeClicked(object sender, EventArgs e)
    {
        ScriptRunnerWrapper.RunScript(WakeUp, null, "WakeUpSnooze \"" + WakeUp.EntryName + "\", " + WakeUp.StdSnoozeTime);
    }

    protected void ButtonOffClicked(object sender, EventArgs e)
    {
        ScriptRunnerWrapper.RunScript(WakeUp, null, "WakeUpOff \"" + WakeUp.EntryName + "\"");
    }

    protected void ButtonDeleteWakeUp_OnClick(object sender, EventArgs e)
    {
        WakeUp.Delete();
        // Redirecting to the same URL ends this request and makes the browser load the page again
        // with a fresh GET.
        Response.Redirect(Request.RawUrl);
    }
    #endregion

    #region Public Methods
    /// <summary>
    /// The time comes from the hidden fields, which the client-side buttons change, and int.Parse
    /// throws on an empty or non-numeric value there or in the snooze selection.
    /// </summary>
    public void Save()
    {
        WakeUp.StdSnoozeTime = int.Parse(SnoozeSelect.GetSelectedElement());
        WakeUp.Description = TextBoxDescription.Text;
        WakeUp.Volume = (int)SliderVolume.ActualVal;
        WakeUp.TimeHour = int.Parse(HiddenFieldHour.Value);
        WakeUp.TimeMinute = int.Parse(HiddenFieldMinute.Value);
        WakeUp.Active = EntryActive.BoolValue;
        WakeUp.SetActiveDays(Week.SaveWithReturn());
        WakeUp.MediaTube = AudioPlayDevice.SelectedValue;

        
        // Exactly one of the four audio fields is set and the others are cleared, which
        // LoadAudio's priority order depends on. A source name other than the four leaves all four
        // fields unchanged. The value comes from SelectedValueChoice because Choice was emptied in
        // Page_Load.
        switch (MultiButton.GetSelected.ToLower())
        {
            case "radio":
                WakeUp.RadioStation = SelectedValueChoice.Value;
                WakeUp.Favorite = "";
                WakeUp.Playlist = "";
                WakeUp.AnnounceSound = "";
                break;
            case "favorite":
                WakeUp.RadioStation = "";
                WakeUp.Favorite = SelectedValueChoice.Value;
                WakeUp.Playlist = "";
                WakeUp.AnnounceSound = "";
                break;
            case "playlist":
                WakeUp.RadioStation = "";
                WakeUp.Favorite = "";
                WakeUp.Playlist = SelectedValueChoice.Value;
                WakeUp.AnnounceSound = "";
                break;
            case "file":
                WakeUp.RadioStation = "";
                WakeUp.Favorite = "";
                WakeUp.Playlist = "";
                WakeUp.AnnounceSound = SelectedValueChoice.Value;
                break;
        }
        WakeUp.Prg = Prg.Program;
        WakeUp.PrgOff = Prg_Off.Program;
        WakeUp.PrgSnooze = Prg_Snooze.Program;
    }
    #endregion

    #region Private Methods
    /// <summary>
    /// Selects the first item whose value equals setValue; with no match the selection is left as
    /// it was. Passing "" selects the first item with an empty value, such as a radio header.
    /// </summary>
    private static void SetDropdownToValue(DropDownList dropDownControl, string setValue)
    {
        int counter = 0;
        foreach (ListItem itemw in dropDownControl.Items)
        {
            if (itemw.Value == setValue)
            {
                dropDownControl.SelectedIndex = counter;
                break;
            }
            counter++;
        }
    }
    #endregion
}
