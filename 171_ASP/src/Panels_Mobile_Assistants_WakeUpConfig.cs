/// <summary>
/// Edits a single wake-up call, whose node lives in a directory named by the "id" query value, on a
/// mobile page. Page_Load removes the buttons the user has no edit or delete right for. With no id
/// it creates a fresh directory and redirects to it. Otherwise it binds the node; the first load
/// fills defaults and the extended settings, and every request refreshes title, weekdays, time and
/// active state. Time, active flag, volume and weekdays are written at once by their handlers,
/// while description, snooze time, media tube and audio source are written only by Save.
/// </summary>
public class Panels_Mobile_Assistants_WakeUpConfig : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    /// <summary>
    /// Rebuilt from the id in every Page_Load, which runs before postback event handlers, so every
    /// handler below can read and write the node through this field.
    /// </summary>
    private HouseBaseData.Controls.HBWakeUpCall _hbNode;
    protected System.Web.UI.HtmlControls.HtmlGenericControl pdatitle;
    protected System.Web.UI.WebControls.HiddenField ShowProperties;
    protected ASP.usercontrols_button_ascx ButtonEnable;
    protected ASP.usercontrols_button_ascx ButtonDisable;
    protected ASP.panels_computer_assistants_timeswitch_weekcontrol_ascx Week;
    protected System.Web.UI.WebControls.Label LabelTime;
    protected ASP.usercontrols_button_ascx ButtonHoursMinus;
    protected ASP.usercontrols_button_ascx ButtonHoursPlus;
    protected ASP.usercontrols_button_ascx ButtonMinutesPlusPlus;
    protected ASP.usercontrols_button_ascx ButtonMinutesPlus;
    protected ASP.usercontrols_button_ascx ButtonMinutesMinus;
    protected ASP.usercontrols_button_ascx ButtonMinutesMinusMinus;
    protected ASP.usercontrols_button_ascx ButtonSnooze;
    protected ASP.usercontrols_button_ascx ButtonOff;
    protected System.Web.UI.WebControls.Label LabelVolume;
    protected global::UserControls_Slider SliderVolume;
    protected ASP.usercontrols_button_ascx ButtonShowHideProperties;
    protected System.Web.UI.WebControls.Label LabelDesc;
    protected System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected System.Web.UI.WebControls.Label LabelSnoozeTime;
    protected System.Web.UI.WebControls.ListBox ListBoxSnoozeTime;
    protected System.Web.UI.WebControls.Label LabelTube;
    protected System.Web.UI.WebControls.ListBox ListBoxTube;
    protected System.Web.UI.WebControls.Label LabelFavorites;
    protected System.Web.UI.WebControls.ListBox ListBoxFavorites;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivSettingsFavorite;
    protected System.Web.UI.WebControls.Label LabelRadio;
    protected System.Web.UI.WebControls.ListBox ListBoxRadio;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivSettingsRadio;
    protected System.Web.UI.WebControls.Label LabelPlaylist;
    protected System.Web.UI.WebControls.ListBox ListBoxPlaylist;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivSettingsPlaylist;
    protected System.Web.UI.WebControls.Label LabelSound;
    protected System.Web.UI.WebControls.ListBox ListBoxSound;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivSettingsSound;
    protected ASP.usercontrols_button_ascx ButtonDelete;
    protected ASP.usercontrols_button_ascx ButtonCancel;
    protected ASP.usercontrols_button_ascx ButtonSave;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivSettings;
    protected ASP.usercontrols_button_ascx ButtonBack;
    protected System.Web.UI.UpdatePanel UpdatePanel;
    protected void Page_Load(object sender, System.EventArgs e) {
        // Removing a control from its parent keeps it from rendering and from raising events on
        // this request; the Delete and Save handlers still check the rights again on the server.
        if (!SecurityHelper.HasRight(HouseBaseData.Enum.Assistants.Alarmclock, true, HouseBaseData.Enum.UserRightCategory.Edit)) {
            ButtonShowHideProperties.Parent.Controls.Remove(ButtonShowHideProperties);
        }
        if (!SecurityHelper.HasRight(HouseBaseData.Enum.Assistants.Alarmclock, true, HouseBaseData.Enum.UserRightCategory.Delete)) {
            ButtonDelete.Parent.Controls.Remove(ButtonDelete);
        }
        string string_ = string.Empty;
        if (!string.IsNullOrEmpty(Request.QueryString["id"])) {
            string_ = Visi2Helper.UrlDecode(Request.QueryString["id"]);
        }
        if (string.IsNullOrEmpty(string_)) {
            // The generated id is "New" followed by a 14-digit timestamp and a random value from 0
            // to 999, padded to three digits.
            string_ = "New" + System.DateTime.Now.ToString("yyyyMMddHHmmss") + new System.Random().Next(1000).ToString("000");
            // The directory is created before the redirect so that the follow-up request finds a
            // node path for the new id.
            System.IO.Directory.CreateDirectory(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Controls", "WakeUpCalls", string_));
            // Redirect ends this request, so the code below runs only on the follow-up request
            // that carries the id.
            Response.Redirect("WakeUpConfig.aspx?id=" + string_);
        }
        _hbNode = new HouseBaseData.Controls.HBWakeUpCall(GetWakeUpCallPath(string_));
        if (!IsPostBack) {
            InitFirst();
        }
        InitWakeUp();
    }
    /// <summary>
    /// Resolves the id to a path under the WakeUpCalls directory and throws HTTP 400 when the full
    /// path lands anywhere else. The unnormalized combined path is returned, not the full path.
    /// </summary>
    private static string GetWakeUpCallPath(string id) {
        string basePath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Controls", "WakeUpCalls");
        string path = System.IO.Path.Combine(basePath, id);
        // Trimming and then appending exactly one separator makes the prefix test match whole
        // folder names, so an id such as "..\WakeUpCallsX" gives a path that does not start with
        // "...\WakeUpCalls\" and is rejected. The comparison ignores case.
        string fullBase = System.IO.Path.GetFullPath(basePath).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) + System.IO.Path.DirectorySeparatorChar;
        string fullPath = System.IO.Path.GetFullPath(path);
        if (!fullPath.StartsWith(fullBase, System.StringComparison.OrdinalIgnoreCase)) {
            throw new System.Web.HttpException(400, "Invalid id.");
        }
        return path;
    }
    private void InitFirst() {
        // The client script shows a confirmation with the URL-encoded message and returns false,
        // so the click by itself does not post back.
        ButtonDelete.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_CLOCK_CONFIRM_DELETE) + "'); return false;";
        // Pressing Enter in the form triggers Save.
        this.Form.DefaultButton = ButtonSave.GetImageButton().UniqueID;
        // "**" marks a missing value: only an absent hour or minute is set to "00", and a stored
        // value is kept.
        if (_hbNode.ReadText("TimeHour", "**", false).Equals("**")) {
            _hbNode.WriteText("TimeHour", "00", false);
        }
        if (_hbNode.ReadText("TimeMinute", "**", false).Equals("**")) {
            _hbNode.WriteText("TimeMinute", "00", false);
        }
        int volume;
        // TryParse leaves 0 when the text is not a number, which matches the default of "0".
        int.TryParse(_hbNode.ReadText("Volume", "0", false), out volume);
        SliderVolume.ActualVal = volume;
        InitExtendedSettings();
    }
    private void InitExtendedSettings() {
        // Hidden through an inline style rather than Visible, so the panel still renders and its
        // lists keep their view state.
        DivSettings.Attributes["style"] = "display:none";
        TextBoxDescription.Text = _hbNode.LocalizedDisplayName;
        ListBoxTube.Items.Clear();
        foreach (HouseBaseData.Actors.HBMediaTube hbMediaTube in HouseBaseData.Actors.HBMediaTube.FindAll(false, HouseBaseData.GlobalParameters.HouseBaseRoot, "")) {
            ListBoxTube.Items.Add(new System.Web.UI.WebControls.ListItem(hbMediaTube.Description, hbMediaTube.EntryName));
        }
        // With no tubes, a placeholder with an empty value is added; UpdateAudioChoices then hides
        // every audio section, and Save writes nothing.
        if (ListBoxTube.Items.Count == 0) {
            ListBoxTube.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_MEDIATUBE_CHOICE_NONE, string.Empty));
        }
        // Get MediaTube
        string strSelectedMediaTube = _hbNode.ReadText("MediaTube", string.Empty, false);
        // Select current device
        System.Web.UI.WebControls.ListItem selectedBox = ListBoxTube.Items.FindByValue(strSelectedMediaTube);
        if (selectedBox != null) {
            selectedBox.Selected = true;
        }
        // Setting SelectedValue to a value that no item has raises an exception, so the stored
        // StdSnoozeTime must match one of the list's values.
        ListBoxSnoozeTime.SelectedIndex = 0;
        ListBoxSnoozeTime.SelectedValue = _hbNode.ReadText("StdSnoozeTime", "5", false);
        UpdateAudioChoices();
    }
    /// <summary>
    /// Shows the audio sections that fit the selected tube and fills them from the stored choices.
    /// An empty selection or a tube that does not exist hides all four sections. A cloud tube shows
    /// only favorites, and a local tube shows radio, playlist and sound.
    /// </summary>
    private void UpdateAudioChoices() {
        if (string.IsNullOrEmpty(ListBoxTube.SelectedValue)) {
            DivSettingsRadio.Visible = false;
            DivSettingsPlaylist.Visible = false;
            DivSettingsSound.Visible = false;
            DivSettingsFavorite.Visible = false;
            return;
        }
        var _mediaTube = HouseBaseData.Actors.HBMediaTube.FindByName(ListBoxTube.SelectedValue, HouseBaseData.GlobalParameters.HouseBaseRoot);
        if (!_mediaTube.Exists()) {
            DivSettingsRadio.Visible = false;
            DivSettingsPlaylist.Visible = false;
            DivSettingsSound.Visible = false;
            DivSettingsFavorite.Visible = false;
            return;
        }
        if (_mediaTube.IsCloudMediaTube) {
            DivSettingsRadio.Visible = false;
            DivSettingsPlaylist.Visible = false;
            DivSettingsSound.Visible = false;
            // Cloud MediaTube --> favorite
            ListBoxFavorites.Items.Clear();
            foreach (System.Web.UI.WebControls.ListItem item in ScriptHelper.GetAudioFavorites(Visi2Helper.HouseBasePath, _mediaTube.EntryName)) {
                // Entries with an empty value are skipped, so the favorites list has no blank
                // choice.
                if (!string.IsNullOrEmpty(item.Value)) {
                    ListBoxFavorites.Items.Add(new System.Web.UI.WebControls.ListItem(item.Text, item.Value));
                }
            }
            System.Web.UI.WebControls.ListItem favoriteItem = ListBoxFavorites.Items.FindByValue(_hbNode.Favorite);
            if (favoriteItem != null) {
                favoriteItem.Selected = true;
            }
            DivSettingsFavorite.Visible = true;
        }
        else {
            DivSettingsFavorite.Visible = false;
            DivSettingsRadio.Visible = true;
            DivSettingsPlaylist.Visible = true;
            DivSettingsSound.Visible = true;
            // Local MediaTube -> no cloud
            Visi2Helper visi2Helper = new Visi2Helper(Request);
            // allow Radio
            ListBoxRadio.Items.Clear();
            // Each local list starts with an empty item at index 0, meaning "none"; the
            // ListBox*Changed handlers rely on that index.
            ListBoxRadio.Items.Add(string.Empty);
            foreach (InterfacesAndClasses.HouseBaseAccess haAccess in visi2Helper.GetRadioChannelHbas()) {
                System.Web.UI.WebControls.ListItem li = new System.Web.UI.WebControls.ListItem();
                li.Value = ((InterfacesAndClasses2.HBA)haAccess).EntryName;
                li.Text = haAccess.ReadText("Description", string.Empty);
                // A station is preselected when its EntryName equals the stored RadioStation.
                if (_hbNode.ReadText("RadioStation", string.Empty, false).Equals(((InterfacesAndClasses2.HBA)haAccess).EntryName)) {
                    li.Selected = true;
                }
                ListBoxRadio.Items.Add(li);
            }
            // allow Playlist
            ListBoxPlaylist.Items.Clear();
            ListBoxPlaylist.Items.Add(string.Empty);
            foreach (string playlist in MediaAccess.GetMusicPlaylistsList()) {
                System.Web.UI.WebControls.ListItem li = new System.Web.UI.WebControls.ListItem(playlist);
                if (_hbNode.ReadText("Playlist", string.Empty, false).Equals(playlist)) {
                    li.Selected = true;
                }
                ListBoxPlaylist.Items.Add(li);
            }
            // allow Sound
            ListBoxSound.Items.Clear();
            ListBoxSound.Items.Add(string.Empty);
            // The Sounds folder is optional; without it the list holds only the empty item.
            if (System.IO.Directory.Exists(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Ressources\\Sounds"))) {
                foreach (string sounds in System.IO.Directory.GetFiles(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Ressources\\Sounds"))) {
                    string file = System.IO.Path.GetFileName(sounds);
                    // Files named "$root" are skipped, in any letter case.
                    if (!string.IsNullOrEmpty(file) && !file.ToLower().Equals("$root")) {
                        System.Web.UI.WebControls.ListItem li = new System.Web.UI.WebControls.ListItem(file);
                        if (_hbNode.ReadText("AnnounceSound", string.Empty, false).Equals(file)) {
                            li.Selected = true;
                        }
                        ListBoxSound.Items.Add(li);
                    }
                }
            }
        }
    }
    /// <summary>
    /// Runs on every request, because handlers attached to Week.Click are not kept across postbacks
    /// and must be attached again before events are raised.
    /// </summary>
    private void InitWakeUp() {
        pdatitle.InnerText = _hbNode.ReadText("Description", _hbNode.EntryName, false);
        Week.SelectedDays = _hbNode.Days;
        Week.Click += WeekOnClick;
        InitTime();
        UpdateButtons();
    }
    private void WeekOnClick(object sender, System.EventArgs eventArgs) {
        // Writes the weekday selection from the control straight to the node, without waiting for
        // Save.
        _hbNode.SetActiveDays(Week.SaveWithReturn());
    }
    private void InitTime() {
        int intHours;
        int.TryParse(_hbNode.ReadText("TimeHour", "0", false), out intHours);
        int intMinutes;
        int.TryParse(_hbNode.ReadText("TimeMinute", "0", false), out intMinutes);
        // For example, hour 7 and minute 5 are shown as "07 : 05".
        LabelTime.Text = intHours.ToString("00") + " : " + intMinutes.ToString("00");
    }
    protected void ButtonDisableClicked(object sender, System.EventArgs e) {
        _hbNode.WriteText("Active", false.ToString(), false);
        UpdateButtons();
    }
    protected void ButtonEnableClicked(object sender, System.EventArgs e) {
        _hbNode.WriteText("Active", true.ToString(), false);
        UpdateButtons();
    }
    private void UpdateButtons() {
        ButtonEnable.Pressed = _hbNode.ReadBooleanText("Active", false);
        ButtonEnable.UpdateImageUrl();
        ButtonDisable.Pressed = !ButtonEnable.Pressed;
        ButtonDisable.UpdateImageUrl();
    }
    protected void ButtonWeekdayClicked(object sender, System.EventArgs e) {
        ((global::UserControls_Button)((System.Web.UI.Control)sender).Parent).Pressed = !((global::UserControls_Button)((System.Web.UI.Control)sender).Parent).Pressed;
        _hbNode.SetActiveDays(Week.SaveWithReturn());
    }
    protected void ButtonHoursMinusClicked(object sender, System.EventArgs e) {
        UpdateTime(-1, 0);
    }
    protected void ButtonHoursPlusClicked(object sender, System.EventArgs e) {
        UpdateTime(1, 0);
    }
    protected void ButtonMinutesMinusMinusClicked(object sender, System.EventArgs e) {
        UpdateTime(0, -10);
    }
    protected void ButtonMinutesPlusPlusClicked(object sender, System.EventArgs e) {
        UpdateTime(0, 10);
    }
    protected void ButtonMinutesPlusClicked(object sender, System.EventArgs e) {
        UpdateTime(0, 01);
    }
    protected void ButtonMinutesMinusClicked(object sender, System.EventArgs e) {
        UpdateTime(0, -01);
    }
    /// <summary>
    /// Hours and minutes wrap separately, and a minute overflow does not carry into the hour: 23:55
    /// plus 10 minutes gives 23:05, and 00:30 minus 1 hour gives 23:30. Values are stored unpadded,
    /// such as "7", and InitTime pads them for display.
    /// </summary>
    private void UpdateTime(int addHours, int addMinutes) {
        int intHours;
        int.TryParse(_hbNode.ReadText("TimeHour", "0", false), out intHours);
        intHours = intHours + addHours;
        // Loops rather than a single step, so an offset of any size still ends in the range 0–23.
        while (intHours < 0) {
            intHours = intHours + 24;
        }
        while (intHours >= 24) {
            intHours = intHours - 24;
        }
        _hbNode.WriteText("TimeHour", intHours.ToString(), false);
        int intMinutes;
        int.TryParse(_hbNode.ReadText("TimeMinute", "0", false), out intMinutes);
        intMinutes = intMinutes + addMinutes;
        while (intMinutes < 0) {
            intMinutes = intMinutes + 60;
        }
        while (intMinutes >= 60) {
            intMinutes = intMinutes - 60;
        }
        _hbNode.WriteText("TimeMinute", intMinutes.ToString(), false);
        InitTime();
    }
    protected void ButtonOffClicked(object sender, System.EventArgs e) {
        // Builds a script command with the entry name in quotes and runs it against this node.
        string strScript = "WakeUpOff \"" + _hbNode.EntryName + "\"";
        ScriptRunner.ScriptRunnerWrapper.RunScript((HouseBaseData.HBNode)_hbNode, null, strScript, null, double.MinValue, null, null, null, null, null, null, null, null, null);
    }
    protected void ButtonSnoozeClicked(object sender, System.EventArgs e) {
        int time;
        // A missing value gives 5, but a stored value that is not a number gives 0, because
        // TryParse sets 0 on failure.
        int.TryParse(_hbNode.ReadText("StdSnoozeTime", "5", false), out time);
        // For example, a snooze time of 5 gives the command WakeUpSnooze "name", 5.
        string strScript = "WakeUpSnooze \"" + _hbNode.EntryName + "\", " + time;
        ScriptRunner.ScriptRunnerWrapper.RunScript((HouseBaseData.HBNode)_hbNode, null, strScript, null, double.MinValue, null, null, null, null, null, null, null, null, null);
    }
    protected void SliderVolumeClicked(object sender, System.EventArgs e) {
        // Stores the slider value immediately as text.
        _hbNode.WriteText("Volume", SliderVolume.ActualVal + string.Empty, false);
    }
    protected void ButtonDeleteClicked(object sender, System.EventArgs e) {
        try {
            if (SecurityHelper.HasRight(HouseBaseData.Enum.Assistants.Alarmclock, true, HouseBaseData.Enum.UserRightCategory.Delete)) {
                _hbNode.Delete();
                Response.Redirect("WakeUps.aspx");
                return;
            }
        }
        catch (System.Exception exception) {
            System.Web.UI.ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_WAKEUP_MSG_ERROR_ALARM_CLOCK_CANNOT_BE_DELETED) + ": " + System.Web.HttpUtility.JavaScriptStringEncode(exception.Message.Replace("\r\n", " ")) + "');", true);
            return;
        }
        // Reached only when the user lacks the delete right.
        System.Web.UI.ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_NOT_ENOUGH_RIGHTS) + "');", true);
    }
    protected void ButtonSaveClicked(object sender, System.EventArgs e) {
        if (SecurityHelper.HasRight(HouseBaseData.Enum.Assistants.Alarmclock, true, HouseBaseData.Enum.UserRightCategory.Edit)) {
            // With no tube selected, Save writes nothing and does not redirect.
            if (!string.IsNullOrEmpty(ListBoxTube.SelectedValue)) {
                var _mediaTube = HouseBaseData.Actors.HBMediaTube.FindByName(ListBoxTube.SelectedValue, Visi2Helper.HouseBasePath);
                if (_mediaTube != null) {
                    _hbNode.WriteText("MediaTube", ListBoxTube.SelectedValue, false);
                    // Clears the fields of the other source kind, so the node keeps only favorites
                    // for a cloud tube or only radio, playlist and sound for a local one.
                    if (_mediaTube.IsCloudMediaTube) {
                        _hbNode.WriteText("Favorite", ListBoxFavorites.SelectedValue, false);
                        _hbNode.WriteText("RadioStation", string.Empty, false);
                        _hbNode.WriteText("Playlist", string.Empty, false);
                        _hbNode.WriteText("AnnounceSound", string.Empty, false);
                    }
                    else {
                        _hbNode.WriteText("Favorite", string.Empty, false);
                        _hbNode.WriteText("RadioStation", ListBoxRadio.SelectedValue, false);
                        _hbNode.WriteText("Playlist", ListBoxPlaylist.SelectedValue, false);
                        _hbNode.WriteText("AnnounceSound", ListBoxSound.SelectedValue, false);
                    }
                }
                // Description and snooze time are written whenever a tube is selected, even when
                // the tube lookup returns null.
                _hbNode.WriteText("Description", TextBoxDescription.Text, false);
                _hbNode.WriteText("StdSnoozeTime", ListBoxSnoozeTime.SelectedValue, false);
                // Reloading the same URL as a new GET runs InitFirst again, so the page shows the
                // values that were just stored.
                Response.Redirect(Request.RawUrl, true);
            }
        }
        else {
            System.Web.UI.ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_NOT_ENOUGH_RIGHTS) + "');", true);
        }
    }
    /// <summary>
    /// Rebuilds the audio lists for the newly selected tube.
    /// </summary>
    protected void ListBoxTubeChanged(object sender, System.EventArgs e) {
        UpdateAudioChoices();
    }
    protected void ListBoxRadioChanged(object sender, System.EventArgs e) {
        // Radio, playlist and sound exclude one another: choosing a non-empty item in one list
        // resets the other two to the empty item at index 0.
        if (ListBoxRadio.SelectedIndex != 0) {
            ListBoxSound.SelectedIndex = 0;
            ListBoxPlaylist.SelectedIndex = 0;
        }
    }
    protected void ListBoxPlaylistChanged(object sender, System.EventArgs e) {
        if (ListBoxPlaylist.SelectedIndex != 0) {
            ListBoxSound.SelectedIndex = 0;
            ListBoxRadio.SelectedIndex = 0;
        }
    }
    protected void ListBoxSoundChanged(object sender, System.EventArgs e) {
        if (ListBoxSound.SelectedIndex != 0) {
            ListBoxRadio.SelectedIndex = 0;
            ListBoxPlaylist.SelectedIndex = 0;
        }
    }
    protected void ButtonCancelClicked(object sender, System.EventArgs e) {
        // Discards unsaved edits by reloading the settings from the node, which also hides the
        // settings panel again.
        InitExtendedSettings();
    }
    protected void ButtonBack_OnClick(object sender, System.EventArgs e) {
        Response.Redirect("WakeUps.aspx");
    }
    /// <summary>
    /// Typed access to the request's profile, cast from Context.Profile.
    /// </summary>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }

    /// <summary>
    /// Typed access to the application instance, cast from Context.ApplicationInstance.
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
