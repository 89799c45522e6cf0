/*
 * Code-behind for a media control page serving one house, which the query value QoH names. Each
 * request validates the house, applies the PDA layout if asked, restores the search pattern and
 * mode from cookies, and reads the house's state values (volume, mute, random, loop) through
 * HouseBaseAccess. It then refreshes the Application-wide music and radio lists and rebuilds the
 * entry controls for the current mode. Last, it finds the clicked entry by the MediaEntryId
 * request parameter and acts on the hidden Command field. Playback goes through a fresh
 * MediaAccess bound to the house, while searches use the shared Application instance and its
 * result cache. Menus and pop-ups are opened by registering client startup scripts on
 * UpdatePanelMain.
 */
using System;
using System.Collections;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

using System.Xml.XPath;

using System.IO;
using InterfacesAndClasses;

using Anthem = System.Web.UI;

public partial class Panels_Computer_Media_ShowMedia : Visi2PageBase
{
    /// <summary>
    /// Placeholder until initFileSystemAccess replaces it with an accessor for the house directory.
    /// Button handlers run after Page_Load, so they always see the house-bound instance.
    /// </summary>
    private HouseBaseAccess eCommand = new HouseBaseAccess();
    /// <summary>
    /// Set in initMusicAndRadioLists to the instance stored in Application. It is shared by all
    /// requests and used only for searches in FillEntriesBySearchPattern.
    /// </summary>
    private MediaAccess mMediaAccess = null;
    private Visi2Helper mVisi2Helper = null;

    /// <summary>
    /// Static, so one value is shared by every request and page instance. initParameters overwrites
    /// it on each load, and the value is then pushed into the shared MediaAccess as
    /// PanelMaxEntries.
    /// </summary>
    public static int _maxEntries = 60;

    /// <summary>
    /// Entry width in pixels. It is passed to every entry's Populate call and to the client menu
    /// scripts.
    /// </summary>
    private int width = 258;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Pulls the house from the query string. The value must be one plain directory-name
        // segment that exists under HouseBasePath before anything else reads or writes under it.
        Visi2Helper.SetLastAccessed(Page, Session);

        // security checks
        string house = Request.QueryString["QoH"];

