/*
 * Code-behind for a page that edits one wake-up assistant configuration: it loads the config named
 * in the request, fills list boxes, a volume slider, a week control and a time label, and writes
 * changes back with iBHelp.SaveConfig. The alarm time lives in _destDate, which is recomputed on
 * every request and carried across postbacks in ViewState. Page_Load must run before any handler,
 * because handlers read _destDate and Config and most of them finish by calling LoadHour, which
 * redraws the time and stores _destDate in ViewState again.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using altaVio;

public partial class Panels_Mobile_Assistants_WakeUpConfig : System.Web.UI.Page
{
    /// <summary>
    /// Alarm time being edited; it lasts one request only and is restored on postback from
    /// ViewState, or failing that from question9.
    /// </summary>
    private DateTime _destDate;
    private BHConfig _config;

    private DateTime Now { get { return iBSettings.Now; } }
    private DateTime Destination { get { return _destDate; } }
    private BHConfig Config { get { return _config; } }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Runs on every request, postbacks included, so each handler works on a config freshly
        // loaded from the configfile and instance request values.
        iBHelp.LoadConfig(Page, Request["configfile"], Request["instance"], out _config);

        if (!Page.IsPostBack)
        {
            // A first visit starts one minute after the current time, e.g. 07:00:30 becomes
            // 07:01:30.
            _destDate = Now;
            _destDate = _destDate.AddMinutes(1);

            TextBoxDescription.Text = Config.Name;

            // Reads Config.Users[0], so the config needs at least one user; a location with Id 0
            // is replaced by the provider location.
            var location = iBContext.Locations.GetLocation(Config.Users[0].ToString());
            if (location.Id == 0)
                location = iBContext.ProviderLocation;

            HtmlGenericControl head = (HtmlGenericControl)Master.FindControl("altaVio");
            // Theme values 1 to 4 each replace the master element's class; any other value leaves
            // the existing class as it is.
            switch (location.BHLocationTheme)
            {
                case "1":
                    head.Attributes.Remove("class");
                    head.Attributes.Add("class", "documentlight");
                    break;
                case "2":
                    head.Attributes.Remove("class");
                    head.Attributes.Add("class", "documentcolor");
                    break;
                case "3":
                    head.Attributes.Remove("class");
                    head.Attributes.Add("class", "documentdark");
                    break;
                case "4":
                    head.Attributes.Remove("class");
                    head.Attributes.Add("class", "documentortho");
                    break;
            }

            // All six lists read the same XML file for the config's platform, each preselected
            // from its own question1 to question6 request value.
            iBHelp.LoadXmlIntoList(ListBoxSnoozeTime, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question1"]);
            iBHelp.LoadXmlIntoList(ListBoxTube, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question2"]);
            iBHelp.LoadXmlIntoList(ListBoxFavorites, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question3"]);
            iBHelp.LoadXmlIntoList(ListBoxRadio, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question4"]);
            iBHelp.LoadXmlIntoList(ListBoxPlaylist, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question5"]);
            iBHelp.LoadXmlIntoList(ListBoxSound, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question6"]);
            
            // int.Parse throws if question7 is missing from the request or is not an integer.
            SliderVolume.Value = int.Parse(Request["question7"]);

            // The question8 value names a device; its first unit's conditions 0 and 1 are matched
            // against that value to set the enable and disable switches.
            Udi dUdi = new Udi(Config.Questions["question8"].Item2);
            BHDevice device = iBContext.Devices.Devices.GetDevice(dUdi.ProviderId);
            if (device.Proxies.Proxy[0].Units.Unit[0].Conditions.Condition[0] != null)
            {
                Conditions conds = new Conditions("location", "presence", "Person");
                conds.OnAll();
                ButtonEnable.Switch = (Conditions.Match(Config.Questions["question8"].Item2, device.Proxies.Proxy[0].Units.Unit[0].Conditions.Condition[0], false, false));
            }
            if (device.Proxies.Proxy[0].Units.Unit[0].Conditions.Condition[1] != null)
            {
                ButtonDisable.Switch = (Conditions.Match(Config.Questions["question8"].Item2, device.Proxies.Proxy[0].Units.Unit[0].Conditions.Condition[1], false, false));
            }

            LoadHour();
        }
        else
        {
            // ViewState holds the value edited on earlier postbacks, so it wins over the saved
            // question9 value.
            if (ViewState["destDate"] != null)
                _destDate = (DateTime)ViewState["destDate"];
            else if (_config.Questions.ContainsKey("question9"))
                _destDate = DateTime.Parse(_config.Questions["question9"].Item2);
        }

        // LoadHour fills the week control from question9 if it exists, then shows Destination and
        // saves _destDate to ViewState so the next postback can restore it.
        Page.Title = Config.Name + iBSettings.SubTitle; } private void LoadHour() { if (Config.Questions.ContainsKey("question9")) Week.LoadFromString(Config.Questions["question9"].Item2);
        Week.ColorOn = "#2E57A6";
        Week.ColorOff = "#C0C0C0";

        // Shows the time in 24-hour form with spaced separators, e.g. 07:05 displays as "07 : 05".
        LabelTime.Text = Destination.ToString("HH") + " : " + Destination.ToString("mm");
        LabelTime.ForeColor = System.Drawing.ColorTranslator.FromHtml(Week.ColorOn);
        ViewState["destDate"] = _destDate;
    }
    
    #region Navigation

    protected void ButtonHoursPlusClicked(object sender, EventArgs e)
    {
        // Below hour 23 one hour is added. At 23:15 on day 10, with the current day 5, the time
        // becomes day 9 23:15 and then day 10 00:15. If the day check fails it becomes day 11
        // 00:15.
        if (!(Destination.Hour + 1 > 23))
            _destDate = _destDate.AddHours(+1.0);
        else
        {
            if (!(Destination.Day - 1 < DateTime.Now.Day))
                _destDate = _destDate.AddDays(-1.0).AddHours(+1.0);
            else
                _destDate = _destDate.AddHours(+1.0);
        }

        LoadHour();
    }

    protected void ButtonHoursMinusClicked(object sender, EventArgs e)
    {
        // At hour 0 the time wraps within the same day: day 10 00:30 becomes day 11 00:30, then
        // day 10 23:30.
        if (!(Destination.Hour - 1 < 0))
            _destDate = _destDate.AddHours(-1.0);
        else
        {
            _destDate = _destDate.AddDays(+1.0);
            _destDate = _destDate.AddHours(-1.0);
        }

        LoadHour();
    }

    protected void ButtonMinutesPlusPlusClicked(object sender, EventArgs e)
    {
        // Minute steps go through DateTime arithmetic, so 23:55 plus ten minutes rolls into the
        // next day at 00:05.
        _destDate = _destDate.AddMinutes(+10.0);

        LoadHour();
    }

    protected void ButtonMinutesPlusClicked(object sender, EventArgs e)
    {
        _destDate = _destDate.AddMinutes(+1.0);

        LoadHour();
    }

    protected void ButtonMinutesMinusMinusClicked(object sender, EventArgs e)
    {
        _destDate = _destDate.AddMinutes(-10.0);

        LoadHour();
    }

    protected void ButtonMinutesMinusClicked(object sender, EventArgs e)
    {
        _destDate = _destDate.AddMinutes(-1.0);

        LoadHour();
    }
    
    /// <summary>
    /// The four list change handlers rebuild their list from the XML file, using the request value
    /// as the selection.
    /// </summary>
    protected void ListBoxTubeChanged(object sender, EventArgs e)
    {
        LoadTube();
    }
    
    protected void ListBoxRadioChanged(object sender, EventArgs e)
    {
        LoadRadio();
    }

    protected void ListBoxPlaylistChanged(object sender, EventArgs e)
    {
        LoadPlaylist();
    }

    protected void ListBoxSoundChanged(object sender, EventArgs e)
    {
        LoadSound();
    }

    #endregion

    #region Controls

    protected void ButtonSnoozeClicked(object sender, EventArgs e)
    {
        Udi dUdi = new Udi(Config.Questions["question8"].Item2);
        BHDevice device = iBContext.Devices.Devices.GetDevice(dUdi.ProviderId);

        // Only when condition 0 exists are conditions 0 and 1 executed against the question8
        // value.
        if (device.Proxies.Proxy[0].Units.Unit[0].Conditions.Condition[0] != null)
        {
            Conditions conds = new Conditions("location", "presence", "Person");
            conds.OnAll();
            Conditions.Execute(Config.Questions["question8"].Item2,
                device.Proxies.Proxy[0].Units.Unit[0].Conditions.Condition[0], false, false);
            Conditions.Execute(Config.Questions["question8"].Item2, device.Proxies.Proxy[0].Units.Unit[0].Conditions.Condition[1], false, false);
        }

        // question1 gives the snooze minutes, rounded down. With snooze 5 and now 07:00, an alarm
        // at 07:10 gives 07:11 > 07:05, so question9 becomes 07:15. An alarm at 06:00 gives 06:01
        // <= 07:05, so question9 and question10 become 06:05 the next day and _destDate moves
        // ahead one day.
        if (!(Destination.AddSeconds(60.0) <= Now.AddMinutes(Math.Floor(double.Parse(Request["question1"])))))
            Config.Questions["question9"] = new Tuple<string, string>(Conditions.CONTROLVALUE, Destination.AddMinutes(Math.Floor(double.Parse(Request["question1"]))).ToString("yyyy-MM-ddTHH:mm"));
        else
        {
            Config.Questions["question9"] = new Tuple<string, string>(Conditions.CONTROLVALUE, Destination.AddDays(1.0).AddMinutes(Math.Floor(double.Parse(Request["question1"]))).ToString("yyyy-MM-ddTHH:mm"));
            Config.Questions["question10"] = new Tuple<string, string>(Conditions.CONTROLVALUE, Destination.AddDays(1.0).AddMinutes(Math.Floor(double.Parse(Request["question1"]))).ToString("yyyy-MM-ddTHH:mm"));
            _destDate = _destDate.AddDays(1.0);
        }
        
        iBHelp.SaveConfig(_config);
    }

    protected void ButtonOffClicked(object sender, EventArgs e)
    {
        // With no platform request value, question9 moves one day ahead and question10 is cleared
        // before saving; the return to the main menu happens either way.
        if (String.IsNullOrEmpty(Request["platform"]))
        {
            Config.Questions["question9"] = new Tuple<string, string>(Conditions.CONTROLVALUE, Destination.AddDays(1.0).ToString("yyyy-MM-ddTHH:mm"));
            Config.Questions["question10"] = new Tuple<string, string>(Conditions.CONTROLVALUE, "");

            iBHelp.SaveConfig(_config);
        }

        iBHelp.ReturnToMainMenu(this);
    }
    
    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // With a platform value, nothing is saved and the page stays open; otherwise status 2 is
        // saved and the user returns to the main menu.
        if (String.IsNullOrEmpty(Request["platform"]))
        {
            _config.Status = 2;

            iBHelp.SaveConfig(_config);

            iBHelp.ReturnToMainMenu(this);
        }
    }

    protected void ButtonCancelClicked(object sender, EventArgs e)
    {
        try
        {
            // Redraws the restored _destDate; any exception raised while doing so is discarded, so
            // the page still renders.
            LoadHour();
        }
        catch (Exception ex) { }
    }

    protected void ButtonBack_OnClick(object sender, EventArgs e)
    {
        iBHelp.ReturnToMainMenu(this);
    }
    
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        SaveOPAlarmClockConfig();
        iBHelp.ReturnToMainMenu(this);
    }
    
    protected void ButtonEnableClicked(object sender, EventArgs e)
    {
        // Both buttons need a non-empty question8 value; they pass it to iBHelp.SendUdp2 with
        // CONDITIONTRUE or CONDITIONFALSE and save nothing.
        if (_config.Questions.ContainsKey("question8") && !String.IsNullOrEmpty(_config.Questions["question8"].Item2))
            iBHelp.SendUdp2(_config.Questions["question8"].Item2, iBHelp.CONDITIONTRUE);
    }

    protected void ButtonDisableClicked(object sender, EventArgs e)
    {
        if (_config.Questions.ContainsKey("question8") && !String.IsNullOrEmpty(_config.Questions["question8"].Item2))
            iBHelp.SendUdp2(_config.Questions["question8"].Item2, iBHelp.CONDITIONFALSE);
    }
    
    protected void SliderVolumeClicked(object sender, EventArgs e)
    {
        // The volume is saved as soon as the slider fires, while list choices are saved only
        // through the save button.
        Config.Questions["question7"] = new Tuple<string, string>(Conditions.CONTROLVALUE, SliderVolume.Value.ToString());
        iBHelp.SaveConfig(_config);
    }

    #endregion

    #region Page methods

    private void LoadTube()
    {
        iBHelp.LoadXmlIntoList(ListBoxTube, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question2"]);
    }

    private void LoadRadio()
    {
        iBHelp.LoadXmlIntoList(ListBoxRadio, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question4"]);
    }

    private void LoadPlaylist()
    {
        iBHelp.LoadXmlIntoList(ListBoxPlaylist, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question5"]);
    }
    
    public void LoadSound()
    {
        iBHelp.LoadXmlIntoList(ListBoxSound, AssistantsHandler.GetConfigPath("WakeUpPrivate", Config.Platform) + "/WakeUpPrivate.xml", Request["question6"]);
    }
    
    public void SaveOPAlarmClockConfig()
    {
        // In each list the last selected item wins. A list with no selection leaves its stored
        // question value unchanged.
        foreach (ListItem MyLitem in ListBoxSnoozeTime.Items)
        {
            if (MyLitem.Selected == true)
            {
                _config.Questions["question1"] = new Tuple<string, string>(Conditions.CONTROLVALUE, MyLitem.Value);
            }
        }
        foreach (ListItem MyLitem in ListBoxTube.Items)
        {
            if (MyLitem.Selected == true)
            {
                _config.Questions["question2"] = new Tuple<string, string>(Conditions.CONTROLVALUE, MyLitem.Value);
            }
        }
        foreach (ListItem MyLitem in ListBoxFavorites.Items)
        {
            if (MyLitem.Selected == true)
            {
                _config.Questions["question3"] = new Tuple<string, string>(Conditions.CONTROLVALUE, MyLitem.Value);
            }
        }
        foreach (ListItem MyLitem in ListBoxRadio.Items)
        {
            if (MyLitem.Selected == true)
            {
                _config.Questions["question4"] = new Tuple<string, string>(Conditions.CONTROLVALUE, MyLitem.Value);
            }
        }
        foreach (ListItem MyLitem in ListBoxPlaylist.Items)
        {
            if (MyLitem.Selected == true)
            {
                _config.Questions["question5"] = new Tuple<string, string>(Conditions.CONTROLVALUE, MyLitem.Value);
            }
        }
        foreach (ListItem MyLitem in ListBoxSound.Items)
        {
            if (MyLitem.Selected == true)
            {
                _config.Questions["question6"] = new Tuple<string, string>(Conditions.CONTROLVALUE, MyLitem.Value);
            }
        }

        // Only question1 to question6 are written here; the time edited in _destDate is not
        // included in this save.
        iBHelp.SaveConfig(_config);
    }

    #endregion
}
