/*
 * Code-behind for a media-player control page that drives a player through text commands sent with
 * thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand. Transport handlers such as PREVIOUS
 * and NEXT wait and then call MedienAnzeige to reset the display image. The Mode field holds state
 * between postbacks, and client buttons can also write it; MediaEntry_Click uses it to decide what
 * an image button's CommandArgument means. Panel handlers hide the command area and load another
 * page into IFramePanel. Handlers append client calls to initScript instead of running script
 * directly.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Collections.Generic;
using System.IO;
using System.Threading;
using ComputerClasses;
using HouseBaseData;

public partial class Panels_Computer_Media_ShowMedia : System.Web.UI.Page
{

    /// <summary>
    /// The five keys 0 to 4 map to the text values -2 to 2, so key k stands for k − 2; for example,
    /// key 4 gives "2".
    /// </summary>
    protected void FillEqualizerParam()
    {
        EqualizerValues.Add(0, "-2");
        EqualizerValues.Add(1, "-1");
        EqualizerValues.Add(2, "0");
        EqualizerValues.Add(3, "1");
        EqualizerValues.Add(4, "2");
    }

    /// <summary>
    /// Sends MUTE and ends there; unlike the playlist buttons, it does not refresh the display.
    /// </summary>
    protected void ButtonMuteClicked(object o, EventArgs e)
    {
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("MUTE");
    }

    protected void ButtonOffClicked(object o, EventArgs e)
    {
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("OFF");
    }

    protected void ButtonPlaylistPrevClicked(object o, EventArgs e)
    {
        // After PREVIOUS, the request thread waits two seconds before MedienAnzeige runs, so the
        // display is rebuilt only after the player has had time to act on the command.
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("PREVIOUS");
        Thread.Sleep(2000);
        MedienAnzeige();
    }

    protected void ButtonRadioFavoritesClicked(object o, EventArgs e)
    {
        // Setting Mode to "Menu" makes the next MediaEntry_Click treat the clicked argument as
        // ZURUCK or as a subfolder name under GetPath().
        Mode.Value = "Menu";
        initScript += "altavio.CheckRadioFunction();";
    }

    /// <summary>
    /// Builds a table with two rows for each entry: the MediaEntry user control, then a row holding
    /// an hr separator. An empty list yields only the opening and closing table tags. The method
    /// always returns an empty string.
    /// </summary>
    public string ShowEntries(List<MediaEntry> buildEntries)
    {
        int cnt = 0;
        DivEntries.Controls.Add(new LiteralControl("<table>"));
        foreach (var entry in buildEntries)
        {
            DivEntries.Controls.Add(new LiteralControl("<tr>"));
            DivEntries.Controls.Add(new LiteralControl("<td>"));

            MediaEntry MediaEntryz = new MediaEntry();
            MediaEntryz = (MediaEntry)Page.LoadControl("../../../UserControls/MediaEntry.ascx");
            // The play button's argument is the entry's zero-based position, so the third entry
            // gets "2". In List mode MediaEntry_Click sends that as "PLAYLIST 2".
            MediaEntryz.ButtonPlay.CommandArgument = Convert.ToString(cnt);
            MediaEntryz.ListNo.Value = entry.Number;
            MediaEntryz.image.Src = entry.Picture;
            MediaEntryz.Title = entry.Name;
            DivEntries.Controls.Add(MediaEntryz);

            DivEntries.Controls.Add(new LiteralControl("</td>"));
            DivEntries.Controls.Add(new LiteralControl("</tr>"));
            DivEntries.Controls.Add(new LiteralControl("<tr>"));
            DivEntries.Controls.Add(new LiteralControl("<td>"));
            DivEntries.Controls.Add(new LiteralControl("<hr />"));
            DivEntries.Controls.Add(new LiteralControl("</td>"));
            DivEntries.Controls.Add(new LiteralControl("</tr>"));
            cnt = cnt + 1;
        }
        DivEntries.Controls.Add(new LiteralControl("</table>"));

        return string.Empty;
    }

    protected void SetVisibility(bool interactions, bool panel)
    {
        // AutoPostBack follows the panel flag, not the interactions flag, so it is on exactly when
        // DivPanel is shown.
        AutoPostBack.Enabled = panel;
        DivCommand.Visible = interactions;
        DivEntries.Visible = interactions;
        DivPanel.Visible = panel;
    }

    protected void ButtonRadioClicked(object o, EventArgs e)
    {
        initScript += "altavio.CheckRadioFunction();";
    }

    protected void SliderVolumeClicked(object o, EventArgs e)
    {
        // The slider's current value is appended to the command text; for example, ActualVal 40
        // sends "SETVOLUME 40".
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("SETVOLUME " + SliderVolume.ActualVal);
    }

    protected void ButtonJukeboxClicked(object o, EventArgs e)
    {
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("OPEN_JUKEBOX");
    }

    protected void ButtonMatrixClicked(object o, EventArgs e)
    {
        // Sets Mode to "Matrix" on the server. Each generated button's client click then
        // overwrites Mode with its own key and returns true so the postback still goes ahead.
        Mode.Value = "Matrix";
        foreach (KeyValuePair<string, int> pair in MatrixChannels)
        {
            DivEntries.Controls.Add(new LiteralControl(pair.Key + ": "));
            string buildCmd = "onclick=\"showAnimatedLoading(this); document.getElementById('Mode').value = '" + pair.Key + "'; return true;\"";
            // The control path is relative to this page's folder, three levels up to UserControls.
            usercontrols_button_ascx tempButton = (usercontrols_button_ascx)Page.LoadControl("../../../UserControls/Button.ascx");
            tempButton.Symbol = "tmi-single-input";
            tempButton.SimpleMode = true;
            tempButton.Opaque = "150";
            tempButton.OnClientClick = buildCmd;

            DivEntries.Controls.Add(tempButton);
            DivEntries.Controls.Add(new LiteralControl("<br />"));
        }

        // Equalizer preset buttons and the DevaultChannels call are added only while
        // IsJukeboxRunning reports true; otherwise only the matrix channel buttons appear.
        if (thisPcStatus.IsJukeboxRunning())
        {
            foreach (KeyValuePair<string, int> pair in QualizerPresetsChannels)
            {
                DivEntries.Controls.Add(new LiteralControl(pair.Key + ": "));
                string buildCmd = "onclick=\"showAnimatedLoading(this); document.getElementById('Mode').value = '" + pair.Key + "'; return true;\"";
                usercontrols_button_ascx tempButton = (usercontrols_button_ascx)Page.LoadControl("../../../UserControls/Button.ascx");
                tempButton.Symbol = "tmi-single-input";
                tempButton.SimpleMode = true;
                tempButton.Opaque = "150";
                tempButton.OnClientClick = buildCmd;
                DivEntries.Controls.Add(tempButton);
                DivEntries.Controls.Add(new LiteralControl("<br />"));
            }
            DevaultChannels();
        }
    }

    protected void ButtonRandomClicked(object o, EventArgs e)
    {
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("RANDOM");
    }

    protected void ButtonLoopClicked(object o, EventArgs e)
    {
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("LOOP");
    }

    protected void MedienAnzeige()
    {
        // ImgDisplay is cleared and then set to the STD_PICTURE resource on every call, after
        // which the player is asked for its status.
        ImgDisplay.ImageDir = String.Empty;

        
        ImgDisplay.ImageDir = Resources.Resource.STD_PICTURE;
        var mediaInterface = thisPcStatus.Instance.MediaPlayerInterface;
        var status = mediaInterface.GetMediaStatus();

    }

    /// <summary>
    /// Clears SearchPattern and Mode, shows the path in Info, and loads the folder. Mode is set to
    /// "List" so that later entry clicks become PLAYLIST commands. Item1 of the load result is not
    /// checked here; the PLAYLISTS_SHOW and Menu branches check it before they call this method.
    /// </summary>
    public string ShowMediaList(String startPath)
    {
        SearchPattern.Value = String.Empty;
        Mode.Value = String.Empty;

        Info.InnerHtml = "Path: " + startPath;
        var mediaInterface = thisPcStatus.Instance.MediaPlayerInterface;
        var MediaFolderResult = mediaInterface.LoadMedialFolder(startPath);
        Mode.Value = "List";


        ShowEntries(MediaFolderResult.Item2);

        return "";
    }

    protected void ButtonConfigClicked(object o, EventArgs e)
    {
        initScript += "return altavio.showSafeAnimatedLoading();";
        var folder = thisPcStatus.Instance.GetPath();

        SearchPattern.Value = String.Empty;
        DivCommand.Visible = false;
        // This handler and the other panel handlers give DivPanel a height of 500px and the iframe
        // 499px, so the frame fits inside the div.
        IFramePanel.Attributes["Src"] = "RadioConfig.aspx";
        DivPanel.Style.Add("width", "99.5%");
        DivPanel.Style.Add("height", "500px");
        DivPanel.Visible = true;
        IFramePanel.Attributes["style"] = "height:499px";
    }

    protected void ButtonEqualizerClicked(object o, EventArgs e)
    {
        // Unlike ButtonConfigClicked and ButtonFunctionsClicked, this handler also hides the
        // parent entries, the horizontal line and the media entries, and fills Info through the
        // Control helpers.
        initScript += "return altavio.showSafeAnimatedLoading();";

        SearchPattern.Value = String.Empty;
        ControlPanel(panel: true);
        ControlParentEntries(visible: false);
        ControlDivHorizontalLine(visible: false);
        ControlMediaEntries(visible: false);
        ControlInfo(innerHtml: Resources.Resource.CONTROL_EQUALIZER_CONFIG, visible: true);

        IFramePanel.Attributes["Src"] = "EqualizerConfig.aspx";
        DivPanel.Style.Add("width", "99.5%");
        DivPanel.Style.Add("height", "500px");
        DivPanel.Visible = true;
        IFramePanel.Attributes["style"] = "height:499px";

        DivCommand.Visible = false;
    }

    protected void ButtonFunctionsClicked(object o, EventArgs e)
    {
        initScript += "return altavio.showSafeAnimatedLoading();";

        SearchPattern.Value = String.Empty;
        DivCommand.Visible = false;
        IFramePanel.Attributes["Src"] = "Functions.aspx";
        DivPanel.Style.Add("width", "99.5%");
        DivPanel.Style.Add("height", "500px");
        DivPanel.Visible = true;
        IFramePanel.Attributes["style"] = "height:499px";
    }

    protected void ButtonPlaylistNextClicked(object o, EventArgs e)
    {
        // Matches the previous-track handler: it sends NEXT, waits two seconds, then rebuilds the
        // display.
        var data = thisPcStatus.Instance.MediaPlayerInterface.SetMediaCommand("NEXT");
        Thread.Sleep(2000);
        MedienAnzeige();
    }

    protected void ButtonJukeboxPlaylistClicked(object o, EventArgs e)
    {
        // Follows the equalizer layout but appends no loading script to initScript.
        SearchPattern.Value = String.Empty;
        ControlPanel(panel: true);
        ControlParentEntries(visible: false);
        ControlDivHorizontalLine(visible: false);
        ControlMediaEntries(visible: false);
        ControlInfo(innerHtml: Resources.Resource.CONTROL_JUKEBOX_PLAYLIST, visible: true);
        controlDivCommand(visible: false);


        IFramePanel.Attributes["Src"] = "JukeboxPlaylist.aspx";
        DivPanel.Style.Add("width", "99.5%");
        DivPanel.Style.Add("height", "500px");
        IFramePanel.Attributes["style"] = "height:499px";
        DivPanel.Visible = true;
    }

    /// <summary>
    /// Each Control helper sets one element's visibility, and ControlInfo also sets its HTML, so a
    /// handler can describe its layout with named arguments.
    /// </summary>
    protected void ControlMediaEntries(bool visible)
    {
        MediaEntries.Visible = visible;
    }

    protected void ControlInfo(string innerHtml, bool visible)
    {
        Info.InnerHtml = innerHtml;
        Info.Visible = visible;
    }

    protected void ControlDivHorizontalLine(bool visible)
    {
        DivHorizontalLine.Visible = visible;
    }

    protected void ControlParentEntries(bool visible)
    {
        ParentEntries.Visible = visible;
    }

    protected void ControlPanel(bool panel)
    {
        DivPanel.Visible = panel;
    }

    protected void controlDivCommand(bool visible)
    {
        DivCommand.Visible = visible;
    }

    protected void ButtonInputsClicked(object o, EventArgs e)
    {

        SearchPattern.Value = String.Empty;
        // MediaEntry_Click has no branch for "Inputs", so image clicks in this mode send nothing.
        Mode.Value = "Inputs";
    }

    protected void MediaEntry_Click(object sender, ImageClickEventArgs e)
    {
        // The exact-type comparison lets only a plain ImageButton through; a subclass of
        // ImageButton is ignored.
        if (sender.GetType() == typeof(ImageButton))
        {
            ImageButton imgButton = (ImageButton)sender;
            var mediaInterface = thisPcStatus.Instance.MediaPlayerInterface;

            if (Mode.Value == "List")
            {
                var status = mediaInterface.SetMediaCommand("PLAYLIST " + imgButton.CommandArgument);
            }
            else if (Mode.Value == String.Empty)
            {
                // In the empty mode the argument is the command itself. NEXT, PREV, RANDOM and
                // LOOP are sent unchanged, so this path sends PREV while ButtonPlaylistPrevClicked
                // sends PREVIOUS.
                switch (imgButton.CommandArgument)
                {
                    case "NEXT":
                    case "PREV":
                    case "RANDOM":
                    case "LOOP":
                        var datax = mediaInterface.SetMediaCommand(imgButton.CommandArgument);
                        break;
                    case "VOL_MIN":
                        // When the button shows the mute symbol, a click toggles mute and the
                        // image is set from the player's reported IsMute. Otherwise the slider
                        // drops by one step; for example, 50 with StepVal 5 sends "SETVOLUME 45".
                        if (imgButton.ImageUrl == "../Theme/Symbols/volume_mute.jpg")
                        {
                            var param = "MUTE";
                            mediaInterface.SetMediaCommand(param);
                            imgButton.ImageUrl = mediaInterface.GetStatus().Item2.IsMute ? "../Theme/Symbols/volume_sound.jpg" : "../Theme/Symbols/volume_mute.jpg";
                        }
                        else
                        {
                            SliderVolume.ActualVal = SliderVolume.ActualVal - SliderVolume.StepVal;
                            var datam = mediaInterface.SetMediaCommand("SETVOLUME " + SliderVolume.ActualVal);
                        }
                        // The volume cases wait only one second and return, skipping the shared
                        // two-second wait and MedienAnzeige.
                        Thread.Sleep(1000);
                        return;
                    case "VOL_MAX":
                        SliderVolume.ActualVal = SliderVolume.ActualVal + SliderVolume.StepVal;
                        var datav = mediaInterface.SetMediaCommand("SETVOLUME " + SliderVolume.ActualVal);
                        Thread.Sleep(1000);
                        return;
                    case "PLAYLISTS_SHOW":
                        // If the folder loads on the first try, the list is shown at once.
                        // Otherwise it asks the player to show its playlists, retries
                        // once, and shows the list only if that retry succeeds.
                        var resultz = mediaInterface.LoadMedialFolder(thisPcStatus.Instance.GetPath());
                        if (resultz.Item1 != Status.OK)
                        {
                            var dataa = mediaInterface.SetMediaCommand("PLAYLISTS_SHOW");
                            resultz = mediaInterface.LoadMedialFolder(thisPcStatus.Instance.GetPath());
                            if (resultz.Item1 != Status.OK)
                                return;
                        }
                        ShowMediaList(thisPcStatus.Instance.GetPath());
                        return;
                    // TRACK_SHOW sends its own name and breaks, so it falls through to the shared
                    // wait and refresh.
                    case "TRACK_SHOW":
                        var datal = mediaInterface.SetMediaCommand(imgButton.CommandArgument);

                        break;
                    case "SEARCH_INLIST":
                        // Unlike PLAYLISTS_SHOW, this case shows the list without first checking
                        // the folder load status.
                        ShowMediaList(thisPcStatus.Instance.GetPath());
                        return;
                    default:
                        var data = mediaInterface.SetMediaCommand(imgButton.CommandArgument);
                        break;
                }
                // This wait and refresh run after NEXT, PREV, RANDOM, LOOP, TRACK_SHOW and the
                // default case.
                Thread.Sleep(2000);
                MedienAnzeige();
            }
            else if (Mode.Value == "Menu")
            {
                // ZURUCK leaves menu mode by clearing Mode and then refreshes the display.
                if (imgButton.CommandArgument == "ZURUCK")
                {
                    Mode.Value = String.Empty;
                    MedienAnzeige();
                }
                else
                {
                    // Opens GetPath() plus "/" plus the argument. On OK, ShowMediaList loads that
                    // folder again and switches Mode to "List". On failure the folder is requested
                    // a second time, then the display refreshes while Mode stays "Menu".
                    var result = mediaInterface.LoadMedialFolder(thisPcStatus.Instance.GetPath() + "/" + imgButton.CommandArgument);
                    if (result.Item1 == Status.OK)
                    {
                        ShowMediaList(thisPcStatus.Instance.GetPath() + "/" + imgButton.CommandArgument);
                        return;
                    }
                    else
                    {
                        var data = mediaInterface.LoadMedialFolder(thisPcStatus.Instance.GetPath() + "/" + imgButton.CommandArgument);
                    }
                    Thread.Sleep(2000);
                    MedienAnzeige();
                }
            }
            else if (Mode.Value == "Matrix")
            {
                // On the mute symbol, ALL_MUTE sends MUTE and any other argument sends UNMUTE. The
                // image is then chosen from the player's reported IsMute.
                if (imgButton.ImageUrl == "../Theme/Symbols/volume_mute.jpg")
                {
                    var param = imgButton.CommandArgument == "ALL_MUTE" ? "MUTE" : "UNMUTE";
                    mediaInterface.SetMediaCommand(param);
                    imgButton.ImageUrl = thisPcStatus.Instance.MediaPlayerInterface.GetStatus().Item2.IsMute ? "../Theme/Symbols/volume_sound.jpg" : "../Theme/Symbols/volume_mute.jpg";
                    return;
                }
                else
                {
                    string channel;
                    // The argument is tested in order: a key in _channelsDic, an equalizer preset,
                    // a player input, a matrix input. The first match returns. Of these four
                    // checks, only the preset match issues a command here, through
                    // JukeboxSetChannel with false.
                    if (_channelsDic.TryGetValue(imgButton.CommandArgument, out channel))
                    {
                        return;
                    }

                    if (IsPlayerQualizerPresetsChannels(imgButton.CommandArgument))
                    {
                        MedialBasePlugin.MediaInterface.JukeboxSetChannel(imgButton.CommandArgument, false);
                        return;
                    }

                    if (IsPlayerInput(imgButton.CommandArgument))
                    {
                        return;
                    }

                    if (IsPlayerMatrixInput(imgButton.CommandArgument))
                    {
                        return;
                    }
                }
            }
        }
    }

    // eingehende usercontrol events, AniamtedLoading ausblenden
    protected void imgDisplay_refreshed(object o, EventArgs e)
    {
        // Appends the client call so it runs with the page's init script after this postback.
        initScript += "hideAnimatedLoading();";
    }

    protected void bpmPopUp_reloaded(object o, EventArgs e)
    {
        // Uses jQuery to write the client value altavio.mediaBpmValue into the element with id
        // bpmValue.
        initScript += "$('#bpmValue').html(altavio.mediaBpmValue);";
    }
}