        // An empty or missing QoH passes isPlainDirectoryName, so the existence test then runs on
        // HouseBasePath followed by a backslash.
        if (!isPlainDirectoryName(house) || !Directory.Exists(Visi2Helper.HouseBasePath + @"\" + house))
        { // invalid house
            throw new Exception("Invalid house '" + house + "'");
        }

        // Rights are checked for the named house before any house state is read or any command is
        // handled.
        SecurityHelper.CheckRight("ViewMedia", house);

        mVisi2Helper = new Visi2Helper(Request);

        bool isPdaMode;
        // Only a value that Boolean.TryParse accepts and that parses to true, such as "true" or
        // "True", turns on PDA mode. A value like "1" fails to parse and leaves the page in normal
        // mode.
        if (!string.IsNullOrEmpty(Request.QueryString["isPdaMode"]) && Boolean.TryParse(Request.QueryString["isPdaMode"], out isPdaMode) && isPdaMode != false)
        {
            setStyleForPdaMode();
        }
        else
        {
            // The hidden field carries the mode to later code in this request, such as
            // initFileSystemAccess, playInputEntry and the pop-up handlers, which all test for
            // "1".
            IsPdaMode.Value = "0";
        }

        if (!SecurityHelper.HasRight("MediaConfig", null) && !SecurityHelper.HasRight("MediaAccessRights", null) && !SecurityHelper.HasRight("ChooseVisualization", null))
        {
            ButtonConfig.GetImageButton().Attributes["style"] = "display: none";
        }
        else
        {
            ButtonTODO3.GetImageButton().Attributes["style"] = "display: none";
        }

        // On the first load the pattern comes back from the cookie. On postbacks any non-empty
        // pattern is written to the cookie, so the next first load restores the last search.
        if (!Page.IsPostBack)
        {
            string searchPatternFromCookie = Visi2Helper.ReadCookie(Request, "MediaSearchPattern");
            if (!string.IsNullOrEmpty(searchPatternFromCookie))
            {
                // taken over from the cookie value
                SearchPattern.Value = Visi2Helper.UrlDecode(searchPatternFromCookie);
            }
        }
        else
        {
            if (!string.IsNullOrEmpty(SearchPattern.Value))
            {
                Visi2Helper.WriteCookie(Response, "MediaSearchPattern", Visi2Helper.UrlEncode(SearchPattern.Value));
            }
        }

        // The order matters. initFileSystemAccess replaces eCommand, which initItems then reads
        // for the "State" default mode. The entry controls must also be rebuilt by initItems
        // before findMediaEntry can look up the clicked one.
        initParameters();
        initFileSystemAccess(house);
        initMusicAndRadioLists();
        initItems();
        // Called again because initItems runs updateModeButtons before it resolves an empty Mode
        // from the cookie or state. This second call makes the pressed buttons match the mode that
        // was finally chosen.
        updateModeButtons();

        // The dynamic entry controls were just recreated, so the posted MediaEntryId can be
        // matched against their Metadata. No match or no id skips all command handling.
        UserControls_MediaEntry clickedEntry = findMediaEntry(Page.Request.Params.Get("MediaEntryId"));
        if (clickedEntry != null)
        {
            if (Command.Value == "play")
            {
                // A plain "play" covers the radio and music kinds, while Matrix entries toggle the
                // matrix state instead. Other types, such as RadioFavorite, do nothing here.
                if (clickedEntry.MediaType == MediaType.Radio
                    || clickedEntry.MediaType == MediaType.Music
                    || clickedEntry.MediaType == MediaType.MusicAlbum
                    || clickedEntry.MediaType == MediaType.MusicFolder
                    || clickedEntry.MediaType == MediaType.Playlist)
                {
                    playEntry(clickedEntry);
                }
                else if (clickedEntry.MediaType == MediaType.Matrix)
                {
                    matrixEntryOnClick(clickedEntry);
                }
            }
            else if (Command.Value == "menu")
            {
                int posX = 0;
                if (!string.IsNullOrEmpty(PosX.Value))
                {
                    // The client position is rounded up, then shifted and made non-negative. For
                    // example, PosX "100.3" gives 101 - 6 = 95, while "2" gives 2 - 6 = -4 and
                    // then 4. PosY works the same way with an offset of 11.
                    posX = Convert.ToInt32(Math.Ceiling(Convert.ToDouble(PosX.Value)));
                }
                posX -= 6;
                posX = Math.Abs(posX);

                int posY = 0;
                if (!string.IsNullOrEmpty(PosY.Value))
                {
                    posY = Convert.ToInt32(Math.Ceiling(Convert.ToDouble(PosY.Value)));
                }
                posY -= 11;
                posY = Math.Abs(posY);

                // The menu is made 20 pixels wider than the entry it opens from.
                int menuWidth = clickedEntry.Width + 20;
                string script1 = string.Empty;

                // Metadata and the search pattern are encoded as JavaScript strings because they
                // are inserted between single quotes in the generated call.
                string jsMetadata = HttpUtility.JavaScriptStringEncode(clickedEntry.Metadata);
                string jsSearchPattern = HttpUtility.JavaScriptStringEncode(SearchPattern.Value);

                if (clickedEntry.MediaType == MediaType.Radio)
                {
                    script1 = @"(function() { showRadioEntryMenu( '" + jsMetadata + @"', '" + jsSearchPattern + @"', " + width + ", " + menuWidth + ", " + posX + ", " + posY + @" ) })();";
                }
                else if (clickedEntry.MediaType == MediaType.Music || clickedEntry.MediaType == MediaType.MusicAlbum || clickedEntry.MediaType == MediaType.MusicFolder)
                {
                    // Albums and folders open the menu in "folder" mode, and single titles open it
                    // in "title" mode.
                    string xKind = (clickedEntry.MediaType == MediaType.MusicAlbum || clickedEntry.MediaType == MediaType.MusicFolder) ? "folder" : "title";
                    script1 = @"(function() { showMusicEntryMenu( '" + jsMetadata + @"', '" + jsSearchPattern + @"', " + width + ", " + menuWidth + ", '" + xKind + "', " + posX + ", " + posY + @" ) })();";
                }
                else if (clickedEntry.MediaType == MediaType.Playlist || clickedEntry.MediaType == MediaType.RadioFavorite)
                {
                    script1 = @"(function() { showPlaylistEntryMenu( " + Request.QueryString["QoH"] + @", '" + jsMetadata + @"', '" + jsSearchPattern + @"', " + width + ", " + menuWidth + ", " + posX + ", " + posY + @" ) })();";
                }
                else if (clickedEntry.MediaType == MediaType.Matrix)
                {
                    script1 = @"(function() { showMatrixEntryMenu( '" + jsMetadata + @"', " + width + ", " + menuWidth + ", " + posX + ", " + posY + @" ) })();";
                }

                // The startup script runs after the partial update of UpdatePanelMain. The key
                // "pmtf" is shared with the pop-up handlers, and within one request only the first
                // registration under a given type and key is emitted.
                Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "pmtf", script1, true);
            }
            else if (Command.Value == "playplus")
            {
                // "playplus" handles the music kinds and playlists but never radio or matrix
                // entries.
                if (clickedEntry.MediaType == MediaType.Music
                    || clickedEntry.MediaType == MediaType.MusicAlbum
                    || clickedEntry.MediaType == MediaType.MusicFolder
                    || clickedEntry.MediaType == MediaType.Playlist)
                {
                    playPlusEntry(clickedEntry);
                }
            }
            else if (Command.Value == "input")
            {
                playInputEntry(clickedEntry);
            }
            else if (Command.Value == "matrix")
            {
                matrixEntryOnClick(clickedEntry);
            }
            else if (Command.Value.StartsWith("newlist"))
            {
                // Command has the form "newlist|Name", and everything after the first bar is the
                // name: "newlist|Rock" gives "Rock". With no bar, IndexOf returns -1, so the whole
                // command string is used as the name.
                NewListClicked(Command.Value.Substring(Command.Value.IndexOf("|") + 1));
            }
        }

        // Hides the loading animation and re-enables the auto-postback control at the end of every
        // request, whichever command ran.
        DivAnimatedLoading.Attributes["style"] = "display: none";
        AutoPostBack.Enabled = false;
        AutoPostBack.Enabled = true;
    }

    private MediaAccess getMediaAccess()
    {
        // The page's own, not the instance in Application["MediaAccessInstance"]: every request shares
        // that one, so a tube set on it may be another request's by the time a command is written.
        MediaAccess mediaAccess = new MediaAccess();
        mediaAccess.HouseBaseAccessMediaTube = eCommand;
        return mediaAccess;
    }

    /// <summary>
    /// Accepts null or empty as a pass. Otherwise it rejects "." and "..", and any name containing
    /// a character from Path.GetInvalidFileNameChars, which includes the path separators.
    /// </summary>
    private static bool isPlainDirectoryName(string name)
    {
        if (string.IsNullOrEmpty(name))
        {
            return true;
        }

        return name != "." && name != ".." && name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0;
    }

