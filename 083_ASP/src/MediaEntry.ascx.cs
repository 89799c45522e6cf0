/*
 * Builds one tile of a media list on the server. Callers set its properties, either directly or
 * through a Populate overload for a search entry, a radio station, a music file or a matrix
 * output. Page_Load then turns those values into the markup of the div controls. The only shared
 * state is the private fields behind the properties, and Page_Load only reads it, so values set
 * after Page_Load has run do not reach the rendered tile. Page_Load HTML-encodes the texts, picks
 * an image or a sized text symbol, wires the click handler and builds a background URL for an
 * image generator page from width, opacity and color.
 */
using Resources;
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class UserControls_MediaEntry : System.Web.UI.UserControl
{
    #region Private Declarations

    /// <summary>
    /// Handed to the client click handler; its format depends on the Populate overload: "pattern|"
    /// plus the Base64 search pattern for albums and artists, only the Base64 pattern for favorites
    /// and playlists, the raw id for radios, the Base64 filename for songs, and "entry|source"
    /// names for matrix tiles.
    /// </summary>
    private string metadata;
    private string title;
    private string subtitle;
    private string subtitle2;
    private string subtitle3;
    private string symbolPath;
    private string symbolText;
    private string symbolText2;
    private bool isLetterOnly;
    private string searchPattern;
    private bool disableClicks;
    private string onClick;
    private MediaType mediaType = MediaType.None;
    /// <summary>
    /// Opacity as text, put straight into the image URL; Page_Load lowers it to "20" when
    /// SymbolText2 is "0".
    /// </summary>
    private string opaque = "80";
    /// <summary>
    /// Hex digits without '#', or a color name such as "blue" set by Populate; it is placed
    /// unchanged into the image URL.
    /// </summary>
    private string color = "182A34";
    /// <summary>
    /// Tile width in pixels; it is ignored in letter-only mode, which always uses 60.
    /// </summary>
    private int width = 192;

    #endregion

    #region Page events

    protected void Page_Load(object sender, EventArgs e)
    {
        // Texts are HTML-encoded before going into InnerHtml, so markup in titles shows as text.
        divtitle.InnerHtml = Visi2Helper.HtmlEncode(this.Title);
        divsubtitle.InnerHtml = Visi2Helper.HtmlEncode(this.Subtitle);

        // Subtitle2 is encoded separately and appended after a line break, so the br tag stays
        // real markup.
        if (!string.IsNullOrEmpty(this.Subtitle2))
            divsubtitle.InnerHtml += "<br/>" + Visi2Helper.HtmlEncode(this.Subtitle2);

        if (!string.IsNullOrEmpty(this.Subtitle3))
            divsubsubtitle.InnerHtml = Visi2Helper.HtmlEncode(this.Subtitle3);

        // With neither an image nor a text symbol, the title picture is used so the symbol area is
        // not empty.
        if ((string.IsNullOrEmpty(this.SymbolPath)) && (string.IsNullOrEmpty(this.symbolText)))
            this.SymbolPath = "/Visi2/Theme/Media/media_pic_title.png";

        // The image and the text symbol are checked separately, so an entry that has both renders
        // both.
        if (!string.IsNullOrEmpty(this.SymbolPath))
        {
            var divImg = new HtmlGenericControl("img");
            divImg.Attributes["width"] = "50px";
            divImg.Attributes["height"] = "50px";
            divImg.Attributes["src"] = this.SymbolPath;

            divsymbol.Controls.Add(divImg);
        }
        else
            divsymbol.Controls.Clear();        

        // The font shrinks and moves down as the text grows: "A" gives 32px at top 9px, "ABCD"
        // gives 16px at top 17px, and anything over six characters gives 8px at top 21px.
        if (!string.IsNullOrEmpty(this.SymbolText))
        {
            if (SymbolText.Length == 1)            
                divsymboltext.Attributes["style"] = "font-size:32px;top:9px";

            if (SymbolText.Length == 2)
                divsymboltext.Attributes["style"] = "font-size:26px;top:12px";

            if (SymbolText.Length == 3)
                divsymboltext.Attributes["style"] = "font-size:20px;top:15px";

            if (SymbolText.Length == 4)
                divsymboltext.Attributes["style"] = "font-size:16px;top:17px";

            if (SymbolText.Length == 5)
                divsymboltext.Attributes["style"] = "font-size:12px;top:19px";

            if (SymbolText.Length == 6)
                divsymboltext.Attributes["style"] = "font-size:10px;top:20px";

            if (SymbolText.Length > 6)
                divsymboltext.Attributes["style"] = "font-size:8px;top:21px";

            // Text containing a space is wrapped in single quotes.
            if (SymbolText.Contains(" "))            
                divsymboltext.InnerHtml = "'" + Visi2Helper.HtmlEncode(SymbolText) + "'";            
            else
                divsymboltext.InnerHtml = Visi2Helper.HtmlEncode(SymbolText);

            // When text is the symbol, the symbol div's background image is cleared.
            divsymbol.Attributes["style"] = "background-repeat:no-repeat;background-image:url('');";

            // A count of "0" in SymbolText2 (see Populate's letter branch) dims the tile from
            // opacity 80 to 20.
            if (SymbolText2 == "0")
                opaque = "20";
        }
        else
        {
            divsymboltext.Controls.Clear();
            // With no text symbol, the symbol area gets a plain gray background.
            divsymbol.Attributes["style"] = "background-color:#86929A;";
        }

        #region Generate Image

        // A custom OnClick is used exactly as given. Otherwise mediaEntryClicked gets the metadata
        // and the search pattern; the pattern is HTML-encoded first and then JavaScript-encoded.
        if (!disableClicks)
        {
            if (!string.IsNullOrEmpty(this.onClick))
                divmain.Attributes["onclick"] = this.onClick;
            else
                divmain.Attributes["onclick"] = "mediaEntryClicked(this, event, '" + System.Web.HttpUtility.JavaScriptStringEncode(this.Metadata) + "', '" + System.Web.HttpUtility.JavaScriptStringEncode(System.Web.HttpUtility.HtmlEncode(searchPattern)) + "');";
        }
        
        string cPPS = string.Empty;

        // The "&CPPS=0" suffix goes on the generator URL only when CPPS.YesOrNoAdvanced reports
        // false for the application.
        if (!CPPS.YesOrNoAdvanced(Application))
            cPPS = "&CPPS=0";

        // Letter tiles are fixed at 60x60, shift the symbol text 2px left and show SymbolText2.
        // Other tiles use Width, so the default 192 gives "W=192&H=60" and SymbolText2 stays
        // hidden.
        if (this.isLetterOnly)
        {             
            divmain.Attributes["style"] = "width:60px;background-repeat:no-repeat;background-image:url('/Visi2/UserControls/ControlImageGenerator.aspx?Type=mediaentry&W=60&H=60&Opaque=" + opaque + "&Color=" + color + cPPS + "');";
            // This appends to the style set by the length rules above; without a symbol text it
            // becomes just ";left:2px".
            divsymboltext.Attributes["style"] += ";left:2px";

            divsymboltext2.Attributes["style"] = string.Empty;
            divsymboltext2.InnerHtml = Visi2Helper.HtmlEncode(SymbolText2);
        }
        else
        {
            divmain.Attributes["style"] = "width:" + Width + "px;background-repeat:no-repeat;background-image:url('/Visi2/UserControls/ControlImageGenerator.aspx?Type=mediaentry&W=" + this.Width + "&H=60&Opaque=" + opaque + "&Color=" + color + cPPS + "');";
            divsymboltext2.Attributes["style"] = "display:none";
        }

        #endregion

        // The style is reset first so that only the types without an icon are hidden below.
        divsmallsymbol.Attributes["style"] = string.Empty;

        // Only artist, album, song and radio tiles get an icon class; every other type, including
        // Matrix and None, hides the small symbol.
        if (MediaType == MediaType.MusicArtist)
            divsmallsymbol.Attributes["class"] = "smallsymbolnew tmi-microphone-singer";

        else if (MediaType == MediaType.MusicAlbum)
            divsmallsymbol.Attributes["class"] = "smallsymbolnew tmi-disc";

        else if (MediaType == MediaType.MusicSong)
            divsmallsymbol.Attributes["class"] = "smallsymbolnew tmi-music";

        else if (MediaType == MediaType.Radiostation)
            divsmallsymbol.Attributes["class"] = "smallsymbolnew tmi-radio";

        else
            divsmallsymbol.Attributes["style"] = "display:none";
    }

    #endregion

    #region Public Properties

    public string Metadata              { get { return metadata;        } set { metadata = value;        } }
    public string Title                 { get { return title;           } set { title = value;           } }
    public string Subtitle              { get { return subtitle;        } set { subtitle = value;        } }
    public string Subtitle2             { get { return subtitle2;       } set { subtitle2 = value;       } }
    public string Subtitle3             { get { return subtitle3;       } set { subtitle3 = value;       } }
    public string SymbolPath            { get { return symbolPath;      } set { symbolPath = value;      } }
    public string SymbolText            { get { return symbolText;      } set { symbolText = value;      } }
    public string SymbolText2           { get { return symbolText2;     } set { symbolText2 = value;     } }
    public string SearchPattern         { get { return searchPattern;   } set { searchPattern = value;   } }
    public bool IsLetterOnly            { get { return isLetterOnly;    } set { isLetterOnly = value;    } }
    public string Color                 { get { return color;           } set { color = value;           } }
    public MediaType MediaType          { get { return mediaType;       } set { mediaType = value;       } }
    public bool DisableClicks           { get { return disableClicks;   } set { disableClicks = value;   } }
    public int Width                    { get { return width;           } set { width = value;           } }
    public string OnClick               { get { return onClick;         } set { onClick = value;         } }

    #endregion

    #region Public Methods

    /// <summary>
    /// Fills the tile from a search result. A positive entryWidth overrides Width, and zero or
    /// negative keeps the current value.
    /// </summary>
    public void Populate(MediaAccess mediaAccess, SearchEntry searchEntry, int entryWidth)
    {
        if (entryWidth > 0)
            Width = entryWidth;

        Title = searchEntry.Title;
        Subtitle = searchEntry.Subtitle1;

        // If Subtitle1 is empty, Subtitle2 moves up to the first line; otherwise it becomes the
        // second line.
        if (string.IsNullOrEmpty(Subtitle))
            Subtitle = searchEntry.Subtitle2;
        else
            Subtitle2 = searchEntry.Subtitle2;

        this.SearchPattern = searchEntry.SearchPattern.ToString();

        // Image order: an explicit path first, then an album cover looked up only when both the
        // artist and the album are present.
        if (!string.IsNullOrEmpty(searchEntry.SymbolPath))
            SymbolPath = searchEntry.SymbolPath;
        else if ((!string.IsNullOrEmpty(searchEntry.CoverAlbum)) && (!string.IsNullOrEmpty(searchEntry.CoverArtist)))
            SymbolPath = mediaAccess.GetAlbumCoverFullPath(searchEntry.CoverArtist, searchEntry.CoverAlbum);

        if (!string.IsNullOrEmpty(searchEntry.SymbolText))
            SymbolText = searchEntry.SymbolText;

        // Letter entries drop their texts and turn gray. The count goes into SymbolText2 when it
        // is positive or the pattern is known to return nothing, so a zero count reaches Page_Load
        // as "0" and dims the tile.
        if (searchEntry.IsLetter)
        {
            IsLetterOnly = true;
            Title = string.Empty;
            Subtitle = string.Empty;
            Subtitle2 = string.Empty;
            Color = "4F5D65";

            if ((searchEntry.Count > 0) || (searchEntry.ThisPatternWillReturnNoValues))
            {
                SymbolText2 = searchEntry.Count + string.Empty;

                // Unfiltered artist and album searches replace the entry's count with one computed
                // by mediaAccess from the pattern.
                if ((searchEntry.SearchPattern.SearchBy == SearchByEnum.MusicArtist) && (searchEntry.SearchPattern.Filter == null))
                    SymbolText2 = mediaAccess.GetNumberOfMusicArtists(searchEntry.SearchPattern) + string.Empty;
                else if ((searchEntry.SearchPattern.SearchBy == SearchByEnum.MusicAlbum) && (searchEntry.SearchPattern.Filter == null))
                    SymbolText2 = mediaAccess.GetNumberOfMusicAlbums(searchEntry.SearchPattern) + string.Empty;
            }
        }

        // Albums default to the album picture, are colored green and get a "pattern|" metadata
        // prefix; the subtitles are filled only when GetAlbum finds the album.
        if (searchEntry.IsMusicAlbum)
        {
            if (string.IsNullOrEmpty(SymbolPath))
                SymbolPath = "/Visi2/Theme/Media/media_pic_album.png";

            this.MediaType = MediaType.MusicAlbum;
            Color = "006600";
            Metadata = "pattern|" + Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());

            AlbumEntry albumEntry = mediaAccess.GetAlbum(searchEntry.SearchPattern);

            if (albumEntry != null)
            {
                // This tests the entry's SearchBy, whereas the letter branch above tests the
                // pattern's SearchBy.
                if (searchEntry.SearchBy == SearchByEnum.MusicArtist)
                {
                    int numberOfSongsByPattern = albumEntry.GetNumberOfSongsByPattern(searchEntry.SearchPattern);
                    Subtitle2 = numberOfSongsByPattern + " " + Resource.CONFIG_MUSIC_SONG_TITLE;

                    if (albumEntry.Artists.Count > 1)
                        Subtitle = albumEntry.Artists.Count + " " + Resource.CONFIG_MUSIC_VARIOUS_INTREPRET;

                    // When only part of the album matches, the total is added: 3 of 12 songs gives
                    // "3 <song title> (12 <total>)".
                    if (numberOfSongsByPattern != albumEntry.NumberOfSongs)
                        Subtitle2 += " (" + albumEntry.NumberOfSongs + " " + Resource.TOTAL + ")";
                }
                else
                    Subtitle2 = albumEntry.NumberOfSongs + " " + Resource.CONFIG_MUSIC_SONG_TITLE;

                // Subtitle3 is cleared only when the album was found.
                Subtitle3 = string.Empty;
            }            
        }
        else if (searchEntry.IsMusicArtist)
        {
            if (string.IsNullOrEmpty(SymbolPath))
                SymbolPath = "/Visi2/Theme/Media/media_pic_artist.png";

            MediaType = MediaType.MusicArtist;
            Color = "blue";
            Metadata = "pattern|" + Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());

            ArtistEntry artistEntry = mediaAccess.GetArtist(searchEntry.SearchPattern);

            if (artistEntry != null )
            {
                int numberOfAlbumsByPattern = artistEntry.GetNumberOfAlbumsByPattern(searchEntry.SearchPattern);
                int numberOfSongsByPattern = artistEntry.GetNumberOfSongsByPattern(searchEntry.SearchPattern);

                // Chooses the singular album label for exactly 1 and the plural for every other
                // count, including 0.
                Subtitle = numberOfAlbumsByPattern == 1 ? "1 " + Resource.CONFIG_MUSIC_ALBUM : numberOfAlbumsByPattern + " " + Resource.CONFIG_MUSIC_ALBUMS;
                Subtitle2 = numberOfSongsByPattern + " " + Resource.CONFIG_MUSIC_SONG_TITLE;
            }
        }
        else if ((searchEntry.SearchBy == SearchByEnum.RadioFavorites) && (!string.IsNullOrEmpty(searchEntry.SearchPattern.SearchKeyword)))
        {
            // Favorites and playlists are handled only when the pattern has a keyword; their
            // metadata has no "pattern|" prefix.
            MediaType = MediaType.RadioFavorite;
            Color = "red";
            Metadata = Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());
        }
        else if ((searchEntry.SearchBy == SearchByEnum.MusicPlaylist) && (!string.IsNullOrEmpty(searchEntry.SearchPattern.SearchKeyword)))
        {
            MediaType = MediaType.MusicPlaylist;
            Color = "red";
            Metadata = Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());
        }

        // Last fallback, used only when there is no image and the entry gave no symbol text. A
        // filter's SearchBy takes precedence over the entry's. Kinds not listed leave the path
        // empty, and Page_Load then falls back to the title picture if there is also no symbol
        // text.
        if ((string.IsNullOrEmpty(SymbolPath)) && (string.IsNullOrEmpty(searchEntry.SymbolText)))
        {
            SearchByEnum actSearchBy = searchEntry.SearchBy;

            if (searchEntry.SearchPattern.Filter != null)
                actSearchBy = searchEntry.SearchPattern.Filter.SearchBy;

            if (actSearchBy == SearchByEnum.Year)
                SymbolPath = "/Visi2/Theme/Media/media_pic_year.png";

            else if (actSearchBy == SearchByEnum.MusicAlbum)
                SymbolPath = "/Visi2/Theme/Media/media_pic_album.png";

            else if (actSearchBy == SearchByEnum.MusicArtist)
                SymbolPath = "/Visi2/Theme/Media/media_pic_artist.png";

            else if (actSearchBy == SearchByEnum.Pattern)
                SymbolPath = "/Visi2/Theme/Media/media_pic_text.png";

            else if (actSearchBy == SearchByEnum.Genre)
                SymbolPath = "/Visi2/Theme/Media/media_pic_genre.png";

            else if (actSearchBy == SearchByEnum.Title)
                SymbolPath = "/Visi2/Theme/Media/media_pic_title.png";

            else if (actSearchBy == SearchByEnum.Country)
                SymbolPath = "/Visi2/Theme/Media/media_pic_country.png";

            else if (actSearchBy == SearchByEnum.Text)
                SymbolPath = "/Visi2/Theme/Media/media_pic_text.png";

            else if (actSearchBy == SearchByEnum.Subgenre)
                SymbolPath = "/Visi2/Theme/Media/media_pic_genre.png";

            else if (actSearchBy == SearchByEnum.History)
                SymbolPath = "/Visi2/Theme/Media/media_pic_history.png";

            else if (actSearchBy == SearchByEnum.RadioName)
                SymbolPath = "/Visi2/Theme/Media/media_pic_radioname.png";

            else if ((actSearchBy == SearchByEnum.Random) || (actSearchBy == SearchByEnum.AllTitles))
                SymbolPath = "/Visi2/Theme/Media/media_pic_random.png";
        }
    }

    public void Populate(MediaAccess mediaAccess, RadioEntry radioEntry)
    {
        // Passing the current Width means the width check in the three-argument overload keeps it,
        // so this overload leaves the width unchanged.
        Populate(mediaAccess, radioEntry, Width);
    }

    public void Populate(MediaAccess mediaAccess, RadioEntry radioEntry, int entryWidth)
    {
        if (entryWidth > 0)
            Width = entryWidth;

        // The radio id is used as metadata without any encoding.
        Metadata = radioEntry.Id;
        MediaType = MediaType.Radiostation;
        Title = radioEntry.Title;
        Subtitle = radioEntry.Genre;

        // A subgenre is appended as "Genre - Subgenre".
        if (!string.IsNullOrEmpty(radioEntry.Subgenre))
            Subtitle += " - " + radioEntry.Subgenre;
                
        Subtitle2 = radioEntry.Country;
        this.SearchPattern = string.Empty;
        SymbolPath = mediaAccess.GetRadioCoverFullPath(radioEntry);

        // Loaded and unloaded stations differ only in background color.
        if (radioEntry.IsLoaded)
            Color = "182A34";
        else
            Color = "0F222D";
    }

    public void Populate(MediaAccess mediaAccess, MusicEntry radioEntry)
    {
        // Forwards with the current Width, so the width stays unchanged.
        Populate(mediaAccess, radioEntry, Width);
    }

    public void Populate(MediaAccess mediaAccess, MusicEntry musicEntry, int entryWidth)
    {
        if (entryWidth > 0)
            Width = entryWidth;

        // The filename is Base64-encoded so it fits into the metadata string.
        Metadata = Visi2Helper.Base64Encode(musicEntry.Filename);        
        MediaType = MediaType.MusicSong;
        Title = musicEntry.Title;
        Subtitle = musicEntry.Artist;
        Subtitle2 = musicEntry.Album;
        this.SearchPattern = string.Empty;
        SymbolPath = mediaAccess.GetAlbumCoverFullPath(musicEntry);

        // When no album cover path is returned, the title picture is used.
        if (string.IsNullOrEmpty(SymbolPath))
            SymbolPath = "/Visi2/Theme/Media/media_pic_title.png";
        
        Color = "182A34";
    }

    /// <summary>
    /// Fills a matrix output tile. It is marked active when its ActSource equals the source's entry
    /// name, or, with no source given, when ActSource is empty.
    /// </summary>
    public void PopulateForMatrix(HouseBaseAccess hbaMediaTube, HouseBaseAccess hbaSource = null, bool showVolume = false)
    {
        bool isActive;

        if (hbaSource != null)
            isActive = hbaMediaTube.ReadText("ActSource", string.Empty) == hbaSource.EntryName;
        else
            isActive = hbaMediaTube.ReadText("ActSource", string.Empty) == string.Empty;

        SymbolPath = "/Visi2/Theme/Symbols/Bt-Matrix-Black.png";

        Title = hbaMediaTube.ReadText("Description", string.Empty);

        if (string.IsNullOrEmpty(Title))        
            Title = hbaMediaTube.EntryName;

        // The description falls back to the entry name, and the result is passed through
        // ConvertReplaceCharToCRLF.
        Title = Visi2Helper.ConvertReplaceCharToCRLF(Title);

                
        if (showVolume)
        {
            int volume;
            // The volume is read on a 0 to 255 scale, and a value that fails to parse stays 0. For
            // example, 128/255 ≈ 0.502 is shown as "50%", and 255 as "100%".
            int.TryParse(hbaMediaTube.ReadText("ParVolume", "0"), out volume);
            
            Subtitle2 = "Volume: " + (volume / 255f).ToString("##%");

            // Any ParMute value other than "0" counts as muted.
            if (hbaMediaTube.ReadText("ParMute","0") != "0")
                Subtitle2 += " (" + Resources.Resource.MUTED + ")" ;
        }

        // Active outputs are gold; inactive ones use the same gray as letter tiles.
        Color = isActive ? "E1AF4D" : "4F5D65";

        Metadata =  hbaMediaTube.EntryName;

        // With a source, the metadata becomes "output|source", which keeps the pair distinct per
        // tile.
        if (hbaSource != null)
            Metadata += "|" + hbaSource.EntryName;

        // Matrix is not among the types that get an icon, so Page_Load hides the small symbol.
        MediaType = MediaType.Matrix;
    }

    #endregion
}
