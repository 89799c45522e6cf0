/*
 * Code-behind for a pop-up page that shows one music item and offers actions on it. The item is
 * either a single track looked up by filename or a saved search entry. Page_Load takes the shared
 * MediaAccess from application state, decodes the query string and loads the item into the
 * mediaentry control. It then removes the buttons that don't apply. The click handlers rely on the
 * fields Page_Load sets (_mediaAccess, _me, _se, _sp), which ASP.NET rebuilds on every postback
 * before raising control events. Handlers change playlists through MediaAccess and report back to
 * the browser by registering startup scripts that update or close the pop-up.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Collections;
using System.Web.UI.WebControls;

using Vis2;
using AF;
using Vis2.ProDisplays;
using Vis2.Modules.BaseModule;

using Vis2.DataBase;

using Vis2.General.Config;

using Vis2.Interfaces;

using Vis2.Modules.MediaModule;

public partial class Panels_Computer_Media_PopUpMusic : Visi2PageBase
{
    /// <summary>
    /// Built per request from Request; PopulateListBox uses it to read the panel's default playlist
    /// parameter.
    /// </summary>
    private Visi2Helper _helper;

    /// <summary>
    /// Taken from Application state, so it is shared by all requests; if it is absent, Page_Load
    /// stops early.
    /// </summary>
    MediaAccess _mediaAccess;

    string _entryFilename;

    /// <summary>
    /// Parsed from the search-pattern query parameter, which describes the list the pop-up was
    /// opened from; ButtonRemoveClicked uses its SearchKeyword as the playlist name.
    /// </summary>
    SearchPattern _sp;
    /// <summary>
    /// At most one of _me and _se is assigned, because each comes from a different branch of
    /// Page_Load.
    /// </summary>
    MusicEntry _me;
    SearchEntry _se;
    protected void Page_Load(object sender, EventArgs e)
    {
        _helper = new Visi2Helper(Request);

        // Get Media Access.
        if (Application[ApplicationHelper.APPMEDIAACCESS] != null)
        {
            _mediaAccess = (MediaAccess)Application[ApplicationHelper.APPMEDIAACCESS];
        }

        // Without media access or an id parameter, the page renders with the controls and buttons
        // exactly as declared in markup.
        if (_mediaAccess == null || string.IsNullOrEmpty(Request.QueryString[MediaConstants.QueryKeyId]))
        {
            return;
        }

        bool searchEntry = false;
        // The filename parameter holds either Base64 of a track filename or SearchPrefix followed
        // by Base64 of a search-pattern string; only the text after the prefix is decoded.
        _entryFilename = Request.QueryString[MediaConstants.QueryKeyFilename];
        if (!String.IsNullOrEmpty(_entryFilename))
        {
            if (_entryFilename.StartsWith(MediaConstants.SearchPrefix))
            {
                searchEntry = true;
                _entryFilename = Visi2Helper.Base64Decode(_entryFilename.Substring(MediaConstants.SearchPrefix.Length));
            }
            else
            {
                _entryFilename = Visi2Helper.Base64Decode(_entryFilename);
            }
        }

        // id stays 0 when the music id parameter is missing or not an integer, for example "abc".
        int id = 0;
        int parsedId;

        if (!String.IsNullOrEmpty(Request.QueryString[MediaConstants.QueryKeyMusicId]) &&
            Int32.TryParse(Request.QueryString[MediaConstants.QueryKeyMusicId], out parsedId))
        {
            id = parsedId;
        }
        
        string tempSearchPattern = Request.QueryString[MediaConstants.QueryKeyMusicSearchPattern];
        _sp = new SearchPattern(tempSearchPattern);

        if (!searchEntry)
        {
            _me = _mediaAccess.GetMusicEntryByFilename(_entryFilename);

            this.mediaentry.Populate(_mediaAccess, _me, id);
            this.mediaentry.DisableClicks = true;
        }
        else
        {
            SearchPattern sp = new SearchPattern(_entryFilename);
            
            _se = _mediaAccess.GetSingleSearchEntry(sp);

            this.mediaentry.Populate(_mediaAccess, _se, id);
            this.mediaentry.DisableClicks = true;
        }

        // The Remove button survives only for a track opened from a playlist-songs view, where _sp
        // names the playlist.
        if (_me == null || _sp.SearchBy != SearchByEnum.PlaylistSongs)
        {
            divbuttons.Controls.Remove(ButtonRemove);
        }

        // Select applies only to search entries.
        if (_se == null)
        {
            divbuttons.Controls.Remove(this.ButtonSelect);
        }

        // The album, artist, year and genre buttons need track metadata; when the track has some
        // of it, only the buttons for the empty fields are removed.
        if (_me == null)
        {
            divbuttons.Controls.Remove(ButtonAlbum);
            divbuttons.Controls.Remove(ButtonArtist);
            divbuttons.Controls.Remove(ButtonYear);
            divbuttons.Controls.Remove(ButtonGenre);
        }
        else
        {
            if (!String.IsNullOrEmpty(_me.Year))
            {
                this.ButtonYear.Text = _me.Year;
            }
            else
            {
                divbuttons.Controls.Remove(this.ButtonYear);
            }
            if (!String.IsNullOrEmpty(_me.Genre))
            {
                this.ButtonGenre.Tooltip = MediaStrings.MusicGenre + _me.Genre + MediaStrings.MusicGenreSearch;
            }
            else
            {
                divbuttons.Controls.Remove(this.ButtonGenre);
            }
            if (!String.IsNullOrEmpty(_me.Album))
            {
                this.ButtonAlbum.Tooltip = MediaStrings.MusicAlbum + _me.Album + MediaStrings.MusicAlbumSearch;
            }
            else
            {
                divbuttons.Controls.Remove(this.ButtonAlbum);
            }
            if (!String.IsNullOrEmpty(_me.Artist))
            {
                this.ButtonArtist.Tooltip = MediaStrings.MusicArtist + _me.Artist + MediaStrings.MusicArtistSearch;
            }
            else
            {
                divbuttons.Controls.Remove(this.ButtonArtist);
            }
        }

        // Without the file-sharing configuration right, Add and Remove are removed whatever the
        // checks above decided.
        if (!SecurityHelper.HasRight(SecurityConstants.RightConfigureFileSharing, null))
        {
            divbuttons.Controls.Remove(this.ButtonAdd);
            divbuttons.Controls.Remove(ButtonRemove);
        }
    }

    /// <summary>
    /// Fills the playlist list with a blank first item, which the selection handler ignores, then
    /// the default playlist, then the rest, then a create entry; for playlists A, B, C with default
    /// B the order is blank, B, A, C, create.
    /// </summary>
    private void PopulateListBox()
    {
        this.ListBoxPlaylists.Items.Clear();

        ListItem li1 = new ListItem(String.Empty, String.Empty);
        this.ListBoxPlaylists.Items.Add(li1);

        string defaultPlaylist = _helper.GetPanelParameter(CfgConstants.PropertyPanelDefaultPlaylist, string.Empty);
        ArrayList playlists = MediaAccess.GetMusicPlaylistsList();

        // The default playlist is listed only if it exists, and the loop below skips it so it
        // appears once.
        if (playlists.Contains(defaultPlaylist))
        {
            this.ListBoxPlaylists.Items.Add(defaultPlaylist);
        }
        foreach (string playlist in playlists)
        {
            if (playlist != defaultPlaylist)
            {
                ListItem li2 = new ListItem(playlist, playlist);
                this.ListBoxPlaylists.Items.Add(li2);
            }
        }

        // This item's value is the sentinel that ListBoxPlaylists_SelectedIndexChanged checks to
        // open the create dialog.
        this.ListBoxPlaylists.Items.Add(new ListItem(MediaStrings.LabelCreateFileSharing, MediaStrings.LabelAddNewFileSharing));
    }

    protected void ButtonSelectClicked(object sender, EventArgs e)
    {
        // The text appended after the encoded pattern closes the quoted argument and call that the
        // script constant begins.
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncSetInfoAndClose + HttpUtility.JavaScriptStringEncode(Convert.ToString(_se.SearchPattern)) + "'); return false;", true);
    }

    protected void ButtonPlayClicked(object sender, EventArgs e)
    {
        // Passes the raw filename parameter, still Base64 and with any search prefix, not the
        // decoded _entryFilename.
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncReloadParentKeepOpenWithParameter + HttpUtility.JavaScriptStringEncode(Request.QueryString[MediaConstants.QueryKeyFilename]) + "'); return false;", true);
    }

    protected void ButtonPlayPlusClicked(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncReloadParentKeepOpenWithParameterPlus + HttpUtility.JavaScriptStringEncode(Request.QueryString[MediaConstants.QueryKeyFilename]) + "'); return false;", true);
    }

    /// <summary>
    /// Adding happens later, when a list entry is picked; this click only fills the list and sets
    /// the attribute that shows the playlist area.
    /// </summary>
    protected void ButtonAddClicked(object sender, EventArgs e)
    {
        PopulateListBox();

        this.playlists.Attributes[MediaConstants.JsShowMainArea] = string.Empty;
    }

    protected void ButtonRemoveClicked(object sender, EventArgs e)
    {
        string listName = _sp.SearchKeyword;

        try
        {
            // This early return inside the try ends the handler without raising an error or
            // closing the pop-up.
            if (string.IsNullOrEmpty(listName) || _me == null)
            {
                return;
            }

            _mediaAccess.RemoveMusicEntryFromPlaylist(_me, listName);

            TriggerUpdate();
        }
        catch (Exception ex)
        {
            // Any failure is rethrown with the playlist name and the original exception as inner
            // exception.
            throw new Exception(MediaConstants.ExpUnableToRemoveFromPlaylist + listName + MediaConstants.ExpMediaPlayerInitFailed, ex);
        }
    }

    protected void ListBoxPlaylists_SelectedIndexChanged(object sender, EventArgs e)
    {
        string listName = this.ListBoxPlaylists.SelectedValue;

        try
        {
            if (string.IsNullOrEmpty(listName))
            {
                return;
            }

            if (this.ListBoxPlaylists.SelectedValue == MediaStrings.LabelAddNewFileSharing)
            {
                // Opens the create dialog with ButtonNewList's client id instead of adding to a
                // playlist.
                ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncShowCreateDialog + ButtonNewList.ClientID + "'); return false;", true);
                return;
            }

            // A track is added on its own, while a search entry adds every entry its pattern
            // matches.
            if (_me != null)
            {
                _mediaAccess.AddMusicEntryToPlaylist(_me, listName);
            }
            else if (_se != null)
            {
                _mediaAccess.AddMusicEntriesToPlaylist(_se.SearchPattern, listName);
            }

            TriggerUpdate();
        }
        catch (Exception ex)
        {
            throw new Exception(MediaConstants.ExpUnableToAddToPlaylist + listName + MediaConstants.ExpMediaPlayerInitFailed, ex);
        }
    }

    protected void ButtonCreateNewListClicked(object sender, EventArgs e)
    {
        if (String.IsNullOrEmpty(this.NewList.Value))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncShowCreateDialogFailed, true);
            return;
        }

        string currentList = this.NewList.Value;

        if (!_mediaAccess.IsPlaylistExisting(currentList))
        {
            // Later adds use the name that CreateNewPlaylist returns, not the text that was typed.
            currentList = _mediaAccess.CreateNewPlaylist(currentList);
        }

        if (_me != null)
        {
            _mediaAccess.AddMusicEntryToPlaylist(_me, currentList);
        }
        else if (_se != null)
        {
            _mediaAccess.AddMusicEntriesToPlaylist(_se.SearchPattern, currentList);
        }

        TriggerUpdate();
    }

    private void TriggerUpdate()
    {
        // Every successful playlist change ends here, closing the pop-up with an update of the
        // opener.
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncCloseWithUpdate, true);
    }
    protected void ButtonAlbumClicked(object sender, EventArgs e)
    {
        SearchPattern sp = new SearchPattern(SearchByEnum.Album, string.Empty, string.Empty);
        // The album keyword comes from GetKeyword(_me), while the artist search below puts
        // _me.Artist straight into the pattern.
        sp.SearchKeyword = sp.GetKeyword(_me);

        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncCloseWithUpdateAndSearch + HttpUtility.JavaScriptStringEncode(sp.ToString()) + "'); return false;", true);
    }
    protected void ButtonArtistClicked(object sender, EventArgs e)
    {
        SearchPattern sp = new SearchPattern(SearchByEnum.Artist, string.Empty, _me.Artist);

        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncCloseWithUpdateAndSearch + HttpUtility.JavaScriptStringEncode(sp.ToString()) + "'); return false;", true);
    }
    protected void ButtonYearClicked(object sender, EventArgs e)
    {
        // Year and genre searches are artist searches narrowed by a filter pattern on that field.
        SearchPattern sp = new SearchPattern(SearchByEnum.Artist, string.Empty, string.Empty);
        sp.Filter = new SearchPattern(SearchByEnum.Year, string.Empty, _me.Year);

        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncCloseWithUpdateAndSearch + HttpUtility.JavaScriptStringEncode(sp.ToString()) + "'); return false;", true);
    }
    protected void ButtonGenreClicked(object sender, EventArgs e)
    {
        SearchPattern sp = new SearchPattern(SearchByEnum.Artist, string.Empty, string.Empty);
        sp.Filter = new SearchPattern(SearchByEnum.Genre, string.Empty, _me.Genre);

        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, MediaStrings.FuncCloseWithUpdateAndSearch + HttpUtility.JavaScriptStringEncode(sp.ToString()) + "'); return false;", true);
    }
}
