/*
 * Edits one wake-up alarm whose settings live as text properties in its own folder under the house
 * base wake-up directory. Page_Load finds that folder from the "resource" query string, creating a
 * new one and redirecting when the string is absent. It then checks that the path stays inside the
 * wake-up folder and builds the hb accessor that the handlers read and write. The first request
 * seeds defaults and fills the list boxes. Every request redraws the title, day buttons, time and
 * enable state from storage. Day, time, enable and volume changes are written at once, list and
 * description choices only on Save, and Off and Snooze send an action string to the FSI receiver
 * entry.
 */
using System;
using System.Data.Common;
using System.IO;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using System.Collections.Generic;
using System.Collections;

public partial class Panels_PDA_Assistant_WakeUpConfig : Visi2PageBase
{
    /// <summary>
    /// Rebuilt in Page_Load on each request, which runs before any postback event handler, so the
    /// handlers can rely on it pointing at the current alarm's folder.
    /// </summary>
    private HouseBaseAccess hb;

    protected void Page_Load(object sender, EventArgs e)
    {
        string resourceName = string.Empty;

        if (!string.IsNullOrEmpty(Request.QueryString["resource"]))
            resourceName = Visi2Helper.UrlDecode(Request.QueryString["resource"]);

        // A new alarm name is "WakeUp_" plus a 14-digit timestamp plus a random 0–999 formatted
        // "00" (5 gives "05", 123 gives "123"). The folder is created before redirecting so the
        // redirected request finds it.
        if (string.IsNullOrEmpty(resourceName))
        {
            // add new wake up item
            resourceName = "WakeUp_" + DateTime.Now.ToString("yyyyMMddHHmmss") + new Random().Next(1000).ToString("00");
            Directory.CreateDirectory(Path.Combine(Visi2Helper.HouseBasePath, HouseBaseAccess.DIRECTORY_ASSISTANT_WAKEUP, resourceName));
            Response.Redirect("WakeUpConfig.aspx?resource=" + resourceName);
        }

        string wakeUpFolder = Path.Combine(Visi2Helper.HouseBasePath, HouseBaseAccess.DIRECTORY_ASSISTANT_WAKEUP);
        string resourcePath = Path.Combine(wakeUpFolder, resourceName);

        // The resource name comes from the URL and may contain ".." segments. Such a name is
        // refused with a 400 instead of letting hb read or write outside the wake-up folder.
        if (!IsInsideFolder(wakeUpFolder, resourcePath))
            throw new System.Web.HttpException(400, "Invalid resource");

        hb = new HouseBaseAccess(resourcePath);

        if (!IsPostBack)
        {
            #region initalize control
            Form.DefaultButton = ButtonSave.GetImageButton().UniqueID;

            // Reading with the default "no" detects a missing enable property and stores an
            // explicit False in its place.
            if (hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_ENABLE, "no").Equals("no"))
                hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_ENABLE, bool.FalseString);