    private void setStyleForPdaMode()
    {
        IsPdaMode.Value = "1";

        width = 258;

        ImgDisplay.Width = 280;
        ImgDisplay.Height = 40;
        DivDisplay.Attributes["style"] = "height:12px";

        SliderVolume.Width = 211;

        ButtonLoop.GetImageButton().Attributes["style"] = "display: none";
        ButtonRandom.GetImageButton().Attributes["style"] = "display: none";

        ButtonMatrix.GetImageButton().Attributes["style"] = "display: none";
        ButtonTODO1.GetImageButton().Attributes["style"] = "display: none";
        ButtonTODO2.GetImageButton().Attributes["style"] = "display: none";
        ButtonTODO3.GetImageButton().Attributes["style"] = "display: none";

        ButtonConfig.GetImageButton().Attributes["style"] = "display: none";

        DivCommand.Attributes["style"] = "float: left; width: 46px";

        DivEntries.Attributes["style"] = "text-align: center; width: 215px; vertical-align: top";
    }

    /// <summary>
    /// Maps a "play" click to an action by entry type. Radio plays the station, and a music title
    /// plays directly. A folder or album replaces the "Default" playlist with its titles and calls
    /// PlayPlaylist, and a playlist entry plays the list named by its search keyword. Other types
    /// fall through and do nothing.
    /// </summary>
    private void playEntry(UserControls_MediaEntry me)
    {
        if (me == null)
        {
            return;
        }

        switch (me.MediaType)
        {
            case MediaType.Radio:
                favoritesEntryOnClick(me);
                break;

            case MediaType.Music:
                jukeboxEntryOnClick(me);
                break;

            case MediaType.MusicFolder:
            case MediaType.MusicAlbum:
                playlistEntryOnClickForPlayPlus(me);
                break;

            case MediaType.Playlist:
                jukeboxPlaylistEntryOnClick(me);
                break;
        }
    }

    /// <summary>
    /// The "playplus" variant of playEntry. A single title replaces "Default" with just that title,
    /// and folders and albums refill "Default" from their search pattern. Both then call
    /// PlayPlusPlaylist, and a playlist entry calls PlayPlusPlaylist on its own keyword.
    /// </summary>
    private void playPlusEntry(UserControls_MediaEntry me)
    {
        if (me == null)
        {
            return;
        }

        switch (me.MediaType)
        {
            case MediaType.Music:
                playlistEntryOnClickForPlay(me);
                break;

            case MediaType.MusicFolder:
            case MediaType.MusicAlbum:
                playlistEntryOnClickForPlayPlusPlus(me);
                break;

            case MediaType.Playlist:
                jukeboxPlaylistEntryOnClickForPlay(me);
                break;
        }
    }

    /// <summary>
    /// If the stored MaxEntries parameter is not an integer, _maxEntries keeps its previous value.
    /// That is 60 on the first request of the application, or whatever an earlier request set.
    /// </summary>
    private void initParameters()
    {
        int iMaxEntries;

        if (Int32.TryParse(
            mVisi2Helper.GetPanelParameter("MaxEntries", "40"), out iMaxEntries))
        {
            _maxEntries = iMaxEntries;
        }

        // evaluate searchpattern from menu panel params
        if (!string.IsNullOrEmpty(SearchPattern.Value))
        {
            // when user clicked on radio favorite or playlist then store it in panel-parameters
            SearchPattern TsSearchPattern = new SearchPattern(SearchPattern.Value);

            // Remembers the last opened radio favorite or playlist as panel parameters.
            // ButtonRadioFavoritesClicked reads "Favorite" back to reopen the same favorite. An
            // empty keyword, which means the list of all favorites or playlists, is not stored.
            if (
                TsSearchPattern.SearchBy == SearchByEnum.RadioFavorite
                && !string.IsNullOrEmpty(TsSearchPattern.SearchKeyword)
                )
            {
                mVisi2Helper.SetPanelParameter("Favorite", TsSearchPattern.SearchKeyword);
            }

            if (
                TsSearchPattern.SearchBy == SearchByEnum.FilterInAddInfo
                && !string.IsNullOrEmpty(TsSearchPattern.SearchKeyword)
                )
            {
                mVisi2Helper.SetPanelParameter("Playlist", TsSearchPattern.SearchKeyword);
            }
        }
    }

    private void initFileSystemAccess(string house)
    {
        // Rebinds eCommand to the house directory. From here on every ReadText and WriteText,
        // including those in the button handlers, reads and writes that house's state values.
        string lHouseBasePath = Visi2Helper.HouseBasePath + @"\" + house;
        eCommand = new HouseBaseAccess(lHouseBasePath);

        // The display image has three choices: the PDA image if in PDA mode and present, else the
        // normal input image, else Blank.png. The file test uses the filesystem path, but the
        // image source is a relative URL built from EntryName.
        if (IsPdaMode.Value == "1" && File.Exists(eCommand.HauseBasePath + @"\DisplayPdaInput.png"))
        {
            ImgDisplay.Source = @"../media/icons/128x17_Logo/" +
                    eCommand.EntryName + @"/DisplayPdaInput.png";
        }
        else if (File.Exists(eCommand.HauseBasePath + @"\DisplayInput.png"))
        {
            ImgDisplay.Source = @"../media/icons/128x17_Logo/" +
                    eCommand.EntryName + @"/DisplayInput.png";
        }
        else
        {
            ImgDisplay.Source = @"../media/icons/128x17_Logo/" +
                    eCommand.EntryName + @"/Blank.png";
        }

        int iVolume;
        // Each state value falls back to a default when missing, such as volume 50 and mute 0. A
        // value that fails to parse leaves the control as it was instead of throwing.
        if (Int32.TryParse(eCommand.ReadText(@"Volume", "50"), out iVolume))
        {
            SliderVolume.ActualVal = (double)iVolume;
        }

        if (Int32.TryParse(eCommand.ReadText(@"Mute", "0"), out iVolume))
        {
            // Any mute value above zero counts as muted.
            ButtonMute.Pressed = (iVolume > 0);
        }

        bool xRandom;
        if (Boolean.TryParse(eCommand.ReadText(@"Random", "false"), out xRandom))
        {
            ButtonRandom.Pressed = xRandom;
        }

        bool xLoop;
        if (Boolean.TryParse(eCommand.ReadText(@"Loop", "false"), out xLoop))
        {
            ButtonLoop.Pressed = xLoop;
        }
    }

