/*
 * Serves the media panel for one media tube named in the query string, reached through the
 * Page_Load path on every request and postback. Page_Load checks the tube and the user's rights,
 * sets up PDA layout, and restores the search pattern from a cookie. It then runs
 * InitPanelSettings, InitMediaTube, InitMediaStore and InitMediaEntries in that order to rebuild
 * the entry controls. Only after that rebuild can it dispatch the hidden Command field and the
 * __EVENTARGUMENT metadata to the play, pop-up, matrix, input or new-list handlers. Button
 * handlers write tube parameters through a per-tube HouseBaseAccess or a fresh MediaAccess, while
 * searches use a MediaAccess and result cache shared through Application state.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using Resources;
using HouseBaseData;
using HouseBaseData.Log;
using HouseBaseData.Actors;
using InterfacesAndClasses;
using GlobalParameters = InterfacesAndClasses.GlobalParameters;

/// <summary>
/// ShowMedia
/// </summary>
public partial class Panels_Computer_Media_ShowMedia : Visi2PageBase
{
	#region Members

	/// <summary>
	/// Points at the current tube's directory and is created in InitMediaTube; every handler that
	/// reads or writes tube parameters needs InitMediaTube to have run first.
	/// </summary>
	private HouseBaseAccess _houseBaseAccess;
	/// <summary>
	/// The application-wide MediaAccess taken from Application["MediaStoreList"] in InitMediaStore;
	/// only GetEntriesAndPopulate searches through it.
	/// </summary>
	private MediaAccess _mediaAccess;
	private Visi2Helper _visi2Helper;

	/// <summary>
	/// Static, so it holds one value for the application domain; InitPanelSettings overwrites it on
	/// each load from the MediaMaxEntries panel parameter and InitMediaStore copies it into the
	/// shared MediaAccess.
	/// </summary>
	public static int _maxEntries = 60;

	/// <summary>
	/// Stays 0 unless InitPdaMode sets it to 258; it is passed to every entry's Populate and into
	/// the pop-up URLs as width.
	/// </summary>
	private int mediaEntryWidth;
	
	#endregion	

	#region Init

	protected void Page_Load(object sender, EventArgs e)
	{
		// Checks that the tube folder exists before HBMediaTube.Get runs, failing with a localized
		// message that names the requested tube.
		Visi2Helper.SetLastAccessed(Page, Session);

		string mediaTubeName = Request.QueryString["mediatube"];
        if (!Directory.Exists(Visi2Helper.HouseBasePath + "\\Actors\\MediaTubes\\" + mediaTubeName))
        {
            throw new Exception(string.Format(Resource.CONFIG_MEDIA_TUBE_MSG_ERROR_AUDIO_ZONE_0_NOT_FOUND,
                mediaTubeName));
        }
		
		HBMediaTube mediaTube = HBMediaTube.Get(mediaTubeName);

        // Response.Redirect(string) ends the response, so a cloud tube never reaches the code
        // below.
        if (mediaTube.IsCloudMediaTube)
        {
            Response.Redirect("~/Panels/Computer/Media/audio.aspx?mediatube=" + mediaTubeName);
        }
        HBMediaTube key = HBMediaTube.Get(mediaTubeName);
        // For a tube that does not exist, sends the user to the first tube from FindAll on which
        // they hold MediaAudio_Show. The query string is rebuilt from the path part of the raw
        // URL.
        if (!key.Exists())
        {
            foreach (HBMediaTube mediaTube2 in HBMediaTube.FindAll(false, null, ""))
            {
                if (SecurityHelper.HasRight("MediaAudio_Show", mediaTube2.EntryName))
                {
                    Response.Redirect(Request.RawUrl.Split('?')[0] + "?mediatube=" + mediaTube2.EntryName);
                    return;
                }
            }
        }
        SecurityHelper.CheckRight("MediaAudio_Show", mediaTubeName);
        _visi2Helper = new Visi2Helper(Request);
        
        bool result;
        // Only a value that bool.TryParse reads as true, such as "true" or "True", turns PDA mode
        // on; anything else sets the hidden flag to "0".
        if (!string.IsNullOrEmpty(Request.QueryString["pdamode"]) && bool.TryParse(Request.QueryString["pdamode"], out result) && result)
        {
            InitPdaMode();
        }
        else
        {
            IsPdaMode.Value = "0";
        }
        
        // The config button is hidden in the cloud store or when the user holds none of the three
        // edit rights.
        if (CloudDataStoreHelper.IsCloud || ((!SecurityHelper.HasRight("MediaAudio_Edit", null)) && (!SecurityHelper.HasRight("MediaAudio_EditRadioStations", null)) && (!SecurityHelper.HasRight("MediaAudio_EditMusic", null))))
        {
            ButtonConfig.Visible = false;
        }
        else
        {
            ButtonTODO3.Visible = false;
        }
        // The first load restores the last search pattern from its cookie; a postback with a
        // non-empty pattern saves it back, URL-encoded.
        if (!Page.IsPostBack)
        {
            string cookie = Visi2Helper.ReadCookie(Request, "Visi2MediaSearchPattern");
            if (!string.IsNullOrEmpty(cookie))
            {
                SearchPattern.Value = Visi2Helper.UrlDecode(cookie);
            }
        }
        else if (!string.IsNullOrEmpty(SearchPattern.Value))
        {
            Visi2Helper.WriteCookie(Response, "Visi2MediaSearchPattern", Visi2Helper.UrlEncode(SearchPattern.Value));
        }
        // Order matters. InitMediaTube needs the IsPdaMode flag set above, and InitMediaStore
        // needs _maxEntries from InitPanelSettings. The entries must be rebuilt before
        // GetByMetaData can find the clicked one.
        InitPanelSettings();
        InitMediaTube(mediaTubeName);
        InitMediaStore();
        InitMediaEntries();
        UpdateButtonsAndImages();
        
        // The client posts the clicked entry's metadata as the event argument, and Command says
        // which part of the entry was clicked.
        UserControls_MediaEntry mediaEntryByMetaData = GetByMetaData(Page.Request.Params.Get("__EVENTARGUMENT"));
        
        if (mediaEntryByMetaData != null)
        {
            if (Command.Value == "MainClick")
            {
                // A main click plays radio stations, songs, artists, albums and playlists; Matrix
                // entries switch a source, and other types do nothing.
                if ((mediaEntryByMetaData.MediaType != MediaType.Radiostation) && (mediaEntryByMetaData.MediaType != MediaType.MusicSong) && (mediaEntryByMetaData.MediaType != MediaType.MusicArtist) && (mediaEntryByMetaData.MediaType != MediaType.MusicAlbum) && (mediaEntryByMetaData.MediaType != MediaType.MusicPlaylist))
                {
                    if (mediaEntryByMetaData.MediaType == MediaType.Matrix)
                    {
                        MatrixClicked(mediaEntryByMetaData);
                    }
                }
                else
                {
                    MediaEntryPlayClicked(mediaEntryByMetaData);
                }
            }
            else if (Command.Value == "SymbolClick")
            {
                // The click position is rounded up and offset to place the pop-up. For example,
                // PosX "100.2" gives 101 and x = 95, and PosY "3" gives y = |3 − 11| = 8. An empty
                // field counts as 0, so it gives x = 6 and y = 11.
                int clickX = 0;
                if (!string.IsNullOrEmpty(PosX.Value))
                {
                    clickX = Convert.ToInt32(Math.Ceiling(Convert.ToDouble(PosX.Value)));
                }
                int x = Math.Abs(clickX - 6);
                int clickY = 0;
                if (!string.IsNullOrEmpty(PosY.Value))
                {
                    clickY = Convert.ToInt32(Math.Ceiling(Convert.ToDouble(PosY.Value)));
                }
                int y = Math.Abs(clickY - 11);
                int popUpWidth = mediaEntryByMetaData.Width + 20;
                string script = string.Empty;
                if (mediaEntryByMetaData.MediaType == MediaType.Radiostation)
                {
                    // Every value spliced into the script is JavaScript-string-encoded, because
                    // metadata and the pattern come from entry data and the client.
                    script = string.Concat(new object[] { "showMainPopUp('../../Computer/Media/PopUpRadio.aspx?id=", HttpUtility.JavaScriptStringEncode(mediaEntryByMetaData.Metadata), "&pattern=", HttpUtility.JavaScriptStringEncode(SearchPattern.Value), "&width=", mediaEntryWidth, "', ", popUpWidth, ", 265, ", x, ", ", y, ");" });
                }
                else if ((mediaEntryByMetaData.MediaType == MediaType.MusicSong) || (mediaEntryByMetaData.MediaType == MediaType.MusicArtist) || (mediaEntryByMetaData.MediaType == MediaType.MusicAlbum))
                {
                    // Songs open a 320-pixel-high pop-up, while artists and albums get 265.
                    string popUpHeight = (mediaEntryByMetaData.MediaType != MediaType.MusicArtist) && (mediaEntryByMetaData.MediaType != MediaType.MusicAlbum) ? "320" : "265";
                    script = string.Concat(new object[] { "showMainPopUp('../../Computer/Media/PopUpMusic.aspx?metadata=", HttpUtility.JavaScriptStringEncode(mediaEntryByMetaData.Metadata), "&pattern=", HttpUtility.JavaScriptStringEncode(SearchPattern.Value), "&width=", mediaEntryWidth, "', ", popUpWidth, ", ", popUpHeight, ", ", x, ", ", y, ");" });
                }
                else if ((mediaEntryByMetaData.MediaType == MediaType.MusicPlaylist) || (mediaEntryByMetaData.MediaType == MediaType.MusicPlaylist))
                {
                    script = string.Concat(new object[] { "showMainPopUp('../../Computer/Media/PopUpPlaylist.aspx?mediatube=", HttpUtility.JavaScriptStringEncode(Request.QueryString["mediatube"]), "&metadata=", HttpUtility.JavaScriptStringEncode(mediaEntryByMetaData.Metadata), "&pattern=", HttpUtility.JavaScriptStringEncode(SearchPattern.Value), "&width=", mediaEntryWidth, "', ", popUpWidth, ", 300, ", x, ", ", y, ");" });
                }
                else if (mediaEntryByMetaData.MediaType == MediaType.Matrix)
                {
                    script = string.Concat(new object[] { "showMainPopUp('../../Computer/Media/PopUpMatrix.aspx?metadata=", HttpUtility.JavaScriptStringEncode(mediaEntryByMetaData.Metadata), "&width=", mediaEntryWidth, "', ", popUpWidth, ", 225, ", x, ", ", y, ");" });
                }
                ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "alertScript", script, true);
            }
            else if (Command.Value == "PlayPlus")
            {
                // Play-plus applies only to music songs, artists, albums and playlists; radio and
                // matrix entries ignore it.
                if (((mediaEntryByMetaData.MediaType == MediaType.MusicSong) || (mediaEntryByMetaData.MediaType == MediaType.MusicArtist) || (mediaEntryByMetaData.MediaType == MediaType.MusicAlbum)) || (mediaEntryByMetaData.MediaType == MediaType.MusicPlaylist))
                {
                    MediaEntryPlayPlusClicked(mediaEntryByMetaData);
                }
            }
            else if (Command.Value == "Inputs")
            {
                InputSourceClicked(mediaEntryByMetaData);
            }
            else if (Command.Value == "Matrix")
            {
                MatrixClicked(mediaEntryByMetaData);
            }
            else if (Command.Value.StartsWith("NewList"))
            {
                // The command carries the new list name after the first '|'. "NewList|Party" gives
                // "Party"; with no '|', IndexOf returns −1 and the whole value is used.
                NewListClicked(Command.Value.Substring(Command.Value.IndexOf("|") + 1));
            }
        }
        DivAnimatedLoading.Attributes["style"] = "display:none";
        AutoPostBack.Enabled = false;
        AutoPostBack.Enabled = true;
	}

    private void InitPdaMode()
    {
        IsPdaMode.Value = "1";
        // The narrower 258-pixel entry width used by PDA mode replaces the default of 0.
        mediaEntryWidth = 258;
		
        ImgDisplay.Width = 264;
        ImgDisplay.Height = 40;
        DivDisplay.Attributes["style"] = " height:40px";
		
		SliderVolume.Width = 211;
		
		ButtonLoop.Visible = false;
		ButtonRandom.Visible = false;
		ButtonMatrix.Visible = false;
		
		ButtonTODO1.Visible = false;
		ButtonTODO2.Visible = false;
		ButtonTODO3.Visible = false;
		
		ButtonConfig.Visible = false;

        DivCommand.Attributes["style"] = "max-width:300px";
        DivEntries.Attributes["style"] = "max-width:300px";
    }

	#endregion

	#region MediaEntryTouchEvents

    /// <summary>
    /// Routes a play click by media type; other types and a null entry do nothing.
    /// </summary>
    private void MediaEntryPlayClicked(UserControls_MediaEntry mediaEntry)
    {
        if (mediaEntry != null)
        {
            switch (mediaEntry.MediaType)
            {
                case MediaType.Radiostation:
                    RadioPlayClicked(mediaEntry);
                    return;

                case MediaType.MusicSong:
                    MusicTitlePlayClicked(mediaEntry);
                    return;

                case MediaType.MusicArtist:
                case MediaType.MusicAlbum:
                    MusicArtistOrAlbumPlayClicked(mediaEntry);
                    return;

                case MediaType.MusicPlaylist:
                    MusicPlaylistPlayClicked(mediaEntry);
                    return;
            }
        }
    }

    /// <summary>
    /// Like MediaEntryPlayClicked but appends to playback through the PlayPlus calls; radio has no
    /// play-plus path.
    /// </summary>
    private void MediaEntryPlayPlusClicked(UserControls_MediaEntry mediaEntry)
    {
        if (mediaEntry != null)
        {
            switch (mediaEntry.MediaType)
            {
                case MediaType.MusicSong:
                    MusicTitlePlayPlusClicked(mediaEntry);
                    return;

                case MediaType.MusicArtist:
                case MediaType.MusicAlbum:
                    MusicArtistOrAlbumPlayPlusClicked(mediaEntry);
                    return;

                case MediaType.MusicPlaylist:
                    MusicPlaylistPlayPlusClicked(mediaEntry);
                    return;
            }
        }
    }

	#endregion

	#region InitPanel

	private MediaAccess MediaAccess
	{
		get
		{
			// The page's own, not the library in Application["MediaStoreList"]: every request shares that one,
			// so a tube set on it may be another request's by the time a command is written.
			MediaAccess mediaAccess = new MediaAccess();
			// Each read of this property builds a new MediaAccess tied to the current tube's
			// HouseBaseAccess and the radio channel folder under the house base root.
			mediaAccess.HouseBaseAccessMediaTube = _houseBaseAccess;
			mediaAccess.RadioStationsPath = Path.Combine(GlobalParameters.HousBaseRoot, "Controls", "MediaServices", "RadioChannels");
			return mediaAccess;
		}
	}
	
	private void InitPanelSettings()
	{
		int tempMaxEntries;
		// A MediaMaxEntries value that is not an integer leaves _maxEntries at its previous value.
		if (int.TryParse(_visi2Helper.GetPanelParameter("MediaMaxEntries", "60"), out tempMaxEntries))
		{
			_maxEntries = tempMaxEntries;
		}
		
		if (!string.IsNullOrEmpty(SearchPattern.Value))
		{
			SearchPattern pattern = new SearchPattern(SearchPattern.Value);
			// Remembers the last opened favorites list or playlist as a panel parameter;
			// ButtonRadioFavoritesClicked reads the favorites one back.
			if (pattern.SearchBy == SearchByEnum.RadioFavorites)
			{
				if (!string.IsNullOrEmpty(pattern.SearchKeyword))
				{
					_visi2Helper.SetPanelParameter("MediaRadioFavorite", pattern.SearchKeyword);
				}
			}
			if (pattern.SearchBy == SearchByEnum.MusicPlaylist)
			{
				if (!string.IsNullOrEmpty(pattern.SearchKeyword))
				{
					_visi2Helper.SetPanelParameter("MediaMusicPlaylist", pattern.SearchKeyword);
				}
			}
		}
	}
	
	private void InitMediaTube(string mediatube)
	{
        _houseBaseAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Actors\\MediaTubes\\" + mediatube);
		
        // The display image falls back from DisplayPDA.png (PDA mode only) to DisplayStd.png to
        // display.jpg; only the first two are checked for existence.
        if ((IsPdaMode.Value == "1") && File.Exists(_houseBaseAccess.HauseBasePath + "\\DisplayPDA.png"))
        {
            ImgDisplay.Source = "/Actors/Mediatubes/" + _houseBaseAccess.EntryName + "/DisplayPDA.png";
        }
        else if (File.Exists(_houseBaseAccess.HauseBasePath + "\\DisplayStd.png"))
        {
            ImgDisplay.Source = "/Actors/Mediatubes/" + _houseBaseAccess.EntryName + "/DisplayStd.png";
        }
        else
        {
            ImgDisplay.Source = "/Actors/Mediatubes/" + _houseBaseAccess.EntryName + "/display.jpg";
        }
		
		// The volume is loaded only on the first request, so on a postback the slider keeps the
		// value the user just set for SliderVolumeClicked to save.
		if (!IsPostBack)
		{
			SliderVolume.ActualVal = _houseBaseAccess.ReadIntegerText("ParVolume", 0);
		}
        int result;
		// ParMute is read as a number and any value above 0 counts as muted; unparsable mute,
		// random or loop values leave the button states unchanged.
		if (int.TryParse(_houseBaseAccess.ReadText("ParMute", "0"), out result))
		{
			ButtonMute.Pressed = result > 0;
		}
        bool flag;
		if (bool.TryParse(_houseBaseAccess.ReadText("PlayRandom", "false"), out flag))
		{
			ButtonRandom.Pressed = flag;
		}
		if (bool.TryParse(_houseBaseAccess.ReadText("PlayLoop", "false"), out flag))
		{
			ButtonLoop.Pressed = flag;
		}
	}
	
	private void InitMediaStore()
	{
		// Application["MediaStoreList"] must already be filled elsewhere; without it the page
		// fails here.
		if (Application["MediaStoreList"] == null)
		{
			throw new ApplicationException("Media store list not initialised!");
		}
        _mediaAccess = (MediaAccess)Application["MediaStoreList"];
		_mediaAccess.RadioStationsPath = Path.Combine(GlobalParameters.HousBaseRoot, "Controls", "MediaServices", "RadioChannels");
		_mediaAccess.PanelMaxEntries = _maxEntries;
		if (!IsPostBack)
		{
			// On first loads only, the music lists are reloaded when their modification-date
			// string changes. A reload also resets the shared search-result cache, so cached music
			// results do not outlive the lists.
			if ((string)Application["MediaStoreList_ModDatesMusicLists"] != MediaAccess.GetModificationDatesOfMusicLists())
			{
				_mediaAccess.InitMusicList();
				Application["MediaStoreList_ModDatesMusicLists"] = MediaAccess.GetModificationDatesOfMusicLists();
                Application["MediaStoreList_SearchResultCache"] = new System.Collections.Hashtable();
			}
		}
		if (!IsPostBack)
		{
			// The radio lists are reloaded the same way, keyed on their own modification-date
			// string; the search cache is left as it is.
			if ((string)Application["MediaStoreList_ModDatesRadioLists"] != MediaAccess.GetModificationDatesOfRadioLists())
			{
				_mediaAccess.InitRadioList();
				Application["MediaStoreList_ModDatesRadioLists"] = MediaAccess.GetModificationDatesOfRadioLists();
			}
		}
	}
	
	private void InitMediaEntries()
	{
		// Sets the button states for the current Mode before the entries are rebuilt; Page_Load
		// calls it again afterwards.
		UpdateButtonsAndImages();

        // Hides the embedded input panel and clears all three entry containers, so each rebuild
        // starts empty.
        DivPanel.Attributes["style"] = "display:none";
        IFramePanel.Attributes["src"] = "about:blank";
		Info.Controls.Clear();
		ParentEntries.Controls.Clear();
		MediaEntries.Controls.Clear();
		
		// With no mode yet, the mode comes from the Visi2MediaActPlaying cookie, then from the
		// tube's ActPlaying value. "Radio" selects Radio and anything else falls back to Jukebox.
		if (string.IsNullOrEmpty(Mode.Value))
		{
			string cookie = Visi2Helper.ReadCookie(Request, "Visi2MediaActPlaying");
			if (!string.IsNullOrEmpty(cookie))
			{
				Mode.Value = cookie;
			}
			else
			{
				if (_houseBaseAccess.ReadText("ActPlaying", string.Empty) == "Radio")
				{
					Mode.Value = "Radio";
				}
				else
				{
					Mode.Value = "Jukebox";
				}
			}
		}
		
		// An unknown mode value builds no entries.
		switch (Mode.Value)
		{
            case "Radio": 
                InitRadio();
				break;
                
            case "RadioFavorites":
                InitRadioFavorites();
				break;

            case "Jukebox":
                InitJukebox();
				break;
            
            case "JukeboxPlaylists":
                InitJukeboxPlaylists();
				break;

            case "Inputs":
                InitInputs();
				break;
			
            case "Matrix":
                InitMatrix();
				break;
		}
		
		// The separator line shows only when both the parent and child containers hold entries.
		if ((ParentEntries.Controls.Count == 0) || (MediaEntries.Controls.Count == 0))
		{
			DivHorizontalLine.Attributes["style"] = "display:none";
        }
        else
        {
            DivHorizontalLine.Attributes["style"] = "clear:both;height:20px";
		}
	}

	#endregion

	#region Botton Clicks

	protected void SliderVolumeClicked(object sender, EventArgs e)
	{
		// Stores the slider value as text by appending an empty string to the integer.
		_houseBaseAccess.WriteText("ParVolume", SliderVolume.ActualVal + string.Empty);
	}

	protected void ButtonMuteClicked(object sender, EventArgs e)
	{
        int result;
		if (int.TryParse(_houseBaseAccess.ReadText("ParMute", "0"), out result))
		{
            // Toggles between "0" and "230": a stored 0 becomes "230", and any other number
            // becomes "0". An unparsable value writes nothing.
            string str = "0";
			if (result == 0)
            {
				str = "230";
            }
			_houseBaseAccess.WriteText("ParMute", str);
			ButtonMute.Pressed = str != "0";
        }
	}

	protected void ButtonConfigClicked(object sender, EventArgs e)
	{
        string scriptY = "null";
		// Passes null and 210 in PDA mode, or 195 otherwise, as the last two arguments of
		// showMainPopUp, after width 190 and height 210.
		int scriptX = IsPdaMode.Value == "1" ? 210 : 195;
		string script = "showMainPopUp('../../Computer/Media/PopUpConfig.aspx?mediatube=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["mediatube"]) +
		                "', 190, 210, " + scriptY + ", " + scriptX + ");";
		ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "popUpConfig", script, true);
	}

	protected void ButtonEqualizerClicked(object sender, EventArgs e)
	{
        string scriptY = "null";
		// Uses the same placement arguments as the config pop-up, with a 300 × 275 size.
		int scriptX = IsPdaMode.Value == "1" ? 210 : 195;
		string script = "showMainPopUp('../../Computer/Media/PopUpEqualizer.aspx?mediatube=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["mediatube"]) +
		                "', 300, 275, " + scriptY + ", " + scriptX + ");";
		ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "popUpEqualizer", script, true);
	}

    protected void ButtonFunctionsClicked(object sender, EventArgs e)
	{
        string scriptY = "null";
		// Uses the same placement arguments, with a 190 × 345 size.
		int scriptX = IsPdaMode.Value == "1" ? 210 : 195;
		string script = "showMainPopUp('../../Computer/Media/PopUpFunctions.aspx?mediatube=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["mediatube"]) +
		                "', 190, 345, " + scriptY + ", " + scriptX + ");";
		ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "popUpFunctions", script, true);
    }
    
	protected void ButtonPlaylistPrevClicked(object sender, EventArgs e)
	{
        // Goes through the per-request MediaAccess property, which is tied to this tube.
        MediaAccess.PlaylistPrev();
	}

	protected void ButtonPlaylistNextClicked(object sender, EventArgs e)
	{
        MediaAccess.PlaylistNext();
	}

	protected void ButtonRandomClicked(object sender, EventArgs e)
	{
        bool result;
		// Flips the stored PlayRandom flag and mirrors it on the button; an unparsable value is
		// left untouched.
		if (bool.TryParse(_houseBaseAccess.ReadText("PlayRandom", "false"), out result))
		{
			_houseBaseAccess.WriteText("PlayRandom", (!result).ToString());
			ButtonRandom.Pressed = !result;
        }
    }

	protected void ButtonLoopClicked(object sender, EventArgs e)
	{
        bool flag;
		// Flips the PlayLoop flag the same way as PlayRandom.
		if (bool.TryParse(_houseBaseAccess.ReadText("PlayLoop", "false"), out flag))
		{
			_houseBaseAccess.WriteText("PlayLoop", (!flag).ToString());
			ButtonLoop.Pressed = !flag;
		}
    }

	protected void ButtonRadioClicked(object sender, EventArgs e)
	{
		InitMode("Radio", string.Empty);
	}

	protected void ButtonRadioFavoritesClicked(object sender, EventArgs e)
	{
		SearchPattern newPattern = new SearchPattern("radiofavorites");
        // Reopens the last favorites list only if its file still exists; otherwise the pattern
        // lists all favorites.
        string searchKeyword = _visi2Helper.GetPanelParameter("MediaRadioFavorite", string.Empty);
		if (!string.IsNullOrEmpty(searchKeyword))
		{
			if (File.Exists(MediaAccess.GetRadioFavoriteFilename(searchKeyword)))
			{
				newPattern.SearchKeyword = searchKeyword;
            }
		}
		InitMode("RadioFavorites", newPattern.ToString());
	}

	protected void ButtonJukeboxClicked(object sender, EventArgs e)
	{
		InitMode("Jukebox", string.Empty);
	}

	protected void ButtonJukeboxPlaylistClicked(object sender, EventArgs e)
	{
		SearchPattern newPattern = new SearchPattern("musicplaylists");
		InitMode("JukeboxPlaylists", newPattern.ToString());
	}

	protected void ButtonInputsClicked(object sender, EventArgs e)
	{
		// Writes only the mode cookie. InitMediaEntries reads that cookie only when the Mode field
		// is empty, so this does not switch the current view.
		Visi2Helper.WriteCookie(Response, "Visi2MediaActPlaying", "Inputs");
	}

	protected void ButtonMatrixClicked(object sender, EventArgs e)
	{
		InitMode("Matrix", string.Empty);
	}
	
	protected void ButtonOffClicked(object sender, EventArgs e)
	{
		MediaAccess.PlayCommand("Off");
	}
	
	/// <summary>
	/// Button events run after Page_Load has built the old view, so this rebuilds it for the new
	/// mode. It also clears the saved search-pattern cookie.
	/// </summary>
	private void InitMode(string mode, string searchPattern)
	{
		Mode.Value = mode;
		SearchPattern.Value = searchPattern;
		InitMediaEntries();
		Visi2Helper.WriteCookie(Response, "Visi2MediaActPlaying", mode);
		Visi2Helper.WriteCookie(Response, "Visi2MediaSearchPattern", string.Empty);
	}

	#endregion	
	
	#region InitModes
	
	#region Radio

	private void InitRadio()
	{
		InitRadio(SearchPattern.Value);
	}
	
	private void InitRadio(string searchPattern)
	{
		// An empty pattern falls back to "radio", and the pattern is HTML-decoded before
		// searching.
		if (string.IsNullOrEmpty(searchPattern))
		{
			searchPattern = "radio";
		}
		searchPattern = HttpUtility.HtmlDecode(searchPattern);
        GetEntriesAndPopulate(searchPattern);
    }

    private void RadioPlayClicked(UserControls_MediaEntry mediaEntry)
	{
		// Looks the station up by the id held in the entry metadata, starts it if found,
		// repopulates the entry and asks the client for a postback to refresh the view.
		RadioEntry radioEntry = MediaAccess.GetRadioEntryById(mediaEntry.Metadata);
		if (radioEntry != null)
			MediaAccess.PlayRadioStation(radioEntry);
		mediaEntry.Populate(MediaAccess, radioEntry);
		ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "alertScript", "manualPostBack();", true);
	}

	#endregion	
	
	#region RadioFavorites

	private void InitRadioFavorites()
	{
		string searchPattern = SearchPattern.Value;
		// An empty pattern falls back to "radiofavorites", the same default the favorites button
		// uses.
		if (string.IsNullOrEmpty(searchPattern))
		{
			searchPattern = "radiofavorites";
		}
		searchPattern = HttpUtility.HtmlDecode(searchPattern);
        GetEntriesAndPopulate(searchPattern);

        // Add option "Create new Radio Favorite" if no list is loaded
        SearchPattern pattern = new SearchPattern(searchPattern);
        // The "create new favorites list" entry appears only while no list is selected and the
        // user holds MediaAudio_EditRadioFavorites. Its click sends a NewList command to
        // Page_Load.
        if (string.IsNullOrEmpty(pattern.SearchKeyword))
        {
		    if (SecurityHelper.HasRight("MediaAudio_EditRadioFavorites", null))
		    {
			    UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
			    mediaEntry.SymbolPath = "/Visi2/Theme/Symbols/Bt-Favorites-Black.png";
                mediaEntry.Title = Resource.CONFIG_MEDIA_TUBE_CREATE_NEW_FAVORITE_LIST;
			    mediaEntry.Color = "Green";
			    mediaEntry.Metadata = "NewFavoritesList";
                mediaEntry.OnClick = string.Format("mediaEntryNewListClick('{0}', '"+ Resource.CONFIG_MEDIA_TUBE_CREATE_NEW_FAVORITE_LIST +"');", mediaEntry.Metadata);
			    MediaEntries.Controls.Add(mediaEntry);
		    }
        }
	}
	
	#endregion	
	
	#region NewList

	protected void NewListClicked(string name)
	{
        // if searchpattern is musicplaylists a new playlist is created, if it is radiofavorites a new favorites list
        SearchPattern pattern = new SearchPattern(SearchPattern.Value);
        // The kind of list created follows the current pattern's search type; any other type
        // creates nothing but still triggers the postback.
        if (pattern.SearchBy == SearchByEnum.MusicPlaylist)
        {
            MediaAccess.CreateNewPlaylist(name);
        }
        else if (pattern.SearchBy == SearchByEnum.RadioFavorites)
        {
            MediaAccess.CreateNewRadioFavorite(name);
        }
        ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "alertScript", "manualPostBack();", true);
	}
	
	#endregion	
	
	#region Jukebox

	private void InitJukebox()
	{
		InitJukebox(SearchPattern.Value);
	}

	private void InitJukebox(string searchPattern)
	{
		// Unlike the radio modes, an empty pattern is passed on as it is.
		searchPattern = HttpUtility.HtmlDecode(searchPattern);
		GetEntriesAndPopulate(searchPattern);
	}

	private void InitJukeboxPlaylists()
	{
		string searchPattern = SearchPattern.Value;
		if (string.IsNullOrEmpty(searchPattern))
		{
			searchPattern = "musicplaylists";
		}
		searchPattern = HttpUtility.HtmlDecode(searchPattern);
		GetEntriesAndPopulate(searchPattern);

		// Add option "Create new Playlist" if no list is loaded
		SearchPattern pattern = new SearchPattern(searchPattern);
		// Offers "create new playlist" only while no playlist is selected and the user holds
		// MediaAudio_EditPlaylists.
		if (string.IsNullOrEmpty(pattern.SearchKeyword))
		{
			if (SecurityHelper.HasRight("MediaAudio_EditPlaylists", null))
			{
				UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
				mediaEntry.SymbolPath = "/Visi2/Theme/Symbols/Bt-Playlist-Black.png";
				mediaEntry.Title = Resource.CONFIG_MEDIA_TUBE_CREATE_NEW_PLAYLIST;
				mediaEntry.Color = "Green";
				mediaEntry.Metadata = "NewPlaylist";
				mediaEntry.OnClick = string.Format("mediaEntryNewListClick('{0}', '" + Resource.CONFIG_MEDIA_TUBE_CREATE_NEW_PLAYLIST + "');", mediaEntry.Metadata);
				MediaEntries.Controls.Add(mediaEntry);
			}
		}
	}

	private void MusicTitlePlayClicked(UserControls_MediaEntry mediaEntry)
	{
		// Song metadata is a Base64-encoded file name, and nothing plays when the library has no
		// entry for it.
		MusicEntry musicEntry = MediaAccess.GetMusicEntryByFilename(Visi2Helper.Base64Decode(mediaEntry.Metadata));
		if (musicEntry != null)
			MediaAccess.PlayMusicEntry(musicEntry);
	}

	private void MusicTitlePlayPlusClicked(UserControls_MediaEntry mediaEntry)
	{
		MusicEntry musicEntry = MediaAccess.GetMusicEntryByFilename(Visi2Helper.Base64Decode(mediaEntry.Metadata));
		if (musicEntry != null)
		{
			// Play-plus on a song replaces the AdHoc playlist with just that song before handing
			// it to PlayPlusPlaylist.
			MediaAccess.EmptyMusicPlaylist("AdHoc");
			MediaAccess.AddMusicEntryToPlaylist(musicEntry, "AdHoc");
			MediaAccess.PlayPlusPlaylist("AdHoc");
		}
	}

	private void MusicArtistOrAlbumPlayClicked(UserControls_MediaEntry mediaEntry)
	{
		AddAlbumOrArtistToAdHocPlaylist(mediaEntry);
		MediaAccess.PlayPlaylist("AdHoc");
	}

	private void MusicArtistOrAlbumPlayPlusClicked(UserControls_MediaEntry mediaEntry)
	{
		AddAlbumOrArtistToAdHocPlaylist(mediaEntry);
		MediaAccess.PlayPlusPlaylist("AdHoc");
	}
	
	private void AddAlbumOrArtistToAdHocPlaylist(UserControls_MediaEntry mediaEntry)
	{
		// Empties the AdHoc playlist, then refills it from the search pattern stored on the entry.
		// Both play paths for artists and albums depend on that replace-then-fill order.
		MediaAccess.EmptyMusicPlaylist("AdHoc");
		SearchPattern searchPattern = new SearchPattern(mediaEntry.SearchPattern);
		MediaAccess.AddMusicEntriesToPlaylist(searchPattern, "AdHoc");
	}

	private void MusicPlaylistPlayClicked(UserControls_MediaEntry mediaEntry)
	{
		// A playlist entry's pattern keyword is the playlist name.
		SearchPattern searchPattern = new SearchPattern(mediaEntry.SearchPattern);
		MediaAccess.PlayPlaylist(searchPattern.SearchKeyword);
	}
	
	private void MusicPlaylistPlayPlusClicked(UserControls_MediaEntry mediaEntry)
	{
		SearchPattern searchPattern = new SearchPattern(mediaEntry.SearchPattern);
		MediaAccess.PlayPlusPlaylist(searchPattern.SearchKeyword);
	}
	
	#endregion	

	#region Matrix

	private void InitMatrix()
	{
		// Scans every tube folder, including this one. A tube whose MasterTube names this tube
		// becomes a whole-tube entry, and in other tubes each source whose ConnectedToTube names
		// this tube gets its own entry.
		string[] mediaTubePaths =  Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\Actors\\MediaTubes");
		foreach (string mediaTubePath in mediaTubePaths)
		{
			HouseBaseAccess tempHouseBaseAccess = new HouseBaseAccess(mediaTubePath);
			string masterTube = tempHouseBaseAccess.ReadText("MasterTube", string.Empty);
			if (masterTube == Request.QueryString["mediatube"])
			{
				UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
				mediaEntry.PopulateForMatrix(tempHouseBaseAccess, null, true);
				ParentEntries.Controls.Add(mediaEntry);
			}
			else
			{
				if (Directory.Exists(mediaTubePath + "\\Sources"))
				{
					string[] sourcePaths =  Directory.GetDirectories(mediaTubePath + "\\Sources");
					foreach (string sourcePath in sourcePaths)
					{
						HouseBaseAccess sourceHouseBaseAccess = new HouseBaseAccess(sourcePath);
						string connectedTube = sourceHouseBaseAccess.ReadText("ConnectedToTube", string.Empty);
						if (connectedTube == Request.QueryString["mediatube"])
						{
							UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
							mediaEntry.PopulateForMatrix(tempHouseBaseAccess, sourceHouseBaseAccess, true);
							ParentEntries.Controls.Add(mediaEntry);
						}
					}
				}
			}
		}
	}

	private void MatrixClicked(UserControls_MediaEntry mediaEntry)
	{
		string metaData = mediaEntry.Metadata;
		// Metadata is "tube" or "tube|source". Clicking the tube's active source turns the tube
		// off, another source selects it, and a bare tube with any source active goes back to its
		// home source.
		string[] values = metaData.Split("|".ToCharArray());
		string mediaTubeName = values[0];
		HouseBaseAccess access = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Actors\\MediaTubes\\" + mediaTubeName);
		if (values.Length > 1)
		{
			string sourceName = values[1];
			if (access.ReadText("ActSource", string.Empty) == sourceName)
			{
				access.WriteText("PlayCommand", "Off");
				// These are the same colour values InitInputs uses for inactive and active
				// sources.
				mediaEntry.Color = "4F5D65";
			}
			else
			{
				access.WriteText("PlayCommand", "SelectSource|" + sourceName);
				mediaEntry.Color = "E1AF4D";
			}
		}
		else
		{
			if (access.ReadText("ActSource", string.Empty) != string.Empty)
			{
				access.WriteText("PlayCommand", "SelectSourceHome");
				mediaEntry.Color = "E1AF4D";
			}
		}
		// Commands are written to the tube folders, and a client postback after 2000 ms shows the
		// new state.
		ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "manualPostBack", "setTimeout('manualPostBack();', 2000);", true);
	}
	
	#endregion	

	#region Inputs

	private void InitInputs()
	{
		UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
		mediaEntry.SymbolPath = "/Visi2/Theme/Symbols/Bt-Home-Black.png";
        mediaEntry.Title = Resource.HOME;
		// The Home entry is highlighted when the tube has no active source.
		mediaEntry.Color = _houseBaseAccess.ReadText("ActSource", string.Empty) == string.Empty ? "E1AF4D" : "4F5D65";
		mediaEntry.Metadata = "Home";
		mediaEntry.OnClick = "mediaEntryInputsClick(this, '" + mediaEntry.Metadata + "')";
		ParentEntries.Controls.Add(mediaEntry);
		
		string sourcesPath = _houseBaseAccess.HauseBasePath + "\\Sources\\";
		if (Directory.Exists(sourcesPath))
		{
            string[] directories = Directory.GetDirectories(sourcesPath);
			foreach (string path in directories)
			{
				HouseBaseAccess sourceAccess = new HouseBaseAccess(path);
                // Each folder under Sources becomes an entry titled by its Description, or by its
                // folder name when no description is set. Its name is the metadata sent back on
                // click.
                string title = sourceAccess.ReadText("Description", sourceAccess.EntryName);
				mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
				mediaEntry.SymbolPath = "/Visi2/Theme/Symbols/Bt-Inputs-Black.png";
				mediaEntry.Title = title;
				bool isActiveSource = _houseBaseAccess.ReadText("ActSource", string.Empty) == sourceAccess.EntryName;
				mediaEntry.Color = isActiveSource ? "E1AF4D" : "4F5D65";
				mediaEntry.Metadata = sourceAccess.EntryName;
				mediaEntry.OnClick = "mediaEntryInputsClick(this, '" + mediaEntry.Metadata + "')";
				ParentEntries.Controls.Add(mediaEntry);
			}
		}
	}

	private void InputSourceClicked(UserControls_MediaEntry mediaEntry)
	{
		if (mediaEntry.Metadata == "Home")
		{
			MediaAccess.PlayCommand("SelectSourceHome");
        }
		else
		{
			// Selecting a source may also open that source's panel in the iframe, chosen by the
			// PDA or PC setting.
			MediaAccess.PlayCommand("SelectSource|" + mediaEntry.Metadata);
			
			HouseBaseAccess tempHouseBaseAccess = new HouseBaseAccess(_houseBaseAccess.HauseBasePath + "\\Sources\\" + mediaEntry.Metadata);
            string panelName = string.Empty;
            if (IsPdaMode.Value == "1")
            {
                panelName = tempHouseBaseAccess.ReadText("ShowPanelPDA", string.Empty);
            }
            else
            {
                panelName = tempHouseBaseAccess.ReadText("ShowPanelPC", string.Empty);
            }

            // When a panel is shown, the parent entries are cleared and the method returns before
            // the delayed refresh postback is registered.
            if (!string.IsNullOrEmpty(panelName))
            {
                ParentEntries.Controls.Clear();
                DivPanel.Attributes["style"] = string.Empty;
                IFramePanel.Attributes["onload"] = "contentChangedInIFrameByIDs('" + IFramePanel.ClientID + "', '" + DivPanel.ClientID + "');";
				IFramePanel.Attributes["src"] = "../Panel/ShowPanel.aspx?Panel=" + panelName + "&HideButtons=true&Standalone=false";
                return;
			}
		}
		ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), "manualPostBack", "setTimeout('manualPostBack();', 2000);", true);
	}

	#endregion	

	#endregion	

	#region PopUpRelated

	private void GetEntriesAndPopulate(string searchPattern)
	{
        DateTime start = DateTime.Now;
		SearchResult searchResult;
        SearchPattern pattern = new SearchPattern(searchPattern);
        // Results are cached application-wide by the raw pattern string. Playlist, favorites and
        // next/previous searches always query the library, and their fresh results still overwrite
        // the cached entry.
        System.Collections.Hashtable cache = null;
        if (Application["MediaStoreList_SearchResultCache"] != null && (Application["MediaStoreList_SearchResultCache"] is System.Collections.Hashtable))
        {
            cache = (System.Collections.Hashtable)Application["MediaStoreList_SearchResultCache"];
        }
        if (pattern.SearchBy != SearchByEnum.MusicPlaylist && pattern.SearchBy != SearchByEnum.RadioFavorites && pattern.SearchBy != SearchByEnum.NextPrevious && cache != null && cache.ContainsKey(searchPattern))
        {
            searchResult = (SearchResult)cache[searchPattern];
        }
        else
        {
		    searchResult = _mediaAccess.GetEntries(searchPattern);
            if (cache != null)
            {
                cache[searchPattern] = searchResult;
            }
        }
		// Search entries go into the parent or child container by IsParent; music and radio
		// entries always go into the child container.
		foreach (SearchEntry searchEntry in searchResult.SearchEntries)
		{
			AddSearchEntry(searchEntry);
		}
		foreach (MusicEntry musicEntry in searchResult.MusicEntries)
		{
			AddMusicEntry(musicEntry);
		}
		foreach (RadioEntry radioEntry in searchResult.RadioEntries)
		{
			AddRadioEntry(radioEntry);
        }
        // Elapsed time is converted from 100-ns ticks to milliseconds: 2,500,000 ticks log as 250
        // ms.
        DebugLogger.LogVisi("Execution time of ShowMedia.GetEntriesAndPopulate('" + pattern.ToStringDecoded() + "') in " + Request.QueryString["mediatube"] + ": " + ((DateTime.Now.Ticks - start.Ticks) / 10000L) + " ms", null);
	}
    
	private void UpdateButtonsAndImages()
	{
		ButtonRadio.Pressed = (Mode.Value == "Radio");
		ButtonFavorites.Pressed = (Mode.Value == "RadioFavorites");
        ButtonJukebox.Pressed = (Mode.Value == "Jukebox");
		ButtonPlaylists.Pressed = (Mode.Value == "JukeboxPlaylists");
		ButtonInputs.Pressed = (Mode.Value == "Inputs");
		ButtonMatrix.Pressed = (Mode.Value == "Matrix");
    }
    
	private void AddSearchEntry(SearchEntry searchEntry)
	{
		UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
		mediaEntry.Populate(MediaAccess, searchEntry, mediaEntryWidth);
		if (searchEntry.IsParent)
		{
			ParentEntries.Controls.Add(mediaEntry);
        }
		else
		{
			MediaEntries.Controls.Add(mediaEntry);
		}
    }
    
	private void AddMusicEntry(MusicEntry musicEntry)
	{
		UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
		mediaEntry.Populate(MediaAccess, musicEntry, mediaEntryWidth);
		MediaEntries.Controls.Add(mediaEntry);
    }

	private void AddRadioEntry(RadioEntry radioEntry)
	{
		UserControls_MediaEntry mediaEntry = (UserControls_MediaEntry)LoadControl("~/UserControls/MediaEntry.ascx");
		mediaEntry.Populate(MediaAccess, radioEntry, mediaEntryWidth);
		MediaEntries.Controls.Add(mediaEntry);
    }
    
	/// <summary>
	/// Parents are searched before children and the first match wins. The foreach casts every
	/// control, and only MediaEntry controls are added to these containers in this class.
	/// </summary>
	private UserControls_MediaEntry GetByMetaData(string metadata)
	{
        if (string.IsNullOrEmpty(metadata))
        {
			return null;
        }
		foreach (UserControls_MediaEntry mediaEntry in ParentEntries.Controls)
		{
			if (mediaEntry.Metadata == metadata)
            {
				return mediaEntry;
			}
		}
		foreach (UserControls_MediaEntry current in MediaEntries.Controls)
		{
			if (current.Metadata == metadata)
			{
				return current;
			}
		}    
		return null;
    }

	#endregion

	protected void TimerTick(object sender, EventArgs e)
	{
	}
}
