/*
 * Builds a time switch's on and off programs from guided choices instead of hand-written script.
 * Page_Init configures a category button bar and a sub-type button bar. Page_PreRender calls
 * LoadAssistantValues, which resets all panels and runs the matching Init method to fill dropdowns
 * with command templates; on first load it also runs a Load method that restores stored
 * selections. Each template value holds the on and off commands separated by "|", with
 * placeholders that the per-category Save methods called from Save_OnClick fill before writing
 * TimeSwitch.PrgOn and PrgOff. Stored state is split between TimeSwitch texts named
 * "TimeSwitch_Helper_*" and HelperNode texts named "Visi_*".
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Controls.AlarmZones;
using HouseBaseData.Controls.Groups;
using HouseBaseData.Enum;
using InterfacesAndClasses2.ScriptRunner;
using System.Text.RegularExpressions;
using ScriptRunner;

public partial class mobile_Assistants_Timeswitch_TimeAssistant : UserControl
{
    /// <summary>
    /// Node that holds the assistant's own UI values ("Visi_DimmerOn", "Visi_HeightOn", the on/off
    /// toggles and so on), kept apart from the generated programs. It is dereferenced in Page_Load
    /// and by the Load and Save methods, so it must be assigned before the control loads.
    /// </summary>
    public HBNode HelperNode;

    /// <summary>
    /// Time switch being edited. Its PrgOn and PrgOff receive the generated programs, and its
    /// "TimeSwitch_Helper_Type", "TimeSwitch_Helper_Choice" and "TimeSwitch_Helper_Function" texts
    /// record which category, sub-type and template produced them. It must be set before PreRender.
    /// </summary>
    public HBTimeSwitch TimeSwitch;

    // Sets if this switch is a sunswitch. If so, it shows some other labels
    public bool IsSunSwitch { get; set; }

    /// <summary>
    /// Buttons are configured in Init so that both button bars have their definitions before Load
    /// and before postback events read their selections.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        SetupAssistnt();
    }

    protected void Page_Load(object sender, EventArgs e)
    {

        // hiddenShowField carries the panel's open state across postbacks: "true" forces the panel
        // visible, any other non-blank value clears the inline style, and a blank field hides it.
        // Save_OnClick blanks the field, so the request after a save starts hidden.
        if (!string.IsNullOrWhiteSpace(hiddenShowField.Value))
        {
            if (hiddenShowField.Value == "true")
            {
                mainPanel.Attributes["style"] = ";display:block !important";
            }
            else
            {
                mainPanel.Attributes["style"] = "";
            }
        }
        else
        {

            mainPanel.Attributes["style"] = ";display:none !important";
        }
        // Dimmer levels are only read on the first request and only when a stored "Visi_DimmerOn"
        // exists; otherwise LoadDimmer later applies its default of 25 to the on level. On
        // postbacks the slider keeps what the user posted.
        if (!IsPostBack && HelperNode.ExistsText("Visi_DimmerOn"))
        {
            // Fallbacks of 255 for on and 0 for off apply when a key is missing or unreadable.
            var on = HelperNode.ReadIntegerText("Visi_DimmerOn", 255);
            DimmerOn.ActualVal = on;

            var off = HelperNode.ReadIntegerText("Visi_DimmerOff", 0);
            DimmerOff.ActualVal = off;
        }

        // Sun switches get sun-up/sun-down wording for values, test buttons and custom program
        // titles in place of on/off.
        if (IsSunSwitch)
        {
            LabelDimmerOn.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_VALUE_SUN_UP;
            LabelDimmerOff.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_VALUE_SUN_DOWN;

            LabelShutterOn.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_VALUE_SHUTTER_SUN_UP;
            LabelShutterOff.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_VALUE_SHUTTER_SUN_DOWN;

            LabelShutterBlindsOn.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_VALUE_BLINDS_SUN_UP;
            LabelShutterBlindsOff.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_VALUE_BLINDS_SUN_DOWN;

            RunOn.Text = Resources.Resource.CONFIG_SUNSWITCH_TEST_SUN_UP;
            RunOff.Text = Resources.Resource.CONFIG_SUNSWITCH_TEST_SUN_DOWN;

            CustomPrgOnText.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_SUN_UP;
            CustomPrgOffText.Text = Resources.Resource.CONFIG_SUNSWITCH_PRG_SUN_DOWN;
        }
        else
        {
            // For ordinary time switches the on/off toggles of the relay, audio, alarm and scene
            // categories are hidden by style, and the program icons show plain on/off symbols. The
            // Save methods still read those toggles' BoolValue.
            BoolRelais.Attributes["style"] = "display:none";
            AudioInvertControls.Attributes["style"] = "display:none";
            BoolAlarm.Attributes["style"] = "display:none";
            BoolScenes.Attributes["style"] = "display:none";

            iconPrgOn.Attributes["class"] = "font-20 tmi-off-minimal iconDiv green";
            iconPrgOff.Attributes["class"] = "font-20 tmi-off-minimal iconDiv red";

            CustomPrgOnText.Text = Resources.Resource.PROGRAM_ON;
            CustomPrgOffText.Text = Resources.Resource.PROGRAM_OFF;
        }
    }

    /// <summary>
    /// LoadAssistantValues runs here rather than in Load because ASP.NET raises postback events
    /// (Save_OnClick, RunOn_OnClick) between Load and PreRender. Those handlers therefore read the
    /// posted selections before the dropdowns are cleared and rebuilt.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        LoadAssistantValues();

        // Registers a client startup script keyed "center" that calls the page's SetCategoryCenter
        // function.
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "center",
            "setTimeout(SetCategoryCenter(), 50);", true);
    }

    /// <summary>
    /// Setup main selection buttons
    /// </summary>
    public void SetupAssistnt()
    {
        // The category bar allows one choice at a time, so GetSelected names a single category.
        ConfigTypeButtons.AllowMultipleSelection = false;
        ConfigTypeButtons.UseInitialMargin = false;
        ConfigTypeButtons.Width = 50;
        ConfigTypeButtons.Color = "4F5D65";
        ConfigTypeButtons.SymbolColor = "FFFFFF";
        ConfigTypeButtons.SymbolOffsetY = 10;
        ConfigTypeButtons.Margin = 3;
        ConfigTypeButtons.Margin = 3;
        ConfigTypeButtons.Size = 45;
        ConfigTypeButtons.OffsetY = 40;

        // Each Name is the key LoadAssistantValues and Save_OnClick switch on after removing a
        // leading "Button" and lowercasing; the seven names here match the seven switch cases.
        ConfigTypeButtons.Buttons = new List<UserControls_MultiButtonControl.ButtonElement>()
        {
            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name = "relais",
                Symbol = "tmi-power",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                Tooltip= Resources.Resource.ASSISTANT_CATEGORY_RELAIS
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name = "dimmer",
                Symbol = "tmi-lightblup",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                Tooltip= Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_DIMMER
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name = "shutter",
                Symbol = "tmi-shutter-3",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                Tooltip= Resources.Resource.ASSISTANT_CATEGORY_SHUTTER
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name = "audio",
                Symbol = "tmi-sound",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                Tooltip= Resources.Resource.AUDIO
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name = "alarm",
                Symbol = "tmi-bell",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                Tooltip= Resources.Resource.ALARM
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name = "scenes",
                Symbol = "tmi-scene",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                Tooltip= Resources.Resource.SCENE
            },
            
            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name = "custom",
                Symbol = "tmi-fingerprint",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                Tooltip= Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CUSTOM_TITLE
            }
        };

        // The sub-type bar is shared by all categories; each Init method narrows it through
        // VisibleIds to the buttons that make sense for its category.
        MultiButton.AllowMultipleSelection = false;
        MultiButton.SymbolColor = "FFFFFF";
        MultiButton.SymbolOffsetY = 7;
        MultiButton.Color = "4F5D65";
        MultiButton.Width = 50;
        MultiButton.Margin = 3;
        MultiButton.Size = 40;
        // Width is assigned twice; the later value of 90 is the one that remains.
        MultiButton.Width = 90;
        MultiButton.OffsetY = 10;
        MultiButton.OffsetX = 26;
        MultiButton.UseInitialMargin = true;
        MultiButton.Buttons = new List<UserControls_MultiButtonControl.ButtonElement>()
        {
            new UserControls_MultiButtonControl.ButtonElement()
            {
                // These names are what the Init methods test with GetSelected.Contains, and what
                // LoadSelectedSubType restores from "TimeSwitch_Helper_Choice".
                Name="radio",
                Symbol = "tmi-radio",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff"
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name="playlist",
                Symbol = "tmi-playlist",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff"
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name="file",
                Symbol = "tmi-document",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff"
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name="voice",
                Symbol = "tmi-chat-writing",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff"
            },
            
            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name="shutter",
                Symbol = "tmi-shutter-2",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff"
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name="dimmer",
                Symbol = "tmi-lightblup",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff"
            },
            
            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name="relais",
                Symbol = "tmi-power",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff"
            },

            new UserControls_MultiButtonControl.ButtonElement()
            {
                Name="group",
                Description=Resources.Resource.CONFIG_FUNCTION_PROFILE_GROUP,
                Symbol = "tmi-power",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                TextPressedColor = "ffffff",
                UseOffsetX = true
            },
        };
        // No sub-type button is visible until a category's Init method sets VisibleIds.
        MultiButton.VisibleIds = new List<string>();
    }

    /// <summary>
    /// Load all dropdowns and conditions
    /// </summary>
    public void LoadAssistantValues()
    {
        // Every category panel is hidden and Choice emptied first, so only the panels that the
        // selected category's Init method turns back on are rendered.
        ResetValuesToDefault();

        // The stored type may carry a "Button" prefix because Save_OnClick writes GetSelected
        // unchanged. Six characters are cut, so "ButtonDimmer" becomes "Dimmer" and then "dimmer"
        // after ToLower.
        var helperType = TimeSwitch.ReadText("TimeSwitch_Helper_Type");
        if (helperType.StartsWith("Button"))
            helperType = helperType.Substring(6);

        if (!IsPostBack)
        {
            // First load picks the category: a switch with no programs and no stored type starts
            // on "relais". Otherwise the stored type is used, or an empty selection when programs
            // exist without a type, which sends it to the custom branch below.
            if (string.IsNullOrEmpty(TimeSwitch.PrgOn) && string.IsNullOrEmpty(TimeSwitch.PrgOff) && string.IsNullOrEmpty(helperType))
                ConfigTypeButtons.SetSelected = "relais";
            else
                ConfigTypeButtons.SetSelected = !string.IsNullOrEmpty(helperType) ? helperType.ToLower() : "";
        }

        // With no category selected, the stored programs go into the custom editors. If either is
        // non-blank the custom category is selected, so hand-written programs open in the editor
        // instead of an empty assistant.
        if (string.IsNullOrEmpty(ConfigTypeButtons.GetSelected))
        {
            MultiButton.VisibleIds = new List<string>();
            costumPrgOn.Program = TimeSwitch.PrgOn;
            costumPrgOff.Program = TimeSwitch.PrgOff;

            warningLabel.Visible = false;

            if (!string.IsNullOrWhiteSpace(costumPrgOn.Program) || !string.IsNullOrWhiteSpace(costumPrgOff.Program))
            {
                ConfigTypeButtons.SetSelected = "custom";
                InitCustom();
            }

            return;
        }

        // Same "Button" prefix removal as above, applied to the live selection so postbacks are
        // handled the same way as stored values.
        var helper = ConfigTypeButtons.GetSelected.StartsWith("Button") ? ConfigTypeButtons.GetSelected.Substring(6) : ConfigTypeButtons.GetSelected;

        if (!IsPostBack)
        {
            // The sub-type must be restored before the switch below, because every Init method
            // reads MultiButton.GetSelected to decide which items to build.
            LoadSelectedSubType();
            costumPrgOn.Program = TimeSwitch.PrgOn;
            costumPrgOff.Program = TimeSwitch.PrgOff;
        }

        // In each case Init rebuilds the lists every request. On first load the Load method
        // restores stored values; on postback a hidden field re-selects the user's last choice,
        // because Init clears Choice and rebuilds it. An unknown category matches no case and
        // leaves every panel hidden.
        switch (helper.ToLower())
        {
            case "relais":
                InitRelais();
                if (!IsPostBack)
                    LoadRelais();
                else
                    SetDropdownToValue(Choice, SelectedValueChoice.Value);

                // Client script replaces the "tmi-" icon class on the shared "group" sub-type
                // button with this category's icon and shifts it left, so the group button looks
                // like a group of relays.
                ScriptManager.RegisterStartupScript(Page, Page.GetType(), "relais",
                    "$('*[id*=group] > i').stripClass('tmi-').addClass('tmi-power').css('left','-30px');", true);

                // ChoiceDesc labels the dropdown by sub-type. With neither "relais" nor "group"
                // selected it stays empty from ResetValuesToDefault.
                if (MultiButton.GetSelected.Contains("relais"))
                {
                    ChoiceDesc.Text = Resources.Resource.RELAY;
                }
                else if (MultiButton.GetSelected.Contains("group"))
                {
                    ChoiceDesc.Text = Resources.Resource.RELAY + " " +
                                      Resources.Resource.CONFIG_TIMESWITCH_CHOICE_GROUP;
                }

                break;
            case "dimmer":
                InitDimmer();
                if (!IsPostBack)
                    LoadDimmer();
                else
                    SetDropdownToValue(Choice, SelectedValueChoice.Value);

                ScriptManager.RegisterStartupScript(Page, Page.GetType(), "dimmer",
                    "$('*[id*=group] > i').stripClass('tmi-').addClass('tmi-lightblup').css('left','-30px');", true);

                if (MultiButton.GetSelected.Contains("dimmer"))
                {
                    ChoiceDesc.Text = Resources.Resource.HOUSEBASE_TYPE_DIMMER_SHORT;
                }
                else if (MultiButton.GetSelected.Contains("group"))
                {
                    ChoiceDesc.Text = Resources.Resource.HOUSEBASE_TYPE_DIMMER_SHORT + " " +
                                      Resources.Resource.CONFIG_TIMESWITCH_CHOICE_GROUP;
                }

                break;
            case "shutter":
                InitShutter();
                if (!IsPostBack)
                    LoadShutter();
                else
                    SetDropdownToValue(Choice, SelectedValueChoice.Value);

                ScriptManager.RegisterStartupScript(Page, Page.GetType(), "shutter",
                    "$('*[id*=group] > i').stripClass('tmi-').addClass('tmi-shutter-2').css('left','-30px');", true);

                if (MultiButton.GetSelected.Contains("shutter"))
                {
                    ChoiceDesc.Text = Resources.Resource.HOUSEBASE_TYPE_SHUTTER_SHORT;
                }
                else if (MultiButton.GetSelected.Contains("group"))
                {
                    ChoiceDesc.Text = Resources.Resource.HOUSEBASE_TYPE_SHUTTER_SHORT + " " +
                                      Resources.Resource.CONFIG_TIMESWITCH_CHOICE_GROUP;
                }
                break;

            case "audio":
                InitAudio();
                if (!IsPostBack)
                    LoadAudio();
                else
                    SetDropdownToValue(Choice, SelectedValueChoice.Value);

                // Audio has no group sub-type. The "voice" sub-type sets no label here because it
                // uses the text panel rather than Choice.
                if (MultiButton.GetSelected.Contains("radio"))
                {
                    ChoiceDesc.Text = Resources.Resource.CONFIG_MEDIA_ENTRY_RADIO_STATION;
                }
                else if (MultiButton.GetSelected.Contains("playlist"))
                {
                    ChoiceDesc.Text = Resources.Resource.PLAYLIST;
                }
                else if (MultiButton.GetSelected.Contains("file"))
                {
                    ChoiceDesc.Text = Resources.Resource.FILE;
                }
                
                break;

            case "alarm":
                InitAlarm();    
                // Alarm and scene selections are restored from their own hidden fields, because
                // they use separate dropdowns instead of Choice.
                if (!IsPostBack)
                    LoadAlarm();
                else
                    SetDropdownToValue(Choice, Selectedalarm.Value);
                break;

            case "scenes":
                InitScenes();
                if (!IsPostBack)
                    LoadScene();
                else
                    SetDropdownToValue(Choice, SelectedScene.Value);
                break;

            // Custom needs no Load step; its program editors were filled earlier in this method on
            // first load.
            case "custom":
                InitCustom();
                break;
        }

        // A visible but empty Choice gets a single placeholder. Added as a bare string, its value
        // equals its text and contains no "|", so SaveRelais, SaveDimmer and SaveShutter stop at
        // their length check when it is selected.
        if (Choice.Visible && Choice.Items.Count <= 0)
            Choice.Items.Add(Resources.Resource.CONFIG_TIMESWITCH_CHOICE_NO_ENTRY);

        // When no selection list is visible, which is the case until a sub-type button is chosen
        // and also for custom, the prompt asking for a sub-category is shown instead.
        if (Choice.Visible == false && AlarmZoneSelection.Visible == false && SceneSelection.Visible == false &&
            AudioTextPanel.Visible == false)
        {
            selectSubCategory.Attributes["style"] = "display:block;";
        }
        else
        {
            selectSubCategory.Attributes["style"] = "display:none;";
        }

        warningLabel.Visible = false;

        BlockedAssistantPanel.Visible = false;
        MainAssistantPanel.Visible = true;
    }

    /// <summary>
    /// Initialize Audio Dynamic Types
    /// </summary>
    private void InitAudio()
    {
        // Audio items are built from the sub-type selection. Radio and playlist values have three
        // "|" parts: on template, off template and an argument suffix. File and voice values have
        // no "|" at all, which is how SaveAudio tells them apart.
        AudioControls.Visible = true;
        MultiButtonPanel.Visible = true;
        AudioInvertControls.Visible = true;

        List<string> vs = new List<string>() { "radio", "playlist", "file", "voice" };
        MultiButton.VisibleIds = vs;
        MultiButton.AllowMultipleSelection = false;

        string val = MultiButton.GetSelected;

        Choice.Items.Clear();

        if (val.Contains("radio"))
        {
            Choice.Visible = true;
            AudioInvertControls.Visible = true;

            // Entries with an empty value are skipped so every item carries a usable station
            // identifier.
            var stations = ScriptHelper.GetRadioFavorites(GlobalParameters.HouseBaseRoot, "");

            foreach (ListItem station in stations)
            {
                if (!string.IsNullOrEmpty(station.Value))
                    Choice.Items.Add(new ListItem(station.Text, "{AudioFavOn} \"%device%\"|{AudioFavOff} \"%device%\"|,\"" + station.Value + "\",\"A\",\"\""));
            }
        }

        if (val.Contains("playlist"))
        {
            Choice.Visible = true;
            AudioInvertControls.Visible = true;

            var playlists = ScriptHelper.GetAudioPlaylists(GlobalParameters.HouseBaseRoot, "");

            foreach (ListItem playlist in playlists)
            {
                if (!string.IsNullOrEmpty(playlist.Value))
                    Choice.Items.Add(new ListItem(playlist.Text, "{AudioPlaylistOn} \"%device%\"|{AudioPlaylistOff} \"%device%\"|,\"" + playlist.Value + "\",False,False"));
            }
        }

        if (val.Contains("file"))
        {
            Choice.Visible = true;

            var rootPath = Path.Combine(HouseBaseData.GlobalParameters.HouseBaseRoot, "Ressources", "Sounds");
            var files = ScriptHelper.GetFilesFromLocation(rootPath, "*", false);

            foreach (ListItem file in files)
            {
                // Contains compares against the raw file item, not the built command item, so it
                // does not detect the built items; Choice was cleared above in any case.
                if (!Choice.Items.Contains(file))
                    Choice.Items.Add(new ListItem(file.Text, "PlayAnnounceSound \"%device%\",\"" + file.Value + "\",150,200"));
            }
        }

        // Voice adds one speech template with %device% and %text% placeholders and shows the text
        // panel. It does not make Choice visible, so the text panel alone counts as the visible
        // selection.
        if (val.Contains("voice"))
        {
            AudioTextPanel.Visible = true;
            Choice.Items.Add(new ListItem(Resources.Resource.CONFIG_TIMESWITCH_SPEECH,
                "PlayAnnounceSpeech \"%device%\",\"%text%\", 150, 200"));
        }

        // AudioPlayDevice is never cleared by ResetValuesToDefault. Duplicates are avoided with
        // Contains, which for ListItem compares both text and value.
        var medias = HBMediaTube.FindAll(false);

        foreach (var mediaTube in medias)
        {
            var item = new System.Web.UI.WebControls.ListItem(mediaTube.DisplayName, mediaTube.EntryName);
            if (!AudioPlayDevice.Items.Contains(item))
            {
                AudioPlayDevice.Items.Add(item);
            }
        }
    }

    /// <summary>
    /// Initialize Alarm Dynamic Types
    /// </summary>
    private void InitAlarm()
    {
        // Alarm zones use their own dropdown and no sub-type bar. Each value holds the on and off
        // commands with {AlarmOn} and {AlarmOff} placeholders that SaveAlarm replaces.
        AlarmControls.Visible = true;
        MultiButtonPanel.Visible = false;
        MultiButton.VisibleIds = new List<string>();

        foreach (var alarm in HBAlarmZone.FindAll(false))
        {
            var lone = new ListItem(alarm.DisplayName, "AlarmZoneSet \"" + alarm.EntryName + "\", \"{AlarmOn}\", \"0000\"|AlarmZoneSet \"" + alarm.EntryName + "\", \"{AlarmOff}\", \"0000\"");
            // AlarmZoneSelection is not reset per request, so Contains keeps repeated builds from
            // adding the same zone twice.
            if (!AlarmZoneSelection.Items.Contains(lone))
            {
                AlarmZoneSelection.Items.Add(lone);
            }
        }

        // The placeholder has an empty value with no "|", so SaveAlarm returns without writing
        // anything when it is selected.
        if (AlarmZoneSelection.Items.Count == 0)
            AlarmZoneSelection.Items.Add(new ListItem(Resources.Resource.CONFIG_TIMESWITCH_CHOICE_NO_ENTRY, string.Empty));
    }

    /// <summary>
    /// Initialize Scenes Dynamic Types
    /// </summary>
    private void InitScenes()
    {
        // Scenes use their own dropdown. A scene value is a single command, used for both on and
        // off, with an {Ext} placeholder that SaveScenes fills.
        SceneControls.Visible = true;
        MultiButtonPanel.Visible = false;
        MultiButton.VisibleIds = new List<string>();

        foreach (var scene in HBScene.FindAll())
        {
            var lone = new ListItem(scene.DisplayName, "RunSceneExt \"" + scene.EntryName + "\",255, \"{Ext}\"");
            if (!SceneSelection.Items.Contains(lone))
            {
                SceneSelection.Items.Add(lone);
            }
        }

        // The placeholder's empty value makes SaveScenes write near-empty programs, because it has
        // no length check.
        if (SceneSelection.Items.Count == 0)
            SceneSelection.Items.Add(new ListItem(Resources.Resource.CONFIG_TIMESWITCH_CHOICE_NO_ENTRY, string.Empty));
    }

    /// <summary>
    /// Initialize Shutter Dynamic Types
    /// </summary>
    private void InitShutter()
    {
        // Shutter sub-types are single shutters or shutter groups. Their templates carry
        // %HeightOn%, %BlindsOn%, %HeightOff% and %BlindsOff%, which SaveShutter converts from
        // percentages.
        ShutterControls.Visible = true;
        MultiButtonPanel.Visible = true;
        List<string> vs = new List<string>() { "shutter", "group" };
        MultiButton.VisibleIds = vs;

        Choice.Items.Clear();

        string val = MultiButton.GetSelected;

        if (val.Contains("shutter"))
        {
            Choice.Visible = true;
            foreach (var shutter in HBShutter.FindAll())
            {
                ListItem chos = new ListItem(shutter.DisplayName, "SetShutterValue  \"" + shutter.EntryName + "\",  %HeightOn%, %BlindsOn%|SetShutterValue \"" + shutter.EntryName + "\",  %HeightOff%, %BlindsOff%");

                if (!Choice.Items.Contains(chos))
                {
                    Choice.Items.Add(chos);
                }
            }
        }

        if (val.Contains("group"))
        {
            Choice.Visible = true;
            foreach (var group in HBGroup.FindByHouseBaseType(HouseBaseType.Shutter))
            {
                ListItem chos = new ListItem(group.Description,
                    "SetShutterGroupValue \"" + group.Name + "\", %HeightOn%, %BlindsOn%|SetShutterGroupValue \"" +
                    group.Name + "\", %HeightOff%, %BlindsOff%");
                if (!Choice.Items.Contains(chos))
                {
                    Choice.Items.Add(chos);
                }
            }
        }


        // Fills the four percentage dropdowns with 11 entries, 0% to 100% in steps of 10. The 0%
        // and 100% entries get "completely open" and "completely closed" labels but keep "0%" and
        // "100%" as values, so ParseShutterValue can parse every value. The lists are not cleared
        // per request, which is why each add is guarded by Contains.
        for (int i = 0; i <= 100; i = i + 10)
        {
            if (i == 100)
            {
                if (!ShutterHeightOn.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%")))
                    ShutterHeightOn.Items.Add(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%"));

                if (!ShutterBlindsOn.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%")))
                    ShutterBlindsOn.Items.Add(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%"));

                if (!ShutterHeightOff.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%")))
                    ShutterHeightOff.Items.Add(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%"));

                if (!ShutterBlindsOff.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%")))
                    ShutterBlindsOff.Items.Add(new ListItem(Resources.Resource.COMPLETELY_CLOSED, i + "%"));
            }
            else if (i == 0)
            {
                if (!ShutterHeightOn.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%")))
                    ShutterHeightOn.Items.Add(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%"));

                if (!ShutterBlindsOn.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%")))
                    ShutterBlindsOn.Items.Add(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%"));

                if (!ShutterHeightOff.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%")))
                    ShutterHeightOff.Items.Add(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%"));

                if (!ShutterBlindsOff.Items.Contains(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%")))
                    ShutterBlindsOff.Items.Add(new ListItem(Resources.Resource.COMPLETELY_OPEN, i + "%"));
            }
            else
            {
                // Middle steps use a bare string, so text and value are both e.g. "30%"; the probe
                // item is built the same way so Contains matches.
                if (!ShutterHeightOn.Items.Contains(new ListItem(i + "%")))
                    ShutterHeightOn.Items.Add(i + "%");

                if (!ShutterBlindsOn.Items.Contains(new ListItem(i + "%")))
                    ShutterBlindsOn.Items.Add(i + "%");

                if (!ShutterHeightOff.Items.Contains(new ListItem(i + "%")))
                    ShutterHeightOff.Items.Add(i + "%");

                if (!ShutterBlindsOff.Items.Contains(new ListItem(i + "%")))
                    ShutterBlindsOff.Items.Add(i + "%");
            }
        }
    }

    /// <summary>
    /// Initialize Dimmer Dynamic Types
    /// </summary>
    private void InitDimmer()
    {
        // Dimmer templates use one %value% placeholder in both halves; SaveDimmer fills the on
        // half with DimmerOn and the off half with DimmerOff.
        DimmerControls.Visible = true;
        MultiButtonPanel.Visible = true;

        List<string> vs = new List<string>() { "dimmer", "group" };
        MultiButton.VisibleIds = vs;

        Choice.Items.Clear();

        string val = MultiButton.GetSelected;

        if (val.Contains("dimmer"))
        {
            Choice.Visible = true;
            foreach (var dimmer in HBDimmer.FindAll())
            {
                // Example: a dimmer named Hall gives "SetDimmerValue
                // "Hall",%value%,250|SetDimmerValue "Hall",%value%,250".
                ListItem chos = new ListItem(dimmer.DisplayName, "SetDimmerValue \"" + dimmer.EntryName + "\",%value%,250|SetDimmerValue \"" + dimmer.EntryName + "\",%value%,250");

                if (!Choice.Items.Contains(chos))
                {
                    Choice.Items.Add(chos);
                }
            }
        }

        if (val.Contains("group"))
        {
            Choice.Visible = true;
            foreach (var group in HBGroup.FindByHouseBaseType(HouseBaseType.Dimmer))
            {
                var chos = new ListItem(group.Description, "SetDimmerGroupValue \"" + group.Name + "\",%value%,250|SetDimmerGroupValue \"" + group.Name + "\",%value%,250");
                if (!Choice.Items.Contains(chos))
                {
                    Choice.Items.Add(chos);
                }
            }
        }
    }

    /// <summary>
    /// Initialize Relais Dynamic Types
    /// </summary>
    private void InitRelais()
    {
        // Relay templates carry {RelaiCommandOn}/{RelaiCommandOff}, or the group variants, as
        // command-word placeholders that SaveRelais turns into on or off commands depending on the
        // toggles.
        Choice.Items.Clear();
        MultiButtonPanel.Visible = true;
        RelaisControls.Visible = true;
        List<string> vs = new List<string>() { "relais", "group" };
        MultiButton.VisibleIds = vs;

        string val = MultiButton.GetSelected;

        if (val.Contains("relais"))
        {
            Choice.Visible = true;

            foreach (var relais in HBRelais.FindAll())
            {
                var chos = new ListItem(relais.DisplayName, "{RelaiCommandOn} \"" + relais.EntryName + "\"|{RelaiCommandOff} \"" + relais.EntryName + "\"");

                if (!Choice.Items.Contains(chos))
                {
                    Choice.Items.Add(chos);
                }
            }
        }

        if (val.Contains("group"))
        {
            Choice.Visible = true;
            foreach (var group in HBGroup.FindByHouseBaseType(HouseBaseType.Relai))
            {
                ListItem chos = new ListItem(group.Description,
                    "{RelaiGroupCommandOn} \"" + group.Name + "\"|{RelaiGroupCommandOff} \"" + group.Name + "\"");
                if (!Choice.Items.Contains(chos))
                {
                    Choice.Items.Add(chos);
                }
            }
        }
    }

    /// <summary>
    /// Custom dynamic type
    /// </summary>
    private void InitCustom()
    {
        // Custom hides the sub-type bar and shows the free program editors; Choice stays hidden,
        // so the sub-category prompt is shown as well.
        MultiButtonPanel.Visible = false;
        MultiButton.VisibleIds = new List<string>();
        CostumControls.Visible = true;
    }

    /// <summary>
    /// Load dropdown for helpers
    /// </summary>
    private void LoadSelectedSubType()
    {
        // Restores the sub-type button that was selected when the switch was saved; with nothing
        // stored the bar keeps its current selection.
        string helperType = TimeSwitch.ReadText("TimeSwitch_Helper_Choice");

        if (string.IsNullOrEmpty(helperType))
            return;

        MultiButton.SetSelected = helperType;
    }

    /// <summary>
    /// Load Values for Scene Dynamic Type
    /// </summary>
    private void LoadScene()
    {
        // DefaultLoad positions Choice, although scenes are shown in SceneSelection, which is
        // positioned from the same stored value on the next step.
        DefaultLoad();

        var value = TimeSwitch.ReadText("TimeSwitch_Helper_Function");

        SetDropdownToValue(SceneSelection, value);

        bool onValue = true;
        // Boolean.TryParse writes false when the text is not "true" or "false", so unreadable
        // stored text yields false for both toggles.
        Boolean.TryParse(HelperNode.ReadText("Visi_SceneOn", "true"), out onValue);

        bool offValue = false;
        Boolean.TryParse(HelperNode.ReadText("Visi_SceneOff", "false"), out offValue);

        SceneOn.BoolValue = onValue;
        SceneOff.BoolValue = offValue;
    }

    /// <summary>
    /// Load Values for Alarm Dynamic Type
    /// </summary>
    private void LoadAlarm()
    {
        // Alarm restores only its own dropdown and toggles; it does not call DefaultLoad.
        var value = TimeSwitch.ReadText("TimeSwitch_Helper_Function");

        SetDropdownToValue(AlarmZoneSelection, value);

        bool onValue = true;
        Boolean.TryParse(HelperNode.ReadText("Visi_AlarmOn", "true"), out onValue);

        bool offValue = false;
        Boolean.TryParse(HelperNode.ReadText("Visi_AlarmOff", "false"), out offValue);

        AlarmOn.BoolValue = onValue;
        AlarmOff.BoolValue = offValue;
    }

    /// <summary>
    /// Load Values for Audio Dynamic Type
    /// </summary>
    private void LoadAudio()
    {
        DefaultLoad();

        // The output device and spoken text are restored separately, since the saved programs
        // contain them already substituted and cannot be matched back to the templates.
        string device = HelperNode.ReadText("Visi_AudioDevice");
        SetDropdownToValue(AudioPlayDevice, device);

        AudioTextOutput.Text = HelperNode.ReadText("Visi_AudioText");

        bool onValue = true;
        Boolean.TryParse(HelperNode.ReadText("Visi_AudioOn", "true"), out onValue);

        bool offValue = false;
        Boolean.TryParse(HelperNode.ReadText("Visi_AudioOff", "false"), out offValue);

        AudioOn.BoolValue = onValue;
        AudioOff.BoolValue = offValue;
    }

    /// <summary>
    /// Load Values for Shutter Dynamic Type
    /// </summary>
    private void LoadShutter()
    {
        DefaultLoad();

        // Stored percentages such as "30%" or "0%" match the dropdown values directly, because
        // SaveShutter stores the selected values unchanged.
        string height = HelperNode.ReadText("Visi_HeightOn");
        SetDropdownToValue(ShutterHeightOn, height);

        height = HelperNode.ReadText("Visi_HeightOff");
        SetDropdownToValue(ShutterHeightOff, height);

        string blinds = HelperNode.ReadText("Visi_BlindsOn");
        SetDropdownToValue(ShutterBlindsOn, blinds);

        blinds = HelperNode.ReadText("Visi_BlindsOff");
        SetDropdownToValue(ShutterBlindsOff, blinds);
    }

    /// <summary>
    /// Load Values for Dimmer Dynamic Type
    /// </summary>
    private void LoadDimmer()
    {
        DefaultLoad();
        // Stored levels were already applied in Page_Load; only a switch without a stored on level
        // gets the default of 25 here.
        if (!HelperNode.ExistsText("Visi_DimmerOn"))
            DimmerOn.ActualVal = 25;
    }

    /// <summary>
    /// Load Values for Relais Dynamic Type
    /// </summary>
    private void LoadRelais()
    {
        DefaultLoad();

        bool onValue = true;
        Boolean.TryParse(HelperNode.ReadText("Visi_RelaisOn", "true"), out onValue);

        bool offValue = false;
        Boolean.TryParse(HelperNode.ReadText("Visi_RelaisOff", "false"), out offValue);

        RelaisOn.BoolValue = onValue;
        RelaisOff.BoolValue = offValue;
    }

    /// <summary>
    /// sets the dropdown to the stored value
    /// </summary>
    private void DefaultLoad()
    {
        // Reselects the template the programs were generated from, matched by exact value.
        string helperType = TimeSwitch.ReadText("TimeSwitch_Helper_Function");
        SetDropdownToValue(Choice, helperType);
    }

    /// <summary>
    /// Reset fields
    /// </summary>
    private void ResetValuesToDefault()
    {
        // Alarm and scene dropdowns, the device list and the shutter percentage lists are not
        // cleared here; their Init methods guard additions with Contains instead.
        Choice.Items.Clear();
        Choice.Visible = false;
        DimmerControls.Visible = false;
        ShutterControls.Visible = false;
        SceneControls.Visible = false;
        AlarmControls.Visible = false;
        AudioControls.Visible = false;
        AudioTextPanel.Visible = false;
        RelaisControls.Visible = false;
        CostumControls.Visible = false;
        AudioInvertControls.Visible = false;
        ChoiceDesc.Text = "";
    }

    /// <summary>
    /// Set the value for a dropdown
    /// </summary>
    /// <param name="dropDownControl">control to be set</param>
    /// <param name="setValue">value to set</param>
    private static void SetDropdownToValue(DropDownList dropDownControl, string setValue)
    {
        // Selects the first item whose value equals setValue exactly. When nothing matches, for
        // example because the device or template no longer exists, the current selection is left
        // unchanged.
        int index = 0;

        foreach (ListItem item in dropDownControl.Items)
        {
            if (item.Value == setValue)
            {
                dropDownControl.SelectedIndex = index;
                break;
            }
            index++;
        }
    }

    protected void Save_OnClick(object sender, EventArgs e)
    {
        // Blanking the hidden field makes the next Page_Load hide the panel; clearing the style
        // lets the client script below hide it now.
        hiddenShowField.Value = "";
        mainPanel.Attributes["style"] = "";

        // Category and sub-type are stored as returned by the button bars; LoadAssistantValues and
        // LoadSelectedSubType read them back on the next first load.
        TimeSwitch.WriteText("TimeSwitch_Helper_Type", ConfigTypeButtons.GetSelected);
        TimeSwitch.WriteText("TimeSwitch_Helper_Choice", MultiButton.GetSelected);

        var helper = ConfigTypeButtons.GetSelected.StartsWith("Button") ? ConfigTypeButtons.GetSelected.Substring(6) : ConfigTypeButtons.GetSelected;

        // Each Save method writes its own PrgOn/PrgOff and helper values. An unknown category
        // matches no case, so only the type and choice texts above are written.
        switch (helper.ToLower())
        {
            case "relais":
                SaveRelais();
                break;
            case "dimmer":
                SaveDimmer();
                break;
            case "shutter":
                SaveShutter();
                break;
            case "audio":
                SaveAudio();
                break;
            case "alarm":
                SaveAlarm();
                break;
            case "scenes":
                SaveScenes();
                break;
            case "custom":
                SaveCustom();
                break;
        }

        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "hideAssistant",
            "$('.assistantMainPanel').hide();$('.hiddenShow input[type=hidden]').val('');", true);
    }

    /// <summary>
    /// Save values for Custom program configuration - no check
    /// </summary>
    private void SaveCustom()
    {
        // Programs are copied as typed, with no parsing or validation.
        TimeSwitch.PrgOn = costumPrgOn.Program;
        TimeSwitch.PrgOff = costumPrgOff.Program;
    }

    /// <summary>
    /// Save values for Scene program configuration
    /// </summary>
    private void SaveScenes()
    {
        // The selected scene command is used for both programs; each toggle decides whether {Ext}
        // is removed or replaced by "=0". Example: "RunSceneExt "Evening",255, "{Ext}"" becomes
        // "RunSceneExt "Evening",255, """ when on and "RunSceneExt "Evening",255, "=0"" when off.
        if (SceneOn.BoolValue)
        {
            TimeSwitch.PrgOn = SceneSelection.SelectedValue.Replace("{Ext}", "");
        }
        else
        {
            TimeSwitch.PrgOn = SceneSelection.SelectedValue.Replace("{Ext}", "=0");
        }

        if (SceneOff.BoolValue)
        {
            TimeSwitch.PrgOff = SceneSelection.SelectedValue.Replace("{Ext}", "");
        }
        else
        {
            TimeSwitch.PrgOff = SceneSelection.SelectedValue.Replace("{Ext}", "=0");
        }

        HelperNode.WriteText("Visi_SceneOn", SceneOn.BoolValue.ToString());
        HelperNode.WriteText("Visi_SceneOff", SceneOff.BoolValue.ToString());


        // The template with {Ext} still in it is stored so LoadScene can find it again in
        // SceneSelection.
        TimeSwitch.WriteText("TimeSwitch_Helper_Function", SceneSelection.SelectedValue);
    }

    /// <summary>
    /// Save values for Alarm program configuration
    /// </summary>
    private void SaveAlarm()
    {
        // The placeholder item has an empty value, so the split gives one part and nothing is
        // saved, toggles included.
        string[] prgOnprgOff = Regex.Split(AlarmZoneSelection.SelectedValue, "\\|");

        if (prgOnprgOff.Length < 2)
            return;

        HelperNode.WriteText("Visi_AlarmOn", AlarmOn.BoolValue.ToString());
        HelperNode.WriteText("Visi_AlarmOff", AlarmOff.BoolValue.ToString());

        // Each toggle replaces the zone command's placeholder with "S1" when true and "R0" when
        // false, independently for the on and the off program.
        if (AlarmOn.BoolValue)
        {
            prgOnprgOff[0] = prgOnprgOff[0].Replace("{AlarmOn}", "S1");
        }
        else
        {
            prgOnprgOff[0] = prgOnprgOff[0].Replace("{AlarmOn}", "R0");
        }
        if (AlarmOff.BoolValue)
        {
            prgOnprgOff[1] = prgOnprgOff[1].Replace("{AlarmOff}", "S1");
        }
        else
        {
            prgOnprgOff[1] = prgOnprgOff[1].Replace("{AlarmOff}", "R0");
        }

        TimeSwitch.PrgOn = prgOnprgOff[0];
        TimeSwitch.PrgOff = prgOnprgOff[1];

        TimeSwitch.WriteText("TimeSwitch_Helper_Function", AlarmZoneSelection.SelectedValue);
    }

    /// <summary>
    /// Save values for Audio program configuration
    /// </summary>
    private void SaveAudio()
    {
        // Radio and playlist values split into three parts, on, off and argument suffix; file and
        // voice values give one part and take the else branch.
        string[] audio = Regex.Split(Choice.SelectedValue, "\\|");

        if (audio.Length >= 2)
        {
            if (audio[0].Contains("%device%"))
                audio[0] = audio[0].Replace("%device%", AudioPlayDevice.SelectedValue);

            if (audio[1].Contains("%device%"))
                audio[1] = audio[1].Replace("%device%", AudioPlayDevice.SelectedValue);

            // When enabled, the placeholder becomes the play command and the suffix is appended;
            // when disabled it becomes AudioStop with no suffix. Example with device Kitchen and
            // station S: enabled on gives "AudioPlayFavRadio "Kitchen","S","A","""; disabled off
            // gives "AudioStop "Kitchen"".
            if (AudioOn.BoolValue)
                audio[0] = audio[0].Replace("{AudioFavOn}", "AudioPlayFavRadio").Replace("{AudioPlaylistOn}", "AudioPlayPlaylist") + audio[2];
            else
                audio[0] = audio[0].Replace("{AudioFavOn}", "AudioStop").Replace("{AudioPlaylistOn}", "AudioStop");

            if (AudioOff.BoolValue)
                audio[1] = audio[1].Replace("{AudioFavOff}", "AudioPlayFavRadio").Replace("{AudioPlaylistOff}", "AudioPlayPlaylist") + audio[2];
            else
                audio[1] = audio[1].Replace("{AudioFavOff}", "AudioStop").Replace("{AudioPlaylistOff}", "AudioStop");

            TimeSwitch.PrgOn = audio[0];
            TimeSwitch.PrgOff = audio[1];

            HelperNode.WriteText("Visi_AudioOn", AudioOn.BoolValue.ToString());
            HelperNode.WriteText("Visi_AudioOff", AudioOff.BoolValue.ToString());
        }
        else
        {
            // Single-command templates, announcement files and speech, fill %device% and, for
            // speech, %text%. The same command is used for each enabled program, and a disabled
            // program is set to an empty string.
            if (audio[0].Contains("%device%"))
            {
                audio[0] = audio[0].Replace("%device%", AudioPlayDevice.SelectedValue);
            }

            if (audio[0].Contains("%text%"))
            {
                audio[0] = audio[0].Replace("%text%", AudioTextOutput.Text);
            }

            if (AudioOn.BoolValue)
            {
                TimeSwitch.PrgOn = audio[0];
            }
            else
            {
                TimeSwitch.PrgOn = string.Empty;
            }

            if (AudioOff.BoolValue)
            {
                TimeSwitch.PrgOff = audio[0];
            }
            else
            {

                TimeSwitch.PrgOff = string.Empty;
            }
        }

        // The unfilled template is stored for reselection, with device and text kept separately so
        // LoadAudio can restore both.
        TimeSwitch.WriteText("TimeSwitch_Helper_Function", Choice.SelectedValue);
        HelperNode.WriteText("Visi_AudioDevice", AudioPlayDevice.SelectedValue);
        HelperNode.WriteText("Visi_AudioText", AudioTextOutput.Text);
    }

    /// <summary>
    /// Parses a shutter value to real funktions of plc
    /// </summary>
    /// <param name="valueToParse">to parse</param>
    /// <param name="inverse">switch the values</param>
    /// <returns>parsed value</returns>
    private static string ParseShutterValue(string valueToParse, bool inverse = false)
    {
        // Strips "%", scales 0 to 100 onto 0 to 255 and rounds. With inverse the result is 255
        // minus that. Example: "20%" scales to 51 and inverts to "204"; "100%" gives 255 and
        // inverts to "0"; "0%" inverts to "255". Text that does not parse returns "0", with or
        // without inverse.
        string parsed = valueToParse.Replace("%", "");
        double doubleParsed;

        if (double.TryParse(parsed, out doubleParsed))
        {
            // 2.55f is a float literal, widened to double for the multiplication.
            doubleParsed = Math.Round(doubleParsed * 2.55f, MidpointRounding.ToEven);

            if (inverse)
            {
                return ((255 - doubleParsed).ToString(CultureInfo.InvariantCulture));
            }

            return doubleParsed.ToString(CultureInfo.InvariantCulture);
        }

        return "0";
    }

    /// <summary>
    /// Save values for Shutter program configuration
    /// </summary>
    private void SaveShutter()
    {
        // Percentages and the template are stored before the length check, so they are kept even
        // when the placeholder item is selected and the programs are left unchanged.
        HelperNode.WriteText("Visi_HeightOn", ShutterHeightOn.SelectedValue);
        HelperNode.WriteText("Visi_HeightOff", ShutterHeightOff.SelectedValue);
        HelperNode.WriteText("Visi_BlindsOn", ShutterBlindsOn.SelectedValue);
        HelperNode.WriteText("Visi_BlindsOff", ShutterBlindsOff.SelectedValue);

        TimeSwitch.WriteText("TimeSwitch_Helper_Function", Choice.SelectedValue);

        string[] prgOnprgOff = Regex.Split(Choice.SelectedValue, "\\|");

        if (prgOnprgOff.Length < 2)
            return;

        // Every value is passed with inverse true, so a height or blind setting of 0% (completely
        // open) is written as 255 and 100% (completely closed) as 0.
        if (prgOnprgOff[0].Contains("%HeightOn%"))
            prgOnprgOff[0] = prgOnprgOff[0].Replace("%HeightOn%", ParseShutterValue(ShutterHeightOn.SelectedValue, true));

        if (prgOnprgOff[1].Contains("%HeightOff%"))
            prgOnprgOff[1] = prgOnprgOff[1].Replace("%HeightOff%", ParseShutterValue(ShutterHeightOff.SelectedValue, true));

        if (prgOnprgOff[0].Contains("%BlindsOn%"))
            prgOnprgOff[0] = prgOnprgOff[0].Replace("%BlindsOn%", ParseShutterValue(ShutterBlindsOn.SelectedValue, true));

        if (prgOnprgOff[1].Contains("%BlindsOff%"))
            prgOnprgOff[1] = prgOnprgOff[1].Replace("%BlindsOff%", ParseShutterValue(ShutterBlindsOff.SelectedValue, true));

        TimeSwitch.PrgOn = prgOnprgOff[0];
        TimeSwitch.PrgOff = prgOnprgOff[1];
    }

    /// <summary>
    /// Save values for Relais program configuration
    /// </summary>
    private void SaveRelais()
    {
        // Needs an "on|off" template; the placeholder item has no "|" and leaves every value
        // unchanged.
        string[] prgOnprgOff = Regex.Split(Choice.SelectedValue, "\\|");

        if (prgOnprgOff.Length < 2)
            return;

        HelperNode.WriteText("Visi_RelaisOn", RelaisOn.BoolValue.ToString());
        HelperNode.WriteText("Visi_RelaisOff", RelaisOff.BoolValue.ToString());

        // Each toggle chooses the command word for its half independently: true gives RelaisOn or
        // RelaisGroupOn, false gives RelaisOff or RelaisGroupOff. Example: on true, off false for
        // relay Lamp gives PrgOn "RelaisOn "Lamp"" and PrgOff "RelaisOff "Lamp"". Only the
        // placeholder present in the template changes.
        if (RelaisOn.BoolValue)
        {
            prgOnprgOff[0] = prgOnprgOff[0].Replace("{RelaiCommandOn}", "RelaisOn").Replace("{RelaiGroupCommandOn}", "RelaisGroupOn");
        }
        else
        {
            prgOnprgOff[0] = prgOnprgOff[0].Replace("{RelaiCommandOn}", "RelaisOff").Replace("{RelaiGroupCommandOn}", "RelaisGroupOff");
        }
        if (RelaisOff.BoolValue)
        {
            prgOnprgOff[1] = prgOnprgOff[1].Replace("{RelaiCommandOff}", "RelaisOn").Replace("{RelaiGroupCommandOff}", "RelaisGroupOn");
        }
        else
        {
            prgOnprgOff[1] = prgOnprgOff[1].Replace("{RelaiCommandOff}", "RelaisOff").Replace("{RelaiGroupCommandOff}", "RelaisGroupOff");
        }

        TimeSwitch.PrgOn = prgOnprgOff[0];
        TimeSwitch.PrgOff = prgOnprgOff[1];

        TimeSwitch.WriteText("TimeSwitch_Helper_Function", Choice.SelectedValue);
    }

    /// <summary>
    /// Save values for Dimmer program configuration
    /// </summary>
    private void SaveDimmer()
    {
        // Needs an "on|off" template; with the placeholder item nothing is written, including the
        // dimmer levels.
        string[] prgOnprgOff = Regex.Split(Choice.SelectedValue, "\\|");

        if (prgOnprgOff.Length < 2)
            return;

        // Levels are written with the invariant culture so the script gets culture-independent
        // numbers. Example: on level 200 for dimmer Hall gives "SetDimmerValue "Hall",200,250".
        if (prgOnprgOff[0].Contains("%value%"))
            prgOnprgOff[0] = prgOnprgOff[0].Replace("%value%", DimmerOn.ActualVal.ToString(CultureInfo.InvariantCulture));

        if (prgOnprgOff[1].Contains("%value%"))
            prgOnprgOff[1] = prgOnprgOff[1].Replace("%value%", DimmerOff.ActualVal.ToString(CultureInfo.InvariantCulture));

        TimeSwitch.PrgOn = prgOnprgOff[0];
        TimeSwitch.PrgOff = prgOnprgOff[1];

        TimeSwitch.WriteText("TimeSwitch_Helper_Function", Choice.SelectedValue);
        HelperNode.WriteText("Visi_DimmerOn", DimmerOn.ActualVal.ToString(CultureInfo.InvariantCulture));
        HelperNode.WriteText("Visi_DimmerOff", DimmerOff.ActualVal.ToString(CultureInfo.InvariantCulture));
    }

    /// <summary>
    /// Runs the program On Event
    /// </summary>
    protected void RunOn_OnClick(object sender, EventArgs e)
    {
        // Runs the currently stored PrgOn, not unsaved selections in the form. A blank return from
        // RunScript is shown as success with a green check; any other text is shown as failure
        // with a red cross.
        if (string.IsNullOrWhiteSpace(ScriptRunnerWrapper.RunScript(TimeSwitch.PrgOn)))
        {
            RunEvalImage.Visible = true;
            RunEvalImage.CssClass = "tmi-ok";
            RunEvalImage.Attributes["style"] = "font-size:28px;margin-right:15px;color:#" + GlobalParameters.DefaultGreenColorAsHex;
        }
        else
        {
            RunEvalImage.Visible = true;
            RunEvalImage.CssClass = "tmi-cancel";
            RunEvalImage.Attributes["style"] = "font-size:28px;margin-right:15px;color:#" + GlobalParameters.DefaultRedColorAsHex;
        }

        // The result icon's panel fades out over 2000 milliseconds on the client.
        System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "fadeout",
            "$('.RunEvalPanel').fadeOut(2000);", true);
    }

    /// <summary>
    /// Runs the program Off Event
    /// </summary>
    protected void RunOff_OnClick(object sender, EventArgs e)
    {
        // Same as RunOn_OnClick but for the stored PrgOff; blank output counts as success.
        if (string.IsNullOrWhiteSpace(ScriptRunnerWrapper.RunScript(TimeSwitch.PrgOff)))
        {
            RunEvalImage.Visible = true;
            RunEvalImage.CssClass = "tmi-ok";
            RunEvalImage.Attributes["style"] = "font-size:28px;margin-right:15px;color:#" + GlobalParameters.DefaultGreenColorAsHex;
        }
        else
        {
            RunEvalImage.Visible = true;
            RunEvalImage.CssClass = "tmi-cancel";
            RunEvalImage.Attributes["style"] = "font-size:28px;margin-right:15px;color:#" + GlobalParameters.DefaultRedColorAsHex;
        }

        System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "fadeout",
            "$('.RunEvalPanel').fadeOut(2000);", true);
    }
}
