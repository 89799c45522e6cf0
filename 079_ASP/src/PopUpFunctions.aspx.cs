/*
 * Backs a pop-up of playback functions for one media tube named by the mediatube query value.
 * Page_Load opens the tube's house-base folder through PathInFolder and sets the random, loop and
 * pause buttons from stored flags. Each button handler then either writes a command string to the
 * tube's PlayCommand key, toggles a stored flag, or acts outside the tube by restarting the media
 * server or saving the current playlist. The handlers depend on the accessor that Page_Load
 * creates, since ASP.NET runs Page_Load before postback events.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using Resources;

public class Panels_Computer_Media_PopUpFunctions : Visi2PageBase
{
    protected System.Web.UI.HtmlControls.HtmlGenericControl popup_title;
    protected ASP.usercontrols_button_ascx ButtonOff;
    protected ASP.usercontrols_button_ascx ButtonPrev;
    protected ASP.usercontrols_button_ascx ButtonNext;
    protected ASP.usercontrols_button_ascx ButtonRewind15;
    protected ASP.usercontrols_button_ascx ButtonPause;
    protected ASP.usercontrols_button_ascx ButtonForward15;
    protected ASP.usercontrols_button_ascx ButtonSleepPlus;
    protected ASP.usercontrols_button_ascx ButtonSleepMinus;
    protected ASP.usercontrols_button_ascx ButtonSleepReset;
    protected ASP.usercontrols_button_ascx ButtonRandom;
    protected ASP.usercontrols_button_ascx ButtonLoop;
    protected ASP.usercontrols_button_ascx ButtonSaveAdHocPlaylist;
    protected ASP.usercontrols_button_ascx ButtonReset;
    protected System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    protected System.Web.UI.UpdatePanel UpdatePanelMain;
    /// <summary>
    /// Accessor for the tube folder, set in InitMediaTube on every load and shared by all handlers.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess _houseBaseAccess;

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        InitMediaTube(Request.QueryString["mediatube"]);
        
        // Confirmation of reset
        this.ButtonReset.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.MSG_CONFIRM_RESTART_MEDIA_SERVER) + "'); return false;";
    }

    private void InitMediaTube(string mediatube)
    {
        this._houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(PathInFolder(Visi2Helper.HouseBasePath + "\\Actors\\MediaTubes\\", mediatube));
        // A stored flag that fails to parse leaves the matching button in its markup state.
        bool random;
        if (bool.TryParse(_houseBaseAccess.ReadText("PlayRandom", "false"), out random))
        {
            this.ButtonRandom.Pressed = random;
        }
        bool loop;
        if (bool.TryParse(_houseBaseAccess.ReadText("PlayLoop", "false"), out loop))
        {
            this.ButtonLoop.Pressed = loop;
        }
        bool pause;
        if (bool.TryParse(_houseBaseAccess.ReadText("SoundPaused", "false"), out pause))
        {
            this.ButtonPause.Pressed = pause;
        }
    }

    /// <summary>
    /// Returns folder plus name, throwing HTTP 400 when the full path resolves outside the folder,
    /// as with a mediatube of "..\..\x"; a name that resolves to the folder itself is allowed.
    /// </summary>
    private static string PathInFolder(string folder, string name)
    {
        string path = folder + name;
        char[] separators = new char[] { System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar };
        string folderFull = System.IO.Path.GetFullPath(folder).TrimEnd(separators);
        string pathFull = System.IO.Path.GetFullPath(path).TrimEnd(separators);
        if (!string.Equals(pathFull, folderFull, StringComparison.OrdinalIgnoreCase)
            && !pathFull.StartsWith(folderFull + System.IO.Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Bad request");
        }
        return path;
    }

    protected void ButtonPrevClicked(object sender, EventArgs e)
    {
        PlayCommand("PlaylistPrev");
    }
    protected void ButtonNextClicked(object sender, EventArgs e)
    {
        PlayCommand("PlaylistNext");
    }

    /// <summary>
    /// Rewind and forward differ only in the sign of the value after the bar.
    /// </summary>
    protected void ButtonRew15Clicked(object sender, EventArgs e)
    {
        PlayCommand("Skip|-15");
    }
    protected void ButtonForward15Clicked(object sender, EventArgs e)
    {
        PlayCommand("Skip|15");
    }
    protected void ButtonPauseClicked(object sender, EventArgs e)
    {
        PlayCommand("PlayMusicPause");
        // We wait shortly to let MediaStore update the pause state
        System.Threading.Thread.Sleep(250);
        // The pause state is reread after the 250 ms wait, so the button shows the stored
        // SoundPaused value rather than assuming the toggle took effect; if that value is
        // unparseable, the button keeps its old state.
        bool pause;
        if (bool.TryParse(_houseBaseAccess.ReadText("SoundPaused", "false"), out pause))
        {
            this.ButtonPause.Pressed = pause;
        }
    }
    protected void ButtonRandomClicked(object sender, EventArgs e)
    {
        bool random;
        // bool.ToString writes "True" or "False", which bool.TryParse reads back regardless of
        // case, so repeated clicks keep alternating; an unparseable stored value makes the click
        // do nothing.
        if (bool.TryParse(_houseBaseAccess.ReadText("PlayRandom", "false"), out random))
        {
            _houseBaseAccess.WriteText("PlayRandom", (!random).ToString());
            this.ButtonRandom.Pressed = !random;
        }
    }
    protected void ButtonLoopClicked(object sender, EventArgs e)
    {
        bool loop;
        if (bool.TryParse(_houseBaseAccess.ReadText("PlayLoop", "false"), out loop))
        {
            _houseBaseAccess.WriteText("PlayLoop", (!loop).ToString());
            this.ButtonLoop.Pressed = !loop;
        }
    }

    protected void ButtonOffClicked(object sender, EventArgs e)
    {
        // Off is written before the close script is registered; that script runs only once the
        // response reaches the browser.
        PlayCommand("Off");
        ClosePopUp();
    }
    /// <summary>
    /// Closes this PopUp
    /// </summary>
    private void ClosePopUp()
    {
        // Close PopUp
        ScriptManager.RegisterStartupScript(this, this.GetType(), String.Empty, "parent.hideMainPopUp();", true);
    }
    protected void ButtonResetClicked(object sender, EventArgs e)
    {
        // We don't need to init, we only use command.
        HouseBaseData.Systems.ProcessControl.HBMediaServer hbMediaServer = new HouseBaseData.Systems.ProcessControl.HBMediaServer();
        // Setting Command on a fresh HBMediaServer is all the restart needs; the tube accessor is
        // not involved.
        hbMediaServer.Command = "Restart";
        ClosePopUp();
    }

    protected void ButtonSleepMinusClicked(object sender, EventArgs e)
    {
        // The sleep buttons send minus or plus 900, and reset sends 0.
        PlayCommand("Sleep|-900");
    }
    protected void ButtonSleepPlusClicked(object sender, EventArgs e)
    {
        PlayCommand("Sleep|900");
    }
    protected void ButtonSleepResetClicked(object sender, EventArgs e)
    {
        PlayCommand("Sleep|0");
    }
    protected void ButtonSaveAdHocPlaylistClicked(object sender, EventArgs e)
    {
        // We need to get the full path
        MediaAccess mediaAccess = (MediaAccess)Application["MediaStoreList"];
        // The timestamp suffix in the format yyyy.MM.dd_HH.mm.ss gives each save a distinct name
        // down to the second.
        string playlistName = Resource.CONFIG_MUSIC_PLAYLIST_SAVED + " " + System.DateTime.Now.ToString("yyyy.MM.dd_HH.mm.ss");
        string filenameSave = mediaAccess.GetMusicPlaylistFilename(playlistName);
        string filenameCurrent = this._houseBaseAccess.HauseBasePath + "\\PlayListSave.m3u";
        // If there is no PlayListSave.m3u in the tube folder, nothing is copied and no script is
        // registered.
        if (System.IO.File.Exists(filenameCurrent))
        {
            HouseBaseData.IOAccess.FileCopy(filenameCurrent, filenameSave, false);
            SearchPattern searchPattern = new SearchPattern(SearchByEnum.MusicPlaylist, string.Empty, playlistName);
            // The search pattern's string form is embedded in a quoted script argument, so the
            // parent page switches to the newly saved playlist.
            ScriptManager.RegisterStartupScript(this, this.GetType(), String.Empty, "parent.setNewSearchPattern('" + searchPattern + "', this);", true);
        }
    }

    private void PlayCommand(string command)
    {
        // All transport buttons funnel through this one key, and the command text, such as
        // "Skip|15", is written as is.
        _houseBaseAccess.WriteText("PlayCommand", command);
    }
}
