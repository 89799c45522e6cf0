/*
 * Serves a popup for one media search entry, such as a music playlist or a set of radio favorites.
 * From it the user can play, rename, copy, empty or delete the list, or toggle shuffle and loop.
 * Page_Load takes the shared MediaAccess from application state, decodes the Base64 metadata query
 * value into a SearchPattern, fills the mediaentry control, and removes buttons that the list type
 * or the user's rights don't allow. Page_Load runs before postback event handlers, so it rebuilds
 * _searchPattern, _mediaAccess and _houseBaseAccess on every request before any click handler uses
 * them. Handlers reply by registering startup scripts that call functions on the parent window.
 */
using System;
using System.IO;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class Panels_Computer_Media_PopUpPlaylist : Visi2PageBase, IRequiresSessionState
{
	/// <summary>
	/// Taken from the application-wide "MediaStoreList" entry, so it is shared across requests; it
	/// stays null when that entry is absent.
	/// </summary>
	private MediaAccess _mediaAccess;
	/// <summary>
	/// Settings store for the chosen media tube folder. InitMediaTube creates it, and the random
	/// and loop handlers read and write the PlayRandom and PlayLoop keys through it.
	/// </summary>
	private InterfacesAndClasses.HouseBaseAccess _houseBaseAccess;

	/// <summary>
	/// Decoded from the metadata query value. Its SearchBy decides which buttons remain and which
	/// MediaAccess operations the handlers call, and its SearchKeyword names the list being acted
	/// on.
	/// </summary>
	private SearchPattern _searchPattern;
	private String _metadata;
	private SearchEntry _searchEntry;

	protected void Page_Load(Object sender, EventArgs e)
	{
		if (Application["MediaStoreList"] != null)
		{
			this._mediaAccess = (MediaAccess)Application["MediaStoreList"];
		}

		// Stops early when either the shared store or the metadata value is missing; none of the
		// fields below are set in that case.
		if (this._mediaAccess == null || String.IsNullOrEmpty(Request.QueryString["metadata"])) return;

		// Runs before the metadata is decoded, so an invalid mediatube value ends the request with
		// a 400 before any media lookup happens.
		InitMediaTube(Request.QueryString["mediatube"]);

		this._metadata = Request.QueryString["metadata"];
		this._metadata = Visi2Helper.Base64Decode(this._metadata);
		this._searchPattern = new SearchPattern(this._metadata);

		this._searchEntry = this._mediaAccess.GetSingleSearchEntry(this._searchPattern);

		// width stays 0 when the value is missing or not an integer: "abc" leaves 0, while "320"
		// gives 320.
		int width = 0, y;
		if (!String.IsNullOrEmpty(Request.QueryString["width"]) && Int32.TryParse(Request.QueryString["width"], out y))
		{
			width = y;
		}
		this.mediaentry.Populate(this._mediaAccess, this._searchEntry, width);
		this.mediaentry.DisableClicks = true;

		// For radio favorites, the four playback buttons are removed from divbuttons.
		if (this._searchPattern.SearchBy == SearchByEnum.RadioFavorites)
		{
			this.divbuttons.Controls.Remove(this.ButtonPlay);
			this.divbuttons.Controls.Remove(this.ButtonPlayPlus);
			this.divbuttons.Controls.Remove(this.ButtonLoop);
			this.divbuttons.Controls.Remove(this.ButtonRandom);
		}
		// Editing buttons are removed only when the edit right for the list type is missing:
		// MediaAudio_EditRadioFavorites for radio favorites, MediaAudio_EditPlaylists for music
		// playlists. Any other SearchBy value keeps them.
		if ((this._searchPattern.SearchBy == SearchByEnum.RadioFavorites && !SecurityHelper.HasRight("MediaAudio_EditRadioFavorites", null)) ||
			(this._searchPattern.SearchBy == SearchByEnum.MusicPlaylist && !SecurityHelper.HasRight("MediaAudio_EditPlaylists", null)))
		{
			this.divbuttons.Controls.Remove(this.ButtonRename);
			this.divbuttons.Controls.Remove(this.ButtonCopy);
			this.divbuttons.Controls.Remove(this.ButtonEmpty);
			this.divbuttons.Controls.Remove(this.ButtonDelete);
		}

		// The keyword is JavaScript-string-encoded before it is wrapped in single quotes, so a
		// quote inside a list name stays within the script literal.
		this.ButtonRename.OnClientClick = "renameList(this, '" + HttpUtility.JavaScriptStringEncode(this._searchPattern.SearchKeyword) + "'); return false;";
		this.ButtonCopy.OnClientClick = "copyList(this, '" + HttpUtility.JavaScriptStringEncode(this._searchPattern.SearchKeyword) + "'); return false;";
		// The confirmation text is passed through Visi2Helper.UrlEncode before it is embedded in
		// the client call.
		this.ButtonEmpty.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_EMPTY_PLAYLIST) + "'); return false;";
		this.ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_PLAYLIST) + "'); return false;";
	}
	private void InitMediaTube(String mediatube)
	{
		// Both paths are resolved, and any mediatube whose full path does not start with the
		// MediaTubes folder is rejected with HTTP 400; for example, ..\Other resolves outside the
		// folder. A missing value concatenates as empty and resolves to the folder itself.
		String mediaTubesPath = Visi2Helper.HouseBasePath + @"\Actors\MediaTubes\";
		String mediaTubePath = mediaTubesPath + mediatube;
		if (!Path.GetFullPath(mediaTubePath).StartsWith(Path.GetFullPath(mediaTubesPath), StringComparison.OrdinalIgnoreCase))
		{
			throw new HttpException(400, "Invalid media tube.");
		}
		this._houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(mediaTubePath);

		bool resb;
		// Each flag is applied only when the stored text parses as a boolean, with "false" passed
		// as the fallback when reading.
		if (bool.TryParse(this._houseBaseAccess.ReadText("PlayRandom", "false"), out resb))
		{
			this.ButtonRandom.Pressed = resb;
		}
		if (bool.TryParse(this._houseBaseAccess.ReadText("PlayLoop", "false"), out resb))
		{
			this.ButtonLoop.Pressed = resb;
		}
	}

	protected void ButtonSelectClicked(Object sender, EventArgs e)
	{
		// Hands the parent window the string form of the current SearchPattern.
		ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "parent.setNewSearchPattern('" + this._searchPattern + "', this);", true);
	}

	protected void ButtonPlayClicked(Object sender, EventArgs e)
	{
		// Sends the original, still Base64-encoded metadata query value rather than the decoded
		// _metadata.
		ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "parent.mediaEntryMainClick('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["metadata"]) + "', this);", true);
	}

	protected void ButtonRenameClicked(Object sender, EventArgs e)
	{
		if (this.ListName.Value == this._searchPattern.SearchKeyword)
		{
			this.DoPostBack();
		}
		if (this._searchPattern.SearchBy == SearchByEnum.MusicPlaylist)
		{
			// If a playlist file already exists under the new name, the user gets an alert and the
			// handler returns before renaming or asking the parent to post back.
			if (File.Exists(this._mediaAccess.GetMusicPlaylistFilename(this.ListName.Value)))
			{
				ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_PLAYLIST_ALREADY_EXISTS) + "');", true);
				return;
			}

			this._mediaAccess.RenameMusicPlaylist(this._searchPattern.SearchKeyword, this.ListName.Value);

			// Points the parent at the renamed list through a new SearchPattern built from the
			// list type, an empty second argument and the new name.
			SearchPattern sp = new SearchPattern(SearchByEnum.MusicPlaylist, string.Empty, this.ListName.Value);
			ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "parent.setNewSearchPattern('" + sp + "', this);", true);
		}
		if (this._searchPattern.SearchBy == SearchByEnum.RadioFavorites)
		{
			if (File.Exists(this._mediaAccess.GetRadioFavoriteFilename(this.ListName.Value)))
			{
				ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_FAVIROTES_ALREADY_EXISTS) + "');", true);
				return;
			}

			this._mediaAccess.RenameRadioFavorite(this._searchPattern.SearchKeyword, this.ListName.Value);

			SearchPattern sp = new SearchPattern(SearchByEnum.RadioFavorites, string.Empty, this.ListName.Value);
			ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "parent.setNewSearchPattern('" + sp + "', this);", true);
		}
		this.DoPostBack();
	}

	protected void ButtonCopyClicked(Object sender, EventArgs e)
	{
		if (this.ListName.Value == this._searchPattern.SearchKeyword)
		{
			this.DoPostBack();
		}
		if (this._searchPattern.SearchBy == SearchByEnum.MusicPlaylist)
		{
			if (File.Exists(this._mediaAccess.GetMusicPlaylistFilename(this.ListName.Value)))
			{
				ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_PLAYLIST_ALREADY_EXISTS) + "');", true);
				return;
			}

			// Copying leaves the current selection unchanged, so only the parent postback at the
			// end follows.
			this._mediaAccess.CopyMusicPlaylist(this._searchPattern.SearchKeyword, this.ListName.Value);
		}
		if (this._searchPattern.SearchBy == SearchByEnum.RadioFavorites)
		{
			if (File.Exists(this._mediaAccess.GetRadioFavoriteFilename(this.ListName.Value)))
			{
				ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_FAVIROTES_ALREADY_EXISTS) + "');", true);
				return;
			}

			this._mediaAccess.CopyRadioFavorite(this._searchPattern.SearchKeyword, this.ListName.Value);
		}
		this.DoPostBack();
	}

	protected void ButtonEmptyClicked(Object sender, EventArgs e)
	{
		// Other SearchBy values change nothing, but the parent is still asked to post back.
		if (this._searchPattern.SearchBy == SearchByEnum.MusicPlaylist)
		{
			this._mediaAccess.EmptyMusicPlaylist(this._searchPattern.SearchKeyword);
		}
		else if (this._searchPattern.SearchBy == SearchByEnum.RadioFavorites)
		{
			this._mediaAccess.EmptyRadioFavorite(this._searchPattern.SearchKeyword);
		}
		this.DoPostBack();
	}

	protected void ButtonDeleteClicked(Object sender, EventArgs e)
	{
		if (this._searchPattern.SearchBy == SearchByEnum.MusicPlaylist)
		{
			this._mediaAccess.DeleteMusicPlaylist(this._searchPattern.SearchKeyword);
		}
		else if (this._searchPattern.SearchBy == SearchByEnum.RadioFavorites)
		{
			this._mediaAccess.DeleteRadioFavorite(this._searchPattern.SearchKeyword);
		}
		this.DoPostBack();
	}

	/// <summary>
	/// Every handler that changes a list ends here, so the parent window refreshes through its
	/// manualPostBack function.
	/// </summary>
	private void DoPostBack()
	{
		ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "parent.manualPostBack();", true);
	}

	protected void ButtonRandomClicked(Object sender, EventArgs e)
	{
		bool resb;
		// Toggles by reading the stored flag, writing its negation through the HBA view of
		// _houseBaseAccess, and mirroring the result on the button: stored "True" becomes "False"
		// and the button shows unpressed. Text that doesn't parse as a boolean leaves both
		// unchanged.
		if (bool.TryParse(this._houseBaseAccess.ReadText("PlayRandom", "false"), out resb))
		{
			((InterfacesAndClasses2.HBA)this._houseBaseAccess).WriteText("PlayRandom", (!resb).ToString());
			this.ButtonRandom.Pressed = !resb;
		}
	}

	protected void ButtonLoopClicked(Object sender, EventArgs e)
	{
		bool resb;
		// Same toggle as ButtonRandomClicked, applied to the PlayLoop key and ButtonLoop.
		if (bool.TryParse(this._houseBaseAccess.ReadText("PlayLoop", "false"), out resb))
		{
			((InterfacesAndClasses2.HBA)this._houseBaseAccess).WriteText("PlayLoop", (!resb).ToString());
			this.ButtonLoop.Pressed = !resb;
		}
	}

	protected void ButtonPlayPlusClicked(Object sender, EventArgs e)
	{
		// Like ButtonPlayClicked, but calls parent.mediaEntryPlayPlusClick with the same encoded
		// metadata value.
		ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "parent.mediaEntryPlayPlusClick('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["metadata"]) + "', this);", true);
	}


}