    private void initMusicAndRadioLists()
    {
        // The shared MediaAccess must be put into Application before this page runs, or every
        // request fails here.
        if (Application["MediaAccessInstance"] == null)
        {
            throw new ApplicationException("Application['MediaAccessInstance'] is null");
        }

        mMediaAccess = (MediaAccess)Application["MediaAccessInstance"];

        // Written on the shared instance, so the last request to set it decides the limit for all.
        mMediaAccess.PanelMaxEntries = _maxEntries;

        // reimport the lists if their modification dates have changed
        // check only whenever user enters pages
        if (!Page.IsPostBack &&
            (string)Application["MusicListModificationDate"] != MediaAccess.GetModificationDatesOfMusicLists())
        {
            mMediaAccess.InitMusicList();
            Application["MusicListModificationDate"] = MediaAccess.GetModificationDatesOfMusicLists();

            // reinit search-result-caching
            Application["SearchResultCaching"] = new System.Collections.Hashtable();
        }

        if (!Page.IsPostBack &&
            (string)Application["RadioListModificationDate"] != MediaAccess.GetModificationDatesOfRadioLists())
        {
            mMediaAccess.InitRadioList();
            Application["RadioListModificationDate"] = MediaAccess.GetModificationDatesOfRadioLists();
        }
    }

    /// <summary>
    /// Rebuilds the entry controls from scratch on every call. The Page_Load call and the
    /// SwitchToMode call both start by clearing the three containers, so entries never pile up. An
    /// unknown Mode value leaves both lists empty.
    /// </summary>
    private void initItems()
    {
        updateModeButtons();

        DivPanel.Attributes["style"] = "display:none";
        IFramePanel.Attributes["style"] = "display:block";

        Info.Controls.Clear();
        ParentEntries.Controls.Clear();
        MediaEntries.Controls.Clear();

        // An empty Mode is resolved in order: the MediaMode cookie, then "Radio" if the house
        // State value is "Off", otherwise "Inputs".
        if (string.IsNullOrEmpty(Mode.Value))
        {
            string lCurrentMode = Visi2Helper.ReadCookie(Request, "MediaMode");
            if (!string.IsNullOrEmpty(lCurrentMode))
            {
                Mode.Value = lCurrentMode;
            }
            else if (eCommand.ReadText(@"State", string.Empty) == "Off")
            {
                Mode.Value = "Radio";
            }
            else
            {
                Mode.Value = "Inputs";
            }
        }

        switch (Mode.Value)
        {
            case "Radio":
                initRadioEntries();
                break;

            case "Favorites":
                initFavoritesEntries();
                break;

            case "Jukebox":
                initJukeboxEntries();
                break;

            case "Playlists":
                initPlaylistsEntries();
                break;

            case "Inputs":
                initInputEntries();
                break;

            case "Matrix":
                initMatrixEntries();
                break;
        }

        // The dividing line is shown only when both the parent list and the media list have
        // entries. In Inputs and Matrix mode only ParentEntries is filled, so the line stays
        // hidden.
        if (ParentEntries.Controls.Count == 0 || MediaEntries.Controls.Count == 0)
        {
            DivHorizontalLine.Attributes["style"] = "display: none";
        }
        else
        {
            DivHorizontalLine.Attributes["style"] = "width: 100%; height: 3px; background-color: #ffffff; margin-top: 2px";
        }
    }

    protected void SliderVolumeClicked(object sender, EventArgs e)
    {
        // Writes the slider value into the house's "Volume" state through the default
        // double-to-string conversion.
        eCommand.WriteText(@"Volume", @"" + SliderVolume.ActualVal);
    }

    protected void ButtonMuteClicked(object sender, EventArgs e)
    {
        // Toggles mute: a stored 0 becomes "1", and any other number, such as 3, becomes "0". If
        // the stored value is not a number, nothing is written and the button is left unchanged.
        int iVolume;
        if (Int32.TryParse(eCommand.ReadText(@"Mute", "0"), out iVolume))
        {
            string iNewValue = "0";
            if (iVolume == 0)
            {
                iNewValue = "1";
            }

            eCommand.WriteText(@"Mute", iNewValue);
            ButtonMute.Pressed = (iNewValue != "0");
        }
    }