            // When no name is stored (the "Name" default comes back), a German display name is
            // written so the title has text.
            if (hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_NAME, "Name").Equals("Name"))
                hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_NAME, "Aufwach-Alarm");

            int volume;
            // A missing value gives 44. An unparsable value leaves volume at 0 because TryParse
            // fails.
            int.TryParse(hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_VOLUME, "44"), out volume);
            SliderVolume.ActualVal = volume;

            // Filled only on the first request. Cancel calls it again to throw away unsaved list
            // and description edits.
            FillPropertyControl();
            #endregion
        }

        // This runs before the click handlers, so the handlers that change the time or the enable
        // state call FillTime or FillEnable themselves to show their new value.
        FillProperties();
    }

    /// <summary>
    /// Both paths are made absolute, and the folder gets exactly one trailing separator. A sibling
    /// such as "WakeUpOld" then can't pass a prefix test for "WakeUp". The length check rejects the
    /// folder itself, and the comparison ignores case. Example: folder C:\hb\WakeUp with path
    /// C:\hb\WakeUp\..\Other resolves to C:\hb\Other and returns false.
    /// </summary>
    private static bool IsInsideFolder(string folder, string path)
    {
        string fullFolder = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.Length > fullFolder.Length && fullPath.StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Each list is rebuilt from its source. The item whose value equals the stored property is
    /// marked selected.
    /// </summary>
    private void FillPropertyControl()
    {
        // contorl is hided, until the layout of settings is made
        DivSettings.Attributes["style"] = "display: none";

        TextBoxDescription.Text = hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_DESCRIPTION, string.Empty);

        ListBoxTube.Items.Clear();

        Visi2Helper visi2 = new Visi2Helper(Request);

        // Only tubes the current request is allowed to use are listed. The item value is the
        // tube's EntryName and the text is its stored name.
        foreach (HouseBaseAccess tube in Visi2Helper.GetSortedMediaTubes(false))
        {
            if (!visi2.IsMediaTubeAllowed(tube))
                continue;

            ListItem item = new ListItem();
            item.Value = tube.EntryName;
            item.Text = tube.ReadText(HouseBaseAccess.CONTROL_PROPERTY_NAME, string.Empty);

            if (hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_AUDIO_OUTPUT_DEVICE, string.Empty).Equals(tube.EntryName))
                item.Selected = true;
            ListBoxTube.Items.Add(item);
        }

        // The first item is selected before the stored snooze time is applied. A missing property
        // gives "0".
        ListBoxSnoozeTime.SelectedIndex = 0;
        ListBoxSnoozeTime.SelectedValue = hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_SNOOZE_TIME, "0");

        ListBoxRadio.Items.Clear();
        // The empty first item means "none". The Changed handlers below depend on it sitting at
        // index 0.
        ListBoxRadio.Items.Add(string.Empty);

        HouseBaseAccess[] radioChannels = visi2.GetRadioChannelHbas();

        foreach (HouseBaseAccess radio in radioChannels)
        {
            ListItem item = new ListItem();
            item.Value = radio.EntryName;
            item.Text = radio.ReadText(HouseBaseAccess.CONTROL_PROPERTY_NAME, string.Empty);

            if (hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_URL_PLAYLIST, string.Empty).Equals(radio.EntryName))
                item.Selected = true;
            ListBoxRadio.Items.Add(item);
        }

        ListBoxPlaylist.Items.Clear();
        ListBoxPlaylist.Items.Add(string.Empty);

        List<string> playlists = MediaAccess.GetMusicPlaylistsList();

        foreach (string playlist in playlists)
        {
            ListItem item = new ListItem(playlist);

            if (hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_MUSIC_PLAYLIST, string.Empty).Equals(playlist))
                item.Selected = true;
            ListBoxPlaylist.Items.Add(item);
        }

        ListBoxSound.Items.Clear();
        ListBoxSound.Items.Add(string.Empty);

        // Every file in the sound directory is offered except the sentence-sequence XML, which is
        // matched after lowercasing the name.
        string[] soundFiles = Directory.GetFiles(Path.Combine(Visi2Helper.HouseBasePath, HouseBaseAccess.DIRECTORY_SOUND));

        foreach (string soundFile in soundFiles)
        {
            string file = Path.GetFileName(soundFile);

            if (string.IsNullOrEmpty(file))
                continue;

            if (file.ToLower().Equals(FSIController.FILE_SENTENCESEQUENZ_XML))
                continue;

            ListItem item = new ListItem(file);

            if (hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_SOUND_FILE, string.Empty).Equals(file))
                item.Selected = true;
            ListBoxSound.Items.Add(item);
        }
    }

    private void FillProperties()
    {
        #region caption
        // The title falls back to the folder's EntryName when no name is stored.
        pdatitle.InnerText = hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_NAME, hb.EntryName);

        ButtonHoursPlus.Text = Visi2Helper.UrlEncode("+h");
        ButtonHoursMinus.Text = Visi2Helper.UrlEncode("-h");
        ButtonMinutesPlusPlus.Text = Visi2Helper.UrlEncode("++m");
        ButtonMinutesPlus.Text = Visi2Helper.UrlEncode("+m");
        ButtonMinutesMinusMinus.Text = Visi2Helper.UrlEncode("--m");
        ButtonMinutesMinus.Text = Visi2Helper.UrlEncode("-m");
        #endregion

        #region Days
        // Days are stored as a comma list such as "Mo,We,Fr". An empty value splits into one empty
        // string, so no day button is pressed.
        string days = hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_DAY, string.Empty);
        ArrayList arrList = new ArrayList(days.Split(','));

        // Day Buttons
        ButtonSunday.Pressed = arrList.Contains("Su");
        ButtonMonday.Pressed = arrList.Contains("Mo");
        ButtonTuesday.Pressed = arrList.Contains("Tu");
        ButtonWednesday.Pressed = arrList.Contains("We");
        ButtonThursday.Pressed = arrList.Contains("Th");
        ButtonFriday.Pressed = arrList.Contains("Fr");
        ButtonSaturday.Pressed = arrList.Contains("Sa");
        #endregion

        FillTime();
        FillEnable();
    }

    private void FillTime()
    {
        int hours;
        // The defaults are 7 and 42, giving "07:42". A value that can't be parsed shows as 00.
        int.TryParse(hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_HOUER, "7"), out hours);
        int minutes;
        int.TryParse(hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_MINUTE, "42"), out minutes);

        LabelTime.Text = hours.ToString("00") + ":" + minutes.ToString("00");
    }

    protected void ButtonDisableClicked(object sender, EventArgs e)
    {
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_ENABLE, bool.FalseString);
        FillEnable();
    }

    protected void ButtonEnableClicked(object sender, EventArgs e)
    {
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_ENABLE, bool.TrueString);
        FillEnable();
    }

    private void FillEnable()
    {
        // The two buttons always show opposite states, driven by the stored enable flag.
        ButtonEnable.Pressed = hb.ReadBooleanText(HouseBaseAccess.CONTROL_PROPERTY_ENABLE, bool.FalseString);
        ButtonEnable.UpdateImageUrl();
        ButtonDisable.Pressed = !ButtonEnable.Pressed;
        ButtonDisable.UpdateImageUrl();
    }

    /// <summary>
    /// The sender is the inner control of a day button, so its Parent is toggled. The list is then
    /// rebuilt in Sunday-to-Saturday order. For example, Monday and Friday give "Mo,Fr," and then
    /// "Mo,Fr" once the trailing comma is trimmed. No days gives an empty string.
    /// </summary>
    protected void ButtonWeekdayClicked(object sender, EventArgs e)
    {
        ((UserControls_Button)((Control)sender).Parent).Pressed = !((UserControls_Button)((Control)sender).Parent).Pressed;
        string days = string.Empty;
        days += ButtonSunday.Pressed ? "Su," : string.Empty;
        days += ButtonMonday.Pressed ? "Mo," : string.Empty;
        days += ButtonTuesday.Pressed ? "Tu," : string.Empty;
        days += ButtonWednesday.Pressed ? "We," : string.Empty;
        days += ButtonThursday.Pressed ? "Th," : string.Empty;
        days += ButtonFriday.Pressed ? "Fr," : string.Empty;
        days += ButtonSaturday.Pressed ? "Sa," : string.Empty;

        if (days.EndsWith(","))
            days = days.Substring(0, days.Length - 1);

        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_DAY, days);
    }

    protected void ButtonHoursMinusClicked(object sender, EventArgs e)
    {
        IncrementTimeFields(-1, 0);
    }

    protected void ButtonHoursPlusClicked(object sender, EventArgs e)
    {
        IncrementTimeFields(1, 0);
    }

    protected void ButtonMinutesMinusMinusClicked(object sender, EventArgs e)
    {
        IncrementTimeFields(0, -10);
    }

    protected void ButtonMinutesPlusPlusClicked(object sender, EventArgs e)
    {
        IncrementTimeFields(0, 10);
    }

    protected void ButtonMinutesPlusClicked(object sender, EventArgs e)
    {
        IncrementTimeFields(0, 1);
    }

    protected void ButtonMinutesMinusClicked(object sender, EventArgs e)
    {
        IncrementTimeFields(0, -1);
    }

    /// <summary>
    /// Hours wrap modulo 24 and minutes modulo 60 independently, with no carry between them. 07:55
    /// plus 10 minutes gives 65, which wraps to 05, so the result is 07:05. 00 minus one hour gives
    /// 23.
    /// </summary>
    private void IncrementTimeFields(int hours, int minutes)
    {
        int itemp;
        int.TryParse(hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_HOUER, "7"), out itemp);
        itemp = itemp + hours;

        for (; itemp < 0; itemp += 24) ;
        for (; itemp >= 24; itemp -= 24) ;

        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_HOUER, itemp + string.Empty);

        int im;
        int.TryParse(hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_MINUTE, "42"), out im);
        im = im + minutes;

        for (; im < 0; im += 60) ;
        for (; im >= 60; im -= 60) ;

        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_WAKEUP_MINUTE, im + string.Empty);

        FillTime();
    }

    protected void ButtonOffClicked(object sender, EventArgs e)
    {
        HouseBaseAccess hbFSI = new HouseBaseAccess(Visi2Helper.FSIReceiver);
        // The action text is the off action prefix followed by this alarm's EntryName and a colon.
        hbFSI.WriteText(FSIController.CONTROL_PROPERTY_ACTION, HouseBaseAccess.ACTION_WAKEUP_OFF + hb.EntryName + ":");
    }

    protected void ButtonSnoozeClicked(object sender, EventArgs e)
    {
        // time to snoozee
        int snoozeTime;
        // A missing snooze time defaults to 10 here, while the list box defaults to "0".
        int.TryParse(hb.ReadText(HouseBaseAccess.CONTROL_PROPERTY_SNOOZE_TIME, "10"), out snoozeTime);

        HouseBaseAccess hbFSI = new HouseBaseAccess(Visi2Helper.FSIReceiver);
        hbFSI.WriteText(FSIController.CONTROL_PROPERTY_ACTION, HouseBaseAccess.ACTION_WAKEUP_SNOOZE + hb.EntryName + ":" + snoozeTime);
    }

    protected void SliderVolumeClicked(object sender, EventArgs e)
    {
        // Volume is stored as soon as the slider raises its event, without waiting for Save.
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_VOLUME, SliderVolume.ActualVal + string.Empty);
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        #region description
        // Save stores each list's selected value, so choosing the empty "none" item stores an
        // empty string.
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_DESCRIPTION, TextBoxDescription.Text);
        #endregion

        #region Tube
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_AUDIO_OUTPUT_DEVICE, ListBoxTube.SelectedValue);
        #endregion

        #region SnoozeTime
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_SNOOZE_TIME, ListBoxSnoozeTime.SelectedValue);
        #endregion

        #region Radio
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_URL_PLAYLIST, ListBoxRadio.SelectedValue);
        #endregion

        #region Playlist
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_MUSIC_PLAYLIST, ListBoxPlaylist.SelectedValue);
        #endregion

        #region Sound
        hb.WriteText(HouseBaseAccess.CONTROL_PROPERTY_SOUND_FILE, ListBoxSound.SelectedValue);
        #endregion

        // Redirecting to the same URL reloads the page as a fresh request, so the first-load path
        // refills every control from storage.
        Response.Redirect(Request.RawUrl, true);
    }

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        try
        {
            // The whole alarm folder is removed recursively.
            Directory.Delete(hb.HauseBasePath, true);
            Response.Redirect("Overview.aspx");
        }
        catch (Exception ex)
        {
            // Single quotes are stripped from the message so it can't end the JavaScript string
            // literal early.
            ScriptManager.RegisterStartupScript(this, GetType(), "showMessage", 
                "alert('Fehler beim Löschen der Einstellungen\\n\\n" 
                + ex.Message.Replace("'", string.Empty) + "');", true);
        }
    }

    /// <summary>
    /// Radio, playlist and sound are mutually exclusive. Choosing a real item in one list resets
    /// the other two to their empty first item. Nothing is stored until Save.
    /// </summary>
    protected void ListBoxRadioChanged(object sender, EventArgs e)
    {
        if (ListBoxRadio.SelectedIndex != 0)
        {
            ListBoxSound.SelectedIndex = 0;
            ListBoxPlaylist.SelectedIndex = 0;
        }
    }

    protected void ListBoxPlaylistChanged(object sender, EventArgs e)
    {
        if (ListBoxPlaylist.SelectedIndex != 0)
        {
            ListBoxSound.SelectedIndex = 0;
            ListBoxRadio.SelectedIndex = 0;
        }
    }

    protected void ListBoxSoundChanged(object sender, EventArgs e)
    {
        if (ListBoxSound.SelectedIndex != 0)
        {
            ListBoxRadio.SelectedIndex = 0;
            ListBoxPlaylist.SelectedIndex = 0;
        }
    }

    protected void ButtonCancelClicked(object sender, EventArgs e)
    {
        // Reloads the description and lists from storage, discarding edits that have not been
        // saved.
        FillPropertyControl();
    }
}
