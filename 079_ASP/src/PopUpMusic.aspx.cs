/*
 * Code-behind for a pop-up page that shows one music file or one search result, taken from a
 * Base64 "metadata" query value, with buttons to play it, jump to related searches and edit
 * playlists. Page_Load has no postback check, so it rebuilds _musicEntry or _searchEntry from the
 * query string on every request, and the click handlers that follow rely on those fields. Handlers
 * mostly answer by registering startup scripts that call functions on the parent frame, such as
 * setNewSearchPattern or manualPostBack. Playlist changes depend on the "MediaAudio_EditPlaylists"
 * right.
 */
using System;
using System.Collections;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Media_PopUpMusic : Visi2PageBase
{
    #region Private properties

    private Visi2Helper _visi2Helper;
    private MediaAccess _mediaAccess;

    /// <summary>
    /// Decoded query value: a file name for a single entry, or a serialized search pattern when the
    /// raw value began with "pattern|".
    /// </summary>
    private string _metadata;

    /// <summary>
    /// Built from the "pattern" query value; its SearchBy and SearchKeyword tell whether the pop-up
    /// was opened from a playlist view, and from which playlist.
    /// </summary>
    private SearchPattern _searchPatternParent;
    /// <summary>
    /// At most one of _musicEntry and _searchEntry is filled in Page_Load, and the handlers branch
    /// on which one is non-null.
    /// </summary>
    private MusicEntry _musicEntry;
    private SearchEntry _searchEntry;

    #endregion

    #region Events

    protected void Page_Load(object sender, EventArgs e)
    {
        _visi2Helper = new Visi2Helper(Request);

        if (Application["MediaStoreList"] != null)
            _mediaAccess = (MediaAccess)Application["MediaStoreList"];

        // Returning here leaves every entry field null and every button in place.
        if (_mediaAccess == null || string.IsNullOrEmpty(Request.QueryString["metadata"]))
            return;

        bool isSearchPattern = false;

        _metadata = Request.QueryString["metadata"];
        if (!string.IsNullOrEmpty(_metadata))
        {
            // For example "pattern|xyz" has its eight-character prefix stripped before decoding,
            // while any other value is decoded whole as a file name.
            if (_metadata.StartsWith("pattern|"))
            {
                isSearchPattern = true;
                _metadata = Visi2Helper.Base64Decode(_metadata.Substring("pattern|".Length));
            }
            else
                _metadata = Visi2Helper.Base64Decode(_metadata);
        }

        // Width stays 0 when the value is missing or not numeric; "abc" gives 0, "300" gives 300.
        int width = 0;
        int intWidth;
        if (!string.IsNullOrEmpty(Request.QueryString["width"]) && int.TryParse(Request.QueryString["width"], out intWidth))
            width = intWidth;

        string searchPatternParentString = Request.QueryString["pattern"];
        // Built even when "pattern" is absent, because its SearchBy is tested below.
        _searchPatternParent = new SearchPattern(searchPatternParentString);

        if (!isSearchPattern)
        {
            _musicEntry = _mediaAccess.GetMusicEntryByFilename(_metadata);
            mediaentry.Populate(_mediaAccess, _musicEntry, width);
            mediaentry.DisableClicks = true;
        }
        else
        {
            SearchPattern searchPattern = new SearchPattern(_metadata);
            _searchEntry = _mediaAccess.GetSingleSearchEntry(searchPattern);
            mediaentry.Populate(_mediaAccess, _searchEntry, width);
            mediaentry.DisableClicks = true;
        }

        // Remove stays only for a single music entry shown inside a playlist view, because
        // ButtonRemoveClicked takes the parent pattern's keyword as the playlist name.
        if (_musicEntry == null || _searchPatternParent.SearchBy != SearchByEnum.MusicPlaylist)
        {
            divbuttons.Controls.Remove(ButtonRemove);
        }

        // Select applies only to search results, since its handler reads
        // _searchEntry.SearchPattern.
        if (_searchEntry == null)
        {
            divbuttons.Controls.Remove(ButtonSelect);
        }

        if (_musicEntry == null)
        {
            divbuttons.Controls.Remove(ButtonAlbum);
            divbuttons.Controls.Remove(ButtonArtist);
            divbuttons.Controls.Remove(ButtonYear);
            divbuttons.Controls.Remove(ButtonGenre);
        }
        else
        {
            // Year shows its value as the button text, while Genre, Album and Artist keep their
            // text and get a tooltip: genre Jazz gives "'Jazz'" followed by the resource text.
            if (!string.IsNullOrEmpty(_musicEntry.Year))
                ButtonYear.Text = _musicEntry.Year;
            else
                divbuttons.Controls.Remove(ButtonYear);

            if (!string.IsNullOrEmpty(_musicEntry.Genre))
                ButtonGenre.Tooltip = "'" + _musicEntry.Genre + "'" + Resources.Resource.POPUP_MUSIC_SELECT;
            else
                divbuttons.Controls.Remove(ButtonGenre);

            if (!string.IsNullOrEmpty(_musicEntry.Album))
                ButtonAlbum.Tooltip = "'" + _musicEntry.Album + "'" + Resources.Resource.POPUP_MUSIC_SELECT;
            else
                divbuttons.Controls.Remove(ButtonAlbum);

            if (!string.IsNullOrEmpty(_musicEntry.Artist))
                ButtonArtist.Tooltip = "'" + _musicEntry.Artist + "'" + Resources.Resource.POPUP_MUSIC_SELECT;
            else
                divbuttons.Controls.Remove(ButtonArtist);
        }

        // This runs after the earlier choices, so without the right neither playlist button shows
        // whatever the entry type.
        if (!SecurityHelper.HasRight("MediaAudio_EditPlaylists", null))
        {
            divbuttons.Controls.Remove(ButtonAdd);
            divbuttons.Controls.Remove(ButtonRemove);
        }
    }

    /// <summary>
    /// Builds the list in this order: an empty item first, so any real pick raises
    /// SelectedIndexChanged; then the panel's current playlist if it still exists; then the rest;
    /// then the "*new*" sentinel. With playlists A, B, C and B current, the order is "", B, A, C,
    /// new.
    /// </summary>
    private void InitPlaylistLists()
    {
        ListBoxPlaylists.Items.Clear();

        ListItem item = new ListItem(string.Empty, string.Empty);
        ListBoxPlaylists.Items.Add(item);

        string playlistSelected = _visi2Helper.GetPanelParameter("MediaMusicPlaylist", string.Empty);
        
        ArrayList playLists = (ArrayList)MediaAccess.GetMusicPlaylistsList();
        if (playLists.Contains(playlistSelected))
            ListBoxPlaylists.Items.Add(playlistSelected);

        foreach (string playListName in playLists)
        {
            if (playListName == playlistSelected)
                continue;

            item = new ListItem(playListName, playListName);
            ListBoxPlaylists.Items.Add(item);
        }

        ListBoxPlaylists.Items.Add(new ListItem(Resources.Resource.POPUP_MUSIC_CHOICE_NEW_PLAYLIST, "*new*"));
    }

    protected void ButtonSelectClicked(object sender, EventArgs e)
    {
        // Hands the search result's own pattern to the parent frame, which starts the new search.
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.setNewSearchPattern('" + HttpUtility.JavaScriptStringEncode(Convert.ToString(_searchEntry.SearchPattern)) + "', this);", true);
    }

    protected void ButtonPlayClicked(object sender, EventArgs e)
    {
        // Passes the raw, still-encoded query value rather than the decoded _metadata, so the
        // parent gets the same form it sent.
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.mediaEntryMainClick('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["metadata"]) + "', this);", true);
    }

    protected void ButtonPlayPlusClicked(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.mediaEntryPlayPlusClick('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["metadata"]) + "', this);", true);
    }

    protected void ButtonAddClicked(object sender, EventArgs e)
    {
        // The list is rebuilt on each Add click, so it includes playlists created since the
        // previous one.
        InitPlaylistLists();
        playlists.Attributes["style"] = string.Empty;
    }

    protected void ButtonRemoveClicked(object sender, EventArgs e)
    {
        // Read before the try block so the error message below can name the playlist.
        string playlistName = _searchPatternParent.SearchKeyword;
        try
        {
            if (string.IsNullOrEmpty(playlistName) || _musicEntry == null)
                return;

            _mediaAccess.RemoveMusicEntryFromPlaylist(_musicEntry, playlistName);
            DoPostBack();
        }
        catch (Exception ex)
        {
            // Wraps any failure with a message that names the playlist and keeps the original as
            // the inner exception.
            throw new Exception(Resources.Resource.POPUP_MUSIC_MSG_ERROR_PLAYLIST_ENTRY_REMOVE + playlistName + "'", ex);
        }
    }

    protected void ListBoxPlaylists_SelectedIndexChanged(object sender, EventArgs e)
    {
        // The right is checked here as well as in Page_Load; without it a selection changes
        // nothing.
        if (!SecurityHelper.HasRight("MediaAudio_EditPlaylists", null))
            return;

        string playlistName = ListBoxPlaylists.SelectedValue;
        string strMessageError = Resources.Resource.POPUP_MUSIC_MSG_ERROR_PLAYLIST_CREATE + playlistName + "'";

        try
        {
            // The empty first item has an empty value, so picking it does nothing.
            if (string.IsNullOrEmpty(playlistName))
                return;

            // The sentinel does not add anything; it opens the client-side newList prompt, which
            // is tied to ButtonNewList.
            if (ListBoxPlaylists.SelectedValue == "*new*")
            {
                ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "newList(document.getElementById('" + ButtonNewList.ClientID + "'));", true);
                return;
            }

            // A single entry adds one file, while a search result adds every entry that matches
            // its pattern.
            if (_musicEntry != null)
                _mediaAccess.AddMusicEntryToPlaylist(_musicEntry, playlistName);
            else if (_searchEntry != null)
                _mediaAccess.AddMusicEntriesToPlaylist(_searchEntry.SearchPattern, playlistName);

            DoPostBack();
        }
        catch (Exception ex)
        {
            throw new Exception(strMessageError, ex);
        }
    }

    protected void ButtonCreateNewListClicked(object sender, EventArgs e)
    {
        if (!SecurityHelper.HasRight("MediaAudio_EditPlaylists", null))
            return;

        if (string.IsNullOrEmpty(NewList.Value))
        {
            // The message is URL-encoded before it goes inside the script's string literal.
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERR_NAME_CANNOT_BE_EMPTY) + "');", true);
            return;
        }

        string playlistName = NewList.Value;
        // An existing name is reused as it is; for a new one, the name returned by
        // CreateNewPlaylist is used from here on.
        if (!_mediaAccess.IsPlaylistExisting(playlistName))
            playlistName = _mediaAccess.CreateNewPlaylist(playlistName);

        if (_musicEntry != null)
            _mediaAccess.AddMusicEntryToPlaylist(_musicEntry, playlistName);
        else if (_searchEntry != null)
            _mediaAccess.AddMusicEntriesToPlaylist(_searchEntry.SearchPattern, playlistName);

        DoPostBack();
    }

    /// <summary>
    /// Asks the parent frame to post back so its view shows the playlist change.
    /// </summary>
    private void DoPostBack()
    {
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.manualPostBack();", true);
    }

    protected void ButtonAlbumClicked(object sender, EventArgs e)
    {
        // The album keyword comes from GetKeyword on the entry, not from the Album field directly.
        SearchPattern searchPattern = new SearchPattern(SearchByEnum.MusicAlbum, string.Empty, string.Empty);
        searchPattern.SearchKeyword = searchPattern.GetKeyword(_musicEntry);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.setNewSearchPattern('" + HttpUtility.JavaScriptStringEncode(searchPattern.ToString()) + "', this);", true);
    }

    protected void ButtonArtistClicked(object sender, EventArgs e)
    {
        SearchPattern searchPattern = new SearchPattern(SearchByEnum.MusicArtist, string.Empty, _musicEntry.Artist);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.setNewSearchPattern('" + HttpUtility.JavaScriptStringEncode(searchPattern.ToString()) + "', this);", true);
    }

    protected void ButtonYearClicked(object sender, EventArgs e)
    {
        // Year and Genre both build an artist search, narrowed by a Filter pattern on the entry's
        // year or genre.
        SearchPattern searchPattern = new SearchPattern(SearchByEnum.MusicArtist, string.Empty, string.Empty);
        searchPattern.Filter = new SearchPattern(SearchByEnum.Year, string.Empty, _musicEntry.Year);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.setNewSearchPattern('" + HttpUtility.JavaScriptStringEncode(searchPattern.ToString()) + "', this);", true);
    }

    protected void ButtonGenreClicked(object sender, EventArgs e)
    {
        SearchPattern searchPattern = new SearchPattern(SearchByEnum.MusicArtist, string.Empty, string.Empty);
        searchPattern.Filter = new SearchPattern(SearchByEnum.Genre, string.Empty, _musicEntry.Genre);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.setNewSearchPattern('" + HttpUtility.JavaScriptStringEncode(searchPattern.ToString()) + "', this);", true);
    }

    #endregion
}