    protected void ButtonConfigClicked(object sender, EventArgs e)
    {
        // Pop-up position in pixels for PDA and normal layout. The config and functions pop-ups
        // share the same coordinates, while the equalizer opens further left.
        int xx = IsPdaMode.Value == "1" ? 55 : 420;
        int yy = IsPdaMode.Value == "1" ? 210 : 195;

        // the height param is not needed; the browser window will be resized after loading contents on client side
        string script1 = @"(function() { showPopUpPanel(" + Request.QueryString["QoH"] + @", '../Media/ConfigMediaList.aspx', " + xx + ", " + yy + @") })();";

        Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "pmtf", script1, true);
    }

    protected void ButtonEqualizerClicked(object sender, EventArgs e)
    {
        int xx = IsPdaMode.Value == "1" ? 0 : 310;
        int yy = IsPdaMode.Value == "1" ? 210 : 195;

        // the height param is not needed; the browser window will be resized after loading contents on client side
        string script1 = @"(function() { showPopUpPanel(" + Request.QueryString["QoH"] + @", '../Media/Equalizer.aspx', " + xx + ", " + yy + @") })();";

        Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "pmtf", script1, true);
    }

    protected void ButtonFunctionsClicked(object sender, EventArgs e)
    {
        int xx = IsPdaMode.Value == "1" ? 55 : 420;
        int yy = IsPdaMode.Value == "1" ? 210 : 195;

        // the height param is not needed; the browser window will be resized after loading contents on client side
        string script1 = @"(function() { showPopUpPanel(" + Request.QueryString["QoH"] + @", '../Media/Functions.aspx', " + xx + ", " + yy + @") })();";

        Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "pmtf", script1, true);
    }

    protected void ButtonPlaylistPrevClicked(object sender, EventArgs e)
    {
        // Each click gets its own MediaAccess bound to this house's eCommand, so the command goes
        // to this house.
        getMediaAccess().PlaylistPrev();
    }

    protected void ButtonPlaylistNextClicked(object sender, EventArgs e)
    {
        getMediaAccess().PlaylistNext();
    }

    protected void ButtonRandomClicked(object sender, EventArgs e)
    {
        bool bRandom;
        // Writing "" + !bRandom stores "True" or "False". Boolean.TryParse reads these back
        // without regard to case, so the toggle round-trips. An unparseable stored value makes the
        // click do nothing.
        if (Boolean.TryParse(eCommand.ReadText(@"Random", "false"), out bRandom))
        {
            eCommand.WriteText(@"Random", "" + !bRandom);
            ButtonRandom.Pressed = !bRandom;
        }
    }

    protected void ButtonLoopClicked(object sender, EventArgs e)
    {
        bool bLoop;
        if (Boolean.TryParse(eCommand.ReadText(@"Loop", "false"), out bLoop))
        {
            eCommand.WriteText(@"Loop", "" + !bLoop);
            ButtonLoop.Pressed = !bLoop;
        }
    }

    protected void ButtonRadioClicked(object sender, EventArgs e)
    {
        SwitchToMode("Radio", string.Empty);
    }

    protected void ButtonRadioFavoritesClicked(object sender, EventArgs e)
    {
        // Favorites open in "Radio" mode with a favorites filter. The pattern gets a keyword only
        // if the last remembered favorite still has a file, so a deleted favorite falls back to
        // the list of all favorites.
        SearchPattern nSearchPattern = new SearchPattern("media,,filterInAddInfo,,IsRadioFavorite");

        string xFavoriteName = mVisi2Helper.GetPanelParameter("Favorite", string.Empty);
        if (!string.IsNullOrEmpty(xFavoriteName)
            && File.Exists(getMediaAccess().GetRadioFavoriteFilename(xFavoriteName)))
        {
            nSearchPattern.SearchKeyword = xFavoriteName;
        }

        SwitchToMode("Radio", nSearchPattern.ToString());
    }

    protected void ButtonJukeboxClicked(object sender, EventArgs e)
    {
        SwitchToMode("Jukebox", string.Empty);
    }

    protected void ButtonJukeboxPlaylistClicked(object sender, EventArgs e)
    {
        // Playlists are shown through Jukebox mode with a playlist filter, not through the
        // "Playlists" mode.
        SearchPattern nSearchPattern = new SearchPattern("media,,filterInAddInfo,,IsPlaylist");

        SwitchToMode("Jukebox", nSearchPattern.ToString());
    }

    protected void ButtonInputsClicked(object sender, EventArgs e)
    {
        // Sets the ShowAVPower cookie to "ONLY-FAVORITES" before the page switches to Inputs mode.
        Visi2Helper.WriteCookie(Response, "ShowAVPower", "ONLY-FAVORITES");
        SwitchToMode("Inputs", string.Empty);
    }

    protected void ButtonMatrixClicked(object sender, EventArgs e)
    {
        SwitchToMode("Matrix", string.Empty);
    }

    /// <summary>
    /// Mode and pattern are set before initItems so the rebuild shows the new mode. Handlers run
    /// after Page_Load, so this replaces the list Page_Load built for the old mode. The pattern
    /// cookie is cleared so a later first load does not bring back the previous search.
    /// </summary>
    private void SwitchToMode(string pMode, string pSearchPattern)
    {
        Mode.Value = pMode;
        SearchPattern.Value = pSearchPattern;
        initItems();
        Visi2Helper.WriteCookie(Response, "MediaMode", pMode);
        Visi2Helper.WriteCookie(Response, "MediaSearchPattern", string.Empty);
    }

    private void initRadioEntries()
    {
        setItemAccordingToSearchPattern(this.SearchPattern.Value);
    }

    private void setItemAccordingToSearchPattern(string e)
    {
        // Radio mode with no pattern shows all radio entries. The pattern is HTML-decoded before
        // use because the hidden field value may hold HTML entities.
        if (string.IsNullOrEmpty(e))
        {
            e = @"media,,equals,,RADIO";
        }

        e = HttpUtility.HtmlDecode(e);
        FillEntriesBySearchPattern(e);
    }

    protected void ButtonOffClicked(object sender, EventArgs e)
    {
        // Sends the off command through a MediaAccess bound to this house.
        getMediaAccess().PlayCommand("MEDIA:OFF");
    }

    private void favoritesEntryOnClick(UserControls_MediaEntry me)
    {
        // For radio entries Metadata holds the station id. The station plays only if the id is
        // found, but the entry is repopulated either way. Afterwards the client shows the panel
        // again through the "hidepf" script.
        RadioEntry e = getMediaAccess().GetRadioEntryById(me.Metadata);
        if (e != null)
        {
            getMediaAccess().PlayRadioStation(e);
        }

        me.Populate(getMediaAccess(), e);
        Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "hidepf", @"showPanelFromTube()", true);
    }

    private void initFavoritesEntries()
    {
        string lSearchPattern = this.SearchPattern.Value;

        if (string.IsNullOrEmpty(lSearchPattern))
        {
            lSearchPattern = @"media,,filterInAddInfo,,IsRadioFavorite";
        }

        lSearchPattern = HttpUtility.HtmlDecode(lSearchPattern);
        FillEntriesBySearchPattern(lSearchPattern);

        SearchPattern lpSearchPattern = new SearchPattern(lSearchPattern);

        // The "new favorite" entry is added only when the list of all favorites is shown (no
        // keyword) and the user holds StoreRadioFavorite. Its click opens a client name prompt
        // with the marker "|newRadioFavorite".
        if (string.IsNullOrEmpty(lpSearchPattern.SearchKeyword) && SecurityHelper.HasRight("StoreRadioFavorite", null))
        {
            // add a radio-favorite
            UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
            newEntry.SymbolPath = @"~/Media/icons/distinct/new_playlist_symbol.png";
            newEntry.Title = "neues Radio-Favorit";
            newEntry.Color = @"#e0e0c0";
            newEntry.Metadata = "|newRadioFavorite";
            newEntry.OnClick = "showSetItemNamePopUp( '" + newEntry.Metadata + @"' )";
            MediaEntries.Controls.Add(newEntry);
        }
    }

    /// <summary>
    /// Creates a playlist when the current pattern filters on added info, or a radio favorite when
    /// it searches by radio favorite. Any other SearchBy creates nothing, but the panel is still
    /// shown again.
    /// </summary>
    protected void NewListClicked(String name)
    {
        SearchPattern lpSearchPattern = new SearchPattern(this.SearchPattern.Value);

        if (lpSearchPattern.SearchBy == SearchByEnum.FilterInAddInfo)
        {
            getMediaAccess().CreateNewPlaylist(name);
        }
        else if (lpSearchPattern.SearchBy == SearchByEnum.RadioFavorite)
        {
            getMediaAccess().CreateNewRadioFavorite(name);
        }

        Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "hidepf", @"showPanelFromTube()", true);
    }

    private void jukeboxEntryOnClick(UserControls_MediaEntry me)
    {
        // For music titles Metadata is the Base64-encoded file name. The title is played only if
        // the file is in the music list.
        MusicEntry e = getMediaAccess().GetMusicEntryByFilename(Visi2Helper.Base64Decode(me.Metadata));
        if (e != null)
        {
            getMediaAccess().PlayMusicEntry(e);
        }
    }

    private void playlistEntryOnClickForPlay(UserControls_MediaEntry me)
    {
        MusicEntry e = getMediaAccess().GetMusicEntryByFilename(Visi2Helper.Base64Decode(me.Metadata));
        if (e != null)
        {
            // Empties the "Default" playlist, adds this one title and starts it with
            // PlayPlusPlaylist. This runs only when the title was found.
            getMediaAccess().EmptyMusicPlaylist("Default");
            getMediaAccess().AddMusicEntryToPlaylist(e, "Default");
            getMediaAccess().PlayPlusPlaylist("Default");
        }
    }

    private void playlistEntryOnClickForPlayPlus(UserControls_MediaEntry me)
    {
        // playlistEntryOnClick must refill "Default" first, because PlayPlaylist here plays
        // whatever that playlist holds.
        playlistEntryOnClick(me);
        getMediaAccess().PlayPlaylist("Default");
    }

    private void playlistEntryOnClickForPlayPlusPlus(UserControls_MediaEntry me)
    {
        playlistEntryOnClick(me);
        getMediaAccess().PlayPlusPlaylist("Default");
    }

    /// <summary>
    /// Replaces the contents of "Default" with every music entry that matches the clicked entry's
    /// own search pattern. This is what turns a folder or album into a playable list.
    /// </summary>
    private void playlistEntryOnClick(UserControls_MediaEntry me)
    {
        getMediaAccess().EmptyMusicPlaylist("Default");
        SearchPattern xsp = new SearchPattern(me.SearchPattern);
        getMediaAccess().AddMusicEntriesToPlaylist(xsp, "Default");
    }

    private void jukeboxPlaylistEntryOnClick(UserControls_MediaEntry me)
    {
        // Playlist entries carry the playlist name as the keyword of their search pattern.
        SearchPattern lpSearchPattern = new SearchPattern(me.SearchPattern);
        getMediaAccess().PlayPlaylist(lpSearchPattern.SearchKeyword);
    }

    private void jukeboxPlaylistEntryOnClickForPlay(UserControls_MediaEntry me)
    {
        SearchPattern lpSearchPattern = new SearchPattern(me.SearchPattern);
        getMediaAccess().PlayPlusPlaylist(lpSearchPattern.SearchKeyword);
    }

    private void initJukeboxEntries()
    {
        // Jukebox has no default pattern, so an empty field is searched as is.
        string lSearchPattern = SearchPattern.Value;
        lSearchPattern = HttpUtility.HtmlDecode(lSearchPattern);
        FillEntriesBySearchPattern(lSearchPattern);
    }

    private void initPlaylistsEntries()
    {
        string lSearchPattern = this.SearchPattern.Value;

        // Playlists mode defaults to the list of all playlists. Like favorites, it offers a "new
        // playlist" entry only when no single playlist is open and the user holds
        // CreateNewPlaylist.
        if (string.IsNullOrEmpty(lSearchPattern))
        {
            lSearchPattern = @"media,,filterInAddInfo,,IsPlaylist";
        }

        lSearchPattern = HttpUtility.HtmlDecode(lSearchPattern);
        FillEntriesBySearchPattern(lSearchPattern);

        SearchPattern lpSearchPattern = new SearchPattern(lSearchPattern);

        if (string.IsNullOrEmpty(lpSearchPattern.SearchKeyword) && SecurityHelper.HasRight("CreateNewPlaylist", null))
        {
            // add a playlist
            UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
            newEntry.SymbolPath = @"~/Media/icons/distinct/new_playlist_symbol.png";
            newEntry.Title = "neuer Playlist";
            newEntry.Color = @"#e0e0c0";
            newEntry.Metadata = "|newPlaylist";
            newEntry.OnClick = "showSetItemNamePopUp( '" + newEntry.Metadata + @"' )";
            MediaEntries.Controls.Add(newEntry);
        }
    }

    private void initInputEntries()
    {
        // The AV Power entry always comes first. It is highlighted with the light blue color when
        // no input is currently selected in the house's CurrentMediaTubeName.
        UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
        newEntry.SymbolPath = @"~/Media/icons/distinct/power_symbol.png";
        newEntry.Title = "AV Power";
        newEntry.Color = eCommand.ReadText(@"CurrentMediaTubeName", string.Empty) == string.Empty ? @"#c0c0e0" : @"#e0e0c0";
        newEntry.Metadata = "|AVPower";
        newEntry.OnClick = "mediaTubeItemClick( '" + newEntry.Metadata + @"' )";
        ParentEntries.Controls.Add(newEntry);

        string inputsPath = eCommand.HauseBasePath + @"\Inputs";
        // Without an Inputs directory only the AV Power entry is shown.
        if (!Directory.Exists(inputsPath))
        {
            return;
        }

        foreach (var d in Directory.GetDirectories(inputsPath))
        {
            HouseBaseAccess hba = new HouseBaseAccess(d);
            // Each subdirectory of Inputs is one input. Its title is AlternativeName if set,
            // otherwise the directory name. The directory name is stored as Metadata and is what
            // playInputEntry receives.
            string xMediaTubeNameInFile = hba.ReadText(@"AlternativeName", hba.EntryName);
            newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
            newEntry.SymbolPath = @"";
            newEntry.Title = xMediaTubeNameInFile;
            // The input named in CurrentMediaTubeName is highlighted, and all other inputs are
            // grey.
            bool xIsInput = (eCommand.ReadText(@"CurrentMediaTubeName", string.Empty) == hba.EntryName);
            newEntry.Color = xIsInput ? @"#c0c0e0" : @"#808080";
            newEntry.Metadata = hba.EntryName;
            newEntry.OnClick = "mediaTubeItemClick( '" + newEntry.Metadata + @"' )";
            ParentEntries.Controls.Add(newEntry);
        }
    }

    /// <summary>
    /// The "|AVPower" marker sends the power command, and any other Metadata selects that input by
    /// name.
    /// </summary>
    private void playInputEntry(UserControls_MediaEntry me)
    {
        if (me.Metadata == "|AVPower")
        {
            getMediaAccess().PlayCommand("MEDIA:POWER");
        }
        else
        {
            getMediaAccess().PlayCommand("MEDIA:PLAYINPUT=" + me.Metadata);

            // Reads the input's settings from a directory named after the input beside the house
            // directory, resolved through "..". This is not the Inputs subdirectory that
            // initInputEntries listed.
            HouseBaseAccess eHba = new HouseBaseAccess(eCommand.HauseBasePath + @"\..\" + me.Metadata);

            string xAppUrl = string.Empty;

            if (IsPdaMode.Value == "1")
            {
                xAppUrl = eHba.ReadText(@"AppUrlPda", string.Empty);
            }
            else
            {
                xAppUrl = eHba.ReadText(@"AppUrl", string.Empty);
            }

            // An input with an app URL replaces the entry list with its UI in the iframe and
            // returns early, so the panel-show script is not registered in that case.
            if (!string.IsNullOrEmpty(xAppUrl))
            {
                ParentEntries.Controls.Clear();
                DivPanel.Attributes["style"] = string.Empty;
                IFramePanel.Attributes["style"] = "display:block !important; position:absolute; left:0px; top:0px";
                IFramePanel.Attributes["src"] = @"../../../Panels/Computer/Media/UITubes/" + xAppUrl + @"/index.html";
                return;
            }
        }

        Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "showpf", @"showPanelFromTube()", true);
    }

    private void initMatrixEntries()
    {
        // Looks at every house directory under HouseBasePath. A house whose MatrixCategory equals
        // the DisplayCategory query value becomes one entry. Otherwise its CollectRooms
        // subdirectories are searched for matching rooms.
        string[] directories = System.IO.Directory.GetDirectories(Visi2Helper.HouseBasePath + @"\");

        foreach (var d in directories)
        {
            HouseBaseAccess mhba = new HouseBaseAccess(d);

            if (mhba.ReadText(@"MatrixCategory", string.Empty) == Request.QueryString["DisplayCategory"])
            {
                UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
                newEntry.PopulateForMatrix(mhba, null, true);
                ParentEntries.Controls.Add(newEntry);
            }
            else if (System.IO.Directory.Exists(d + @"\CollectRooms"))
            {
                string[] CollectRooms = System.IO.Directory.GetDirectories(d + @"\CollectRooms");

                foreach (var cr in CollectRooms)
                {
                    HouseBaseAccess crhba = new HouseBaseAccess(cr);

                    string strCollectRooms = crhba.ReadText(@"MatrixCategory", string.Empty);

                    if (strCollectRooms == Request.QueryString["DisplayCategory"])
                    {
                        UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
                        // Room entries are populated with both the house and the room accessor.
                        // House-level entries pass null for the room.
                        newEntry.PopulateForMatrix(mhba, crhba, true);
                        ParentEntries.Controls.Add(newEntry);
                    }
                }
            }
        }
    }

    private void matrixEntryOnClick(UserControls_MediaEntry me)
    {
        // store active item in state of MediaTube-instance itself
        string[] currentMediaTubeParts = me.Metadata.Split("|".ToCharArray());
        string currentMediaTubeDirectoryName = currentMediaTubeParts[0];
        HouseBaseAccess currentMediaTubeAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + @"\" + currentMediaTubeDirectoryName);

        if (currentMediaTubeParts.Length > 1)
        {
            string currentMediaTubeDeviceName = currentMediaTubeParts[1];
            if (currentMediaTubeAccess.ReadText(@"CurrentMediaTubeName", string.Empty) == currentMediaTubeDeviceName)
            {
                currentMediaTubeAccess.WriteText(@"CurrentMediaTubeName", string.Empty);
                me.Color = @"#c0c0e0";
            }
            else
            {
                currentMediaTubeAccess.WriteText(@"CurrentMediaTubeName", @"CloseCurrent|" + currentMediaTubeDeviceName);
                me.Color = @"#c08080";
            }
        }
        else
        {
            // With no device part, a click only clears a non-empty CurrentMediaTubeName. An empty
            // one is left as is, and the entry color is not changed.
            if (currentMediaTubeAccess.ReadText(@"CurrentMediaTubeName", string.Empty) != string.Empty)
            {
                currentMediaTubeAccess.WriteText(@"CurrentMediaTubeName", string.Empty);
                me.Color = @"#c0c0e0";
            }
        }

        Anthem.ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "showpf", @"showPanelFromTube()", true);
    }

    /// <summary>
    /// Nothing to do here. The tick's postback already runs Page_Load, which rereads the state and
    /// rebuilds the list.
    /// </summary>
    protected void TimerTick(object sender, EventArgs e)
    {
    }

    private void FillEntriesBySearchPattern(string e)
    {
        DateTime lTs00 = DateTime.Now;

        SearchResult NpSearchResult;
        SearchPattern NnSearchPattern = new SearchPattern(e);

        // The cache is an Application-wide Hashtable keyed by the raw pattern string, and it is
        // replaced whenever the music list is reloaded.
        System.Collections.Hashtable searchResultCache = null;

        if (Application["SearchResultCaching"] != null &&
            Application["SearchResultCaching"] is System.Collections.Hashtable)
        {
            searchResultCache = (System.Collections.Hashtable)Application["SearchResultCaching"];
        }

        // Playlist, radio-favorite and favorites searches always query fresh results because their
        // contents can change without a list reload. Their fresh result still overwrites the cache
        // slot for that key.
        if (NnSearchPattern.SearchBy != SearchByEnum.FilterInAddInfo &&
            NnSearchPattern.SearchBy != SearchByEnum.RadioFavorite &&
            NnSearchPattern.SearchBy != SearchByEnum.Favorites &&
            searchResultCache != null &&
            searchResultCache.ContainsKey(e))
        {
            // cached result are only valid with exception to playlist, radio-favorite and favorites
            NpSearchResult = (SearchResult)searchResultCache[e];
        }
        else
        {
            NpSearchResult = mMediaAccess.GetEntries(e);

            if (searchResultCache != null)
            {
                searchResultCache[e] = NpSearchResult;
            }
        }

        // Search entries go to the parent or media list by IsParent. Music and radio results
        // always go to the media list.
        foreach (var me in NpSearchResult.SearchEntries)
        {
            FillEntries(me);
        }

        foreach (var me in NpSearchResult.MusicEntries)
        {
            FillJukeboxEntries(me);
        }

        foreach (var me in NpSearchResult.RadioEntries)
        {
            FillRadioEntries(me);
        }

        DateTime lTe00 = DateTime.Now;
        // DateTime ticks are 100 ns each, so dividing by 10000 gives milliseconds. For example,
        // 25,000,000 ticks logs 2500 ms.
        Visi2Helper.DebugLog("Duration of FillEntriesBySearchPattern( " + NnSearchPattern.ToStringDecoded() + " ) for House " + Request.QueryString["QoH"] + " in ms = " + ((lTe00.Ticks - lTs00.Ticks) / 10000) + "\r\n");
    }

    /// <summary>
    /// At most one mode button is pressed, and none is pressed when Mode is empty or unknown.
    /// </summary>
    private void updateModeButtons()
    {
        ButtonRadio.Pressed = Mode.Value == "Radio";
        ButtonFavorites.Pressed = Mode.Value == "Favorites";
        ButtonJukebox.Pressed = Mode.Value == "Jukebox";
        ButtonPlaylists.Pressed = Mode.Value == "Playlists";
        ButtonInputs.Pressed = Mode.Value == "Inputs";
        ButtonMatrix.Pressed = Mode.Value == "Matrix";
    }

    /// <summary>
    /// Entries are populated with a house-bound MediaAccess, not the shared search instance.
    /// </summary>
    private void FillEntries(SearchEntry se)
    {
        UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
        newEntry.Populate(getMediaAccess(), se, width);

        if (se.IsParent)
        {
            ParentEntries.Controls.Add(newEntry);
        }
        else
        {
            MediaEntries.Controls.Add(newEntry);
        }
    }

    private void FillJukeboxEntries(MusicEntry musicEntry)
    {
        UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
        newEntry.Populate(getMediaAccess(), musicEntry, width);
        MediaEntries.Controls.Add(newEntry);
    }

    private void FillRadioEntries(RadioEntry radioEntry)
    {
        UserControls_MediaEntry newEntry = (UserControls_MediaEntry)LoadControl("~/Panels/Computer/Media/UserControls/MediaEntry.ascx");
        newEntry.Populate(getMediaAccess(), radioEntry, width);
        MediaEntries.Controls.Add(newEntry);
    }

    /// <summary>
    /// Returns the first entry whose Metadata equals the posted id, searching parent entries before
    /// media entries. Every control in both containers must be a UserControls_MediaEntry, or the
    /// cast in the foreach throws.
    /// </summary>
    private UserControls_MediaEntry findMediaEntry(string metadata)
    {
        if (string.IsNullOrEmpty(metadata))
        {
            return null;
        }

        foreach (UserControls_MediaEntry entry in ParentEntries.Controls)
        {
            if (entry.Metadata == metadata)
            {
                return entry;
            }
        }

        foreach (UserControls_MediaEntry entry in MediaEntries.Controls)
        {
            if (entry.Metadata == metadata)
            {
                return entry;
            }
        }

        return null;
    }
}
