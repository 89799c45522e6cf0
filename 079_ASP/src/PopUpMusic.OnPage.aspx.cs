/*
 * A popup page for browsing music. On first load it shows or hides its buttons from "true"
 * query-string flags and, when playlists are asked for, fills the playlist list box from the
 * database. Creating a new list inserts a Playlist row, stores its ID in VAR, moves any waiting
 * picture into the playlist folder and refreshes the list. The Album, Artist, Year and Genre
 * buttons form a linked group: each click sets the clicked button's symbol or text and resets the
 * others. That state lives in each Button control's Symbol (ViewState) and Text.
 */
using HouseBaseData;
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Media_PopUpMusic : System.Web.UI.Page
{

    protected void Page_Load(object sender, EventArgs e)
    {
        // Visibility is set only on the first request; postbacks keep what view state restored.
        if (!IsPostBack)
        {
            // Any value other than exactly "true", including a missing key, hides the button.
            if (Request.QueryString["Select"] == "true") ButtonSelect.Visible = true;
            else ButtonSelect.Visible = false;
            if (Request.QueryString["Play"] == "true") ButtonPlay.Visible = true; else ButtonPlay.Visible = false;
            if (Request.QueryString["PlayPlus"] == "true") ButtonPlayPlus.Visible = true; else ButtonPlayPlus.Visible = false;
            if (Request.QueryString["Add"] == "true") ButtonAdd.Visible = true; else ButtonAdd.Visible = false;
            if (Request.QueryString["Remove"] == "true") ButtonRemove.Visible = true; else ButtonRemove.Visible = false;
            if (Request.QueryString["Album"] == "true") ButtonAlbum.Visible = true; else ButtonAlbum.Visible = false;
            if (Request.QueryString["Artist"] == "true") ButtonArtist.Visible = true; else ButtonArtist.Visible = false;
            if (Request.QueryString["Genre"] == "true") ButtonGenre.Visible = true; else ButtonGenre.Visible = false;
            if (Request.QueryString["Year"] == "true") ButtonYear.Visible = true; else ButtonYear.Visible = false;

            if (Request.QueryString["Playlists"] == "true")
            {
                refreshList();
                // The list is revealed by dropping its inline display style rather than through
                // Visible.
                playlists.Style.Remove("display");
                // NewList is read only inside the Playlists branch, so on its own it has no
                // effect.
                if (Request.QueryString["NewList"] == "true") ButtonNewList.Style.Remove("display");

            }
            else
            {
                // Without Playlists, the Play, PlayPlus, Add and Remove buttons are hidden
                // whatever their own flags said.
                playlists.Visible = false;
                ButtonPlay.Visible = false;
                ButtonPlayPlus.Visible = false;
                ButtonAdd.Visible = false;
                ButtonRemove.Visible = false;
            }
        }
    }

    #region Events
    #region Buttons

    protected void ButtonCreateNewListClicked(object sender, EventArgs e)
    {
        // If the MEDIA_PATH_PLAYLIST setting is missing, ToString on the null result throws.
        Location pictureLocation = new Location(ConfigurationManager.AppSettings["MEDIA_PATH_PLAYLIST"].ToString());
        Location pictureLocationTemp = new Location(pictureLocation + "/Temp", true);

        string sql;
        // The hidden field holds the new list's name; when it is empty nothing is created.
        if (!String.IsNullOrEmpty(BradeTix.Value))
        {
            // The yyyyMMddHHmmssfff stamp runs down to milliseconds, giving 17 digits in the file
            // name.
            string pictureName = "PlayListItem_" + DateTime.Now.ToString("yyyyMMddHHmmssfff") + ".png";
            // Only the name and creator are parameters; every other column gets a fixed default,
            // and ToYear is next year. The SELECT of SCOPE_IDENTITY returns the new row's ID.
            sql = "INSERT INTO Playlist (Name, Picture, SubTitle, FromYear, ToYear, Style, Favorites, ForbiddenNodes, PerformanceMonitoringNode, RestartNodes, LastPlayed, Lastsmssend, LastEmailSend,UICommandPath,Creator, ShareWithAll) values ("
                + "@name"
                + ",'" + pictureName + "'"
                + ",'CustomPlaylist - " + DateTime.Now.ToString("yyyyMMddHHmmssfff") + "'"
                + ",'1900'"
                + ",'" + (DateTime.Today.Year + 1).ToString() + "'"
                + ",'1'"
                + ",''"
                + ",''"
                + ",''"
                + ",''"
                + ",'2001-01-01T00:00:00'"
                + ",'2001-01-01T00:00:00'"
                + ",'2001-01-01T00:00:00'"
                + ",'/Unknown'"
                + ",@creator"
                + ",1);SELECT CAST(SCOPE_IDENTITY() AS int);";
            // This second INSERT runs in the same batch. Since ExecuteScalar reads the first
            // column of the first result set, the scalar is still the ID from the SELECT. The
            // NodeId comes from VAR's INPUT_PREFIX row.
            sql = sql + "INSERT INTO " + LinkName.Variables + " (Value, Name, NodeId) VALUES('Playlist_Administration', 'GUI_CURRENT_MEDIACENTER_EVENT', (SELECT Value FROM VAR WHERE Name = 'INPUT_PREFIX'));";
            List<DB.Parameter> insertParameters = new List<DB.Parameter>();
            insertParameters.Add(new DB.Parameter("@name", BradeTix.Value));
            insertParameters.Add(new DB.Parameter("@creator", LogedUser.Identifier));
            int newId = Convert.ToInt32(new DB().SQLExecuteScalar(sql, insertParameters));
            List<DB.Parameter> parameters = new List<DB.Parameter>();
            parameters.Add(new DB.Parameter("@val", newId.ToString()));
            // Records the new list as the current media-centre playlist in VAR.
            new DB().SQLExecuteNonQuery("UPDATE VAR SET Value = @val where Name = 'GUI_CURRENT_MEDIACENTER_PLAYLIST';", parameters);
            // A picture is moved only if a temp file with exactly this generated name exists. It
            // is renamed to "Playlist_" plus the ID, with no extension.
            if (System.IO.File.Exists(pictureLocationTemp.LocationIO + @"/" + pictureName))
            {
                System.IO.File.Move(pictureLocationTemp.LocationIO + @"/" + pictureName, pictureLocation.LocationIO + @"/Playlist_" + newId);
            }
            // Rebinds the list box so the new playlist appears.
            refreshList();
        }
    }

    protected void ButtonSelectClicked(object sender, EventArgs e)
    {
    }

    protected void ButtonPlayClicked(object sender, EventArgs e)
    {
    }

    protected void ButtonPlayPlusClicked(object sender, EventArgs e)
    {
    }

    protected void ButtonAddClicked(object sender, EventArgs e)
    {
    }

    protected void ButtonRemoveClicked(object sender, EventArgs e)
    {
    }

    protected void ButtonAlbumClicked(object sender, EventArgs e)
    {
        // If Album shows a text label, it becomes the icon "tmi-disc", Artist and Year go back to
        // text labels, and Genre goes back to its icon. Otherwise Album cycles "tmi-disc", then
        // "tmi-disc-plus", then "tmi-disc" again. Only the step to plus resets the others.
        if (ButtonAlbum.Text != "" && ButtonAlbum.Text != null)
        {
            ButtonAlbum.Symbol = "tmi-disc";
            ButtonAlbum.Text = "";
            ButtonArtist.Symbol = null;
            ButtonArtist.Text = Resources.Resource.POPUP_MUSIC_ARTIST;
            ButtonYear.Symbol = null;
            ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
            ButtonGenre.Symbol = "tmi-genre";
            ButtonGenre.Text = "";
        }
        else
        {
            if (ButtonAlbum.Symbol == "tmi-disc")
            {
                ButtonAlbum.Symbol = "tmi-disc-plus";
                ButtonArtist.Symbol = null;
                ButtonArtist.Text = Resources.Resource.POPUP_MUSIC_ARTIST;
                ButtonYear.Symbol = null;
                ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
                ButtonGenre.Symbol = "tmi-genre";
                ButtonGenre.Text = "";
            }
            else ButtonAlbum.Symbol = "tmi-disc";
        }
    }

    protected void ButtonArtistClicked(object sender, EventArgs e)
    {
        // Same pattern as Album, except that Album is also reset to its icon here. Clicks cycle
        // Artist from label to "tmi-microphone-singer", then to "-plus", then back.
        if (ButtonArtist.Text != "" && ButtonArtist.Text != null)
        {
            ButtonAlbum.Symbol = "tmi-disc";
            ButtonAlbum.Text = "";
            ButtonArtist.Symbol = "tmi-microphone-singer";
            ButtonArtist.Text = "";
            ButtonYear.Symbol = null;
            ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
            ButtonGenre.Symbol = "tmi-genre";
            ButtonGenre.Text = "";
        }
        else
        {
            if (ButtonArtist.Symbol == "tmi-microphone-singer")
            {
                ButtonAlbum.Symbol = "tmi-disc";
                ButtonAlbum.Text = "";
                ButtonArtist.Symbol = "tmi-microphone-singer-plus";
                ButtonYear.Symbol = null;
                ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
                ButtonGenre.Symbol = "tmi-genre";
                ButtonGenre.Text = "";
            }
            else ButtonArtist.Symbol = "tmi-microphone-singer";
        }
    }

    protected void ButtonYearClicked(object sender, EventArgs e)
    {
        // The test is inverted compared with the other buttons. An empty Year text brings back its
        // label and sets every other button to its icon.
        if (ButtonYear.Text == "" || ButtonYear.Text == null)
        {
            ButtonAlbum.Symbol = "tmi-disc";
            ButtonAlbum.Text = "";
            ButtonArtist.Symbol = "tmi-microphone-singer";
            ButtonArtist.Text = "";
            ButtonYear.Symbol = null;
            ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
            ButtonGenre.Symbol = "tmi-genre";
            ButtonGenre.Text = "";
        }
        else
        {
            // Symbol null means the plain label state. Setting it to "" stores a non-null value in
            // ViewState, which marks the "select" state. A click from there goes back to null and
            // the plain label.
            if (ButtonYear.Symbol == null)
            {
                ButtonAlbum.Symbol = "tmi-disc";
                ButtonAlbum.Text = "";
                ButtonArtist.Symbol = "tmi-microphone-singer";
                ButtonArtist.Text = "";
                ButtonYear.Symbol = "";
                ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR_SELECT;
                ButtonGenre.Symbol = "tmi-genre";
                ButtonGenre.Text = "";
            }
            else
            {
                ButtonYear.Symbol = null;
                ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
            }
        }
    }

    protected void ButtonGenreClicked(object sender, EventArgs e)
    {
        // A Genre text label resets all four buttons: the three others to their default state and
        // Genre to "tmi-genre".
        if (ButtonGenre.Text != "" && ButtonGenre.Text != null)
        {
            ButtonAlbum.Symbol = "tmi-disc";
            ButtonAlbum.Text = "";
            ButtonArtist.Symbol = "tmi-microphone-singer";
            ButtonArtist.Text = "";
            ButtonYear.Symbol = null;
            ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
            ButtonGenre.Symbol = "tmi-genre";
            ButtonGenre.Text = "";
        }
        else
        {
            // Otherwise Genre toggles between "tmi-genre" and "tmi-genre-plus", and only the step
            // to plus resets the others.
            if (ButtonGenre.Symbol == "tmi-genre")
            {
                ButtonAlbum.Symbol = "tmi-disc";
                ButtonAlbum.Text = "";
                ButtonArtist.Symbol = "tmi-microphone-singer";
                ButtonArtist.Text = "";
                ButtonYear.Symbol = null;
                ButtonYear.Text = Resources.Resource.POPUP_MUSIC_YEAR;
                ButtonGenre.Symbol = "tmi-genre-plus";
            }
            else ButtonGenre.Symbol = "tmi-genre";
        }
    }
    #endregion

    #region DropDownLists

    protected void ListBoxPlaylists_SelectedIndexChanged(object sender, EventArgs e)
    {
    }
    #endregion
    #endregion

    #region support

    #region getDictionaryValues
    /// <summary>
    /// Only lists shared with everyone or made by this user are shown. Lists with the same name
    /// are each shown with their own ID.
    /// </summary>
    private void refreshList()
    {
        var pairs = new List<KeyValuePair<string, string>>();
        // Rows with a null Name are left out of the list.
        String sql = "SELECT * FROM Playlist WHERE (ShareWithAll=1 OR Creator=@creator) AND Name IS NOT NULL";
        List<DB.Parameter> parameters = new List<DB.Parameter>();
        parameters.Add(new DB.Parameter("@creator", LogedUser.Identifier));
        DataTable dt = new DB().SQLExecuteDataTable(sql, parameters);
        // Each pair holds the name as Key and the ID as Value, so the list box shows names and
        // posts back IDs.
        foreach (DataRow dr in dt.Rows)
            pairs.Add(new KeyValuePair<string, string>(dr["Name"].ToString(), dr["ID"].ToString()));
        ListBoxPlaylists.DataSource = pairs;
        ListBoxPlaylists.DataValueField = "Value";
        ListBoxPlaylists.DataTextField = "Key";
        ListBoxPlaylists.DataBind();
    }

    #endregion
    #endregion
}
