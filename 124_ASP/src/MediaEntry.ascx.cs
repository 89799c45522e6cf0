/*
 * Renders one clickable media tile as an ASP.NET user control. The tile has a title, up to three
 * subtitle lines, a cover image or short symbol text, and a small media-type marker. The Populate
 * overloads and PopulateForMatrix fill the public properties from a search entry, radio entry,
 * music entry or a pair of house-base accesses. They choose the color, media type, metadata and
 * fallback images. Page_Load then turns those properties into markup and CSS classes on the
 * server-side divs, so the properties must be set before Page_Load runs to appear. The private
 * backgroundClass field is set by the constructor and read by Page_Load, which may switch it to
 * light gray first.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

using InterfacesAndClasses;

    public partial class UserControls_MediaEntry : System.Web.UI.UserControl
    {
        /// <summary>
        /// Defaults apply when no Populate call overrides them: MediaType.None, which later gets
        /// the removetitle marker class; a white background; the lightblue color; and a width of
        /// 192, which Page_Load splices into the media_icon and media_active class names.
        /// </summary>
        public UserControls_MediaEntry()
        {
            this.MediaType       = MediaType.None;
            this.backgroundClass = "white";
            this.Color           = "lightblue";
            this.Width           = 192;
        }

        protected void Page_Load(object sender, EventArgs e)
        {
            // Text values are HTML-encoded before going into InnerHtml, so titles show literally;
            // the br and span markup added below is written around the encoded text.
            divtitle.InnerHtml = Visi2Helper.HtmlEncode(this.Title);
            divsubtitle.InnerHtml = Visi2Helper.HtmlEncode(this.Subtitle);

            if (!String.IsNullOrEmpty(this.Subtitle2))
            {
                // Subtitle2 is appended to the same div as Subtitle after a line break, so both
                // share one block, while Subtitle3 gets a div of its own.
                divsubtitle.InnerHtml += "<br/>" + Visi2Helper.HtmlEncode(this.Subtitle2);
            }
            
            if (!String.IsNullOrEmpty(this.Subtitle3))
            {
                divsubsubtitle.InnerHtml = Visi2Helper.HtmlEncode(this.Subtitle3);
            }

            // With neither an image nor symbol text, a generic database picture is used, so the
            // symbol area is never left empty.
            if ((String.IsNullOrEmpty(this.SymbolPath)) && (String.IsNullOrEmpty(this.SymbolText)))
            {
                this.SymbolPath = @"images\media_database.png";
            }
            
            if (!String.IsNullOrEmpty(this.SymbolPath))
            {
                // SymbolPath goes into src exactly as given, so relative paths with backslashes,
                // like the defaults set by Populate, are passed through unchanged.
                System.Web.UI.HtmlControls.HtmlGenericControl img = new System.Web.UI.HtmlControls.HtmlGenericControl("img");
                img.Attributes["class"] = "cover";
                img.Attributes["alt"] = "symbol";
                img.Attributes["src"] = this.SymbolPath;

                divsymbol.Controls.Add(img);
            }
            else
            {
                // Without an image, any child controls declared inside the symbol div are removed.
                divsymbol.Controls.Clear();
            }
            
            if (!String.IsNullOrEmpty(this.SymbolText))
            {
                // A CSS class is picked by text length: one class each for lengths 1 to 6, and
                // symboltext7 for anything longer. For example, "AB" gives symboltext2 and a
                // nine-character text gives symboltext7. The conditions exclude each other, so
                // exactly one of these ifs applies.
                if (this.SymbolText.Length == 1)
                {
                    divsymboltext.Attributes["class"] = "symboltext1";
                }
                if (this.SymbolText.Length == 2)
                {
                    divsymboltext.Attributes["class"] = "symboltext2";
                }
                if (this.SymbolText.Length == 3)
                {
                    divsymboltext.Attributes["class"] = "symboltext3";
                }
                if (this.SymbolText.Length == 4)
                {
                    divsymboltext.Attributes["class"] = "symboltext4";
                }
                if (this.SymbolText.Length == 5)
                {
                    divsymboltext.Attributes["class"] = "symboltext5";
                }
                if (this.SymbolText.Length == 6)
                {
                    divsymboltext.Attributes["class"] = "symboltext6";
                }
                if (this.SymbolText.Length > 6)
                {
                    divsymboltext.Attributes["class"] = "symboltext7";
                }
                // Text containing a slash is additionally wrapped in a half-size span, on top of
                // the length class chosen above.
                if (this.SymbolText.Contains("/"))
                {
                    divsymboltext.InnerHtml = "<span style='font-size: 0.5em'>" + Visi2Helper.HtmlEncode(this.SymbolText) + "</span>";
                }
                else
                {
                    divsymboltext.InnerHtml = Visi2Helper.HtmlEncode(this.SymbolText);
                }

                // The symbol container uses the symbol class when symbol text exists, and
                // symbol_white in the else branch.
                divsymbol.Attributes["class"] = "symbol";
                // A letter tile whose count text is exactly "&nbsp;" gets a light gray background
                // instead of white; this test must run before the class string is built further
                // down.
                if (SymbolText2 == "&nbsp;")
                {
                    this.backgroundClass = "lightgray";
                }
            }
            else
            {
                // Without symbol text, children of the text div are removed.
                divsymboltext.Controls.Clear();
                divsymbol.Attributes["class"] = "symbol_white";
            }

            // DisableClicks leaves the onclick attribute unset entirely. Otherwise a
            // caller-supplied OnClick script wins, and the fallback calls searchLevel1 with
            // Metadata and SearchPattern as quoted arguments.
            if (!this.DisableClicks)
            {
                // with event (normal handling)
                if (!String.IsNullOrEmpty(this.OnClick))
                {
                    divmain.Attributes["onclick"] = this.OnClick;
                }
                else
                {
                    // SearchPattern is HTML-encoded and then JavaScript-string-encoded, while
                    // Metadata only gets the JavaScript step; both land inside single-quoted
                    // arguments of the call.
                    divmain.Attributes["onclick"] = "searchLevel1('" + HttpUtility.JavaScriptStringEncode(this.Metadata) + "', '', '" + HttpUtility.JavaScriptStringEncode(HttpUtility.HtmlEncode(this.SearchPattern)) + "', '', '');";
                }
            }

            // This holds an extra class appended to the main div's class list. It stays empty
            // unless CPPS.YesOrNoAdvanced returns false for the application, and the leading space
            // is needed because the value is concatenated directly.
            string eventBubbleBubbleText = string.Empty;
            if (!CPPS.YesOrNoAdvanced(this.Application))
            {
                eventBubbleBubbleText += " eventbubble";
            }

            // Letter tiles use backgroundClass and Color in the main class, and show SymbolText2
            // (the count set by Populate) in the second text div. Normal tiles put Width into the
            // class names and mark the second text div as symbol_empty.
            if (this.IsLetterOnly == true)
            {
                divmain.Attributes["class"]      = "media_icon_letter" + this.backgroundClass + "media_active_letter" + this.Color + eventBubbleBubbleText +
                                                                                                                                                             " matrix_title_short_multiline";
                // Because this uses +=, the length class chosen earlier is kept and symbol_letter
                // is added after it.
                divsymboltext.Attributes["class"] += " symbol_letter";
                divsymboltext2.Attributes["class"] = string.Empty;
                divsymboltext2.InnerHtml = SymbolText2;
            }

            else
            {
                // With the defaults (Width 192, white background, lightblue), this string starts
                // "media_icon192media_active192 white lightblue", followed by the optional
                // eventbubble class and matrix_title_short_multiline.
                divmain.Attributes["class"]        = "media_icon" + this.Width + "media_active" + this.Width + " " + this.backgroundClass + " " + this.Color + eventBubbleBubbleText +
                                                                                                                                                           " matrix_title_short_multiline";
                divsymboltext2.Attributes["class"] = "symbol_empty";
            }

            // The marker starts from a base class and gets one extra class for artist, album or
            // song. MediaType.None adds removetitle instead, and any other type keeps just the
            // base class.
            divsmallsymbol.Attributes["class"] = "symbol_small_media_type";
            
            if (this.MediaType == MediaType.MusicArtist)
            {
                divsmallsymbol.Attributes["class"] += " symbol_small_musicartist";
            }
            else if (this.MediaType == MediaType.MusicAlbum)
            {
                divsmallsymbol.Attributes["class"] += " symbol_small_musicalbum";
            }
            else if (this.MediaType == MediaType.MusicSong)
            {
                divsmallsymbol.Attributes["class"] += " symbol_small_musicsong";
            }
            else if (this.MediaType == MediaType.None)
            {
                divsmallsymbol.Attributes["class"] += " removetitle";
            }
        }

        /// <summary>
        /// This is the background class name inserted into the main div's class string. The
        /// constructor sets it to white, and Page_Load may change it to lightgray for letter tiles.
        /// </summary>
        private string backgroundClass;

        #region public properties

        /// <summary>
        /// This identifier is handed to the default searchLevel1 click script. The Populate methods
        /// fill it with a radio id, a base64-encoded pattern or file name, or matrix entry names.
        /// </summary>
        public string Metadata
        {
            get;
            set;
        }

        public string Title
        {
            get;
            set;
        }

        /// <summary>
        /// First optional subtitle
        /// </summary>
        public string Subtitle
        {
            get;
            set;
        }

        /// <summary>
        /// Second optional subtitle
        /// </summary>
        public string Subtitle2
        {
            get;
            set;
        }

        /// <summary>
        /// Third optional subtitle
        /// </summary>
        public string Subtitle3
        {
            get;
            set;
        }

        public string SymbolPath
        {
            get;
            set;
        }

        public string SymbolText
        {
            get;
            set;
        }

        /// <summary>
        /// Populate from a search entry fills this with a count for letter tiles, and Page_Load
        /// writes it out only when IsLetterOnly is set.
        /// </summary>
        public string SymbolText2
        {
            get;
            set;
        }

        public string SearchPattern
        {
            get;
            set;
        }

        /// <summary>
        /// Setting this switches Page_Load to the letter layout, which uses different main and
        /// symbol-text classes.
        /// </summary>
        public bool IsLetterOnly
        {
            get;
            set;
        }

        public string Color
        {
            get;
            set;
        }

        public MediaType MediaType
        {
            get;
            set;
        }

        public bool DisableClicks
        {
            get;
            set;
        }

        /// <summary>
        /// This number is embedded in the media_icon and media_active class names of normal tiles;
        /// the Populate overloads only overwrite it with positive values.
        /// </summary>
        public int Width
        {
            get;
            set;
        }

        /// <summary>
        /// This is client script for the main div; when it is empty, the default searchLevel1 call
        /// is generated instead.
        /// </summary>
        public string OnClick
        {
            get;
            set;
        }

        #endregion

        /// <summary>
        /// Fills the tile from a search result. The symbol comes from the entry's own path, or else
        /// from an album cover looked up by artist and album; SymbolText is copied only when
        /// non-empty. Later branches refine letter tiles, albums, artists, radio favorites and
        /// playlists, and a final step picks a category image.
        /// </summary>
        public void Populate(MediaAccess mediaAccess, SearchEntry searchEntry, int entryWidth)
        {
            if (entryWidth > 0)
            {
                this.Width = entryWidth;
            }

            this.Title = searchEntry.Title;

            this.Subtitle = searchEntry.Subtitle1;

            // If Subtitle1 is empty, Subtitle2 moves up to the first line. For example, Subtitle1
            // empty and Subtitle2 "Rock" gives Subtitle "Rock" and leaves Subtitle2 untouched.
            if (String.IsNullOrEmpty(this.Subtitle))
            {
                this.Subtitle = searchEntry.Subtitle2;
            }
            else
            {
                this.Subtitle2 = searchEntry.Subtitle2;
            }

            this.SearchPattern = searchEntry.SearchPattern.ToString();

            if (!String.IsNullOrEmpty(searchEntry.SymbolPath))
            {
                this.SymbolPath = searchEntry.SymbolPath;
            }
            else if ((!String.IsNullOrEmpty(searchEntry.CoverAlbum)) && (!String.IsNullOrEmpty(searchEntry.CoverArtist)))
            {
                this.SymbolPath = mediaAccess.GetAlbumCoverFullPath(searchEntry.CoverArtist, searchEntry.CoverAlbum);
            }

            if (!String.IsNullOrEmpty(searchEntry.SymbolText))
            {
                this.SymbolText = searchEntry.SymbolText;
            }
            
            // Letter tiles blank the text lines and show the symbol plus a count. The count is
            // searchEntry.Count when positive or when the pattern is known to return nothing. For
            // artist or album searches without a filter, it is replaced by a count taken from
            // mediaAccess.
            if (searchEntry.IsLetter)
            {
                this.IsLetterOnly = true;
                Title            = string.Empty;
                Subtitle         = string.Empty; 
                Subtitle2        = string.Empty;

                if (searchEntry.Count >  0 || (searchEntry.ThisPatternWillReturnNoValues))
                {
                    SymbolText2 = searchEntry.Count + string.Empty;

                    if ((searchEntry.SearchPattern.SearchBy == SearchByEnum.ArtistAny) && (searchEntry.SearchPattern.Filter == null))
                    {
                        SymbolText2 = mediaAccess.GetNumberOfMusicArtists(searchEntry.SearchPattern) + string.Empty;
                    }
                    else if ((searchEntry.SearchPattern.SearchBy == SearchByEnum.Album) && (searchEntry.SearchPattern.Filter == null))
                    {
                        SymbolText2 = mediaAccess.GetNumberOfMusicAlbums(searchEntry.SearchPattern) + string.Empty;
                    }
                }
            }

            // Album entries get a default album picture when no cover was found, a green color,
            // and Metadata of "software::" plus the base64-encoded pattern. The subtitles are
            // rewritten only if the album can be found.
            if (searchEntry.IsMusicAlbum)
            {
                if (String.IsNullOrEmpty(this.SymbolPath))
                {
                    this.SymbolPath = @"images\computer_flat_album.png";
                }
                this.MediaType = MediaType.MusicAlbum;
                this.Color = "lightgreen";
                this.Metadata = "software::" + Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());
                AlbumEntry albumEntry = mediaAccess.GetAlbum(searchEntry.SearchPattern);
                if (albumEntry != null)
                {
                    // Under an artist search, only songs matching the pattern are counted. For
                    // example, 3 matching songs on a 12-song album give "3 <songs> <contains> 12
                    // <songs>". More than one artist replaces Subtitle with the artist count.
                    if (searchEntry.SearchBy == SearchByEnum.ArtistAny)
                    {
                        int count = albumEntry.GetNumberOfSongsByPattern(searchEntry.SearchPattern);
                        this.Subtitle2 = count + " " + Language.Strings.MusicSongs;
                        if (albumEntry.Artists.Count > 1)
                        {
                            this.Subtitle = albumEntry.Artists.Count + " " + Language.Strings.MusicArtists;
                        }
                        if (count != albumEntry.NumberOfSongs)
                        {
                            this.Subtitle2 += " " + Language.Strings.MusicAlbumsContains + " " + albumEntry.NumberOfSongs + " " + Language.Strings.MusicSongs;
                        }
                    }
                    else
                    {
                        this.Subtitle2 = albumEntry.NumberOfSongs + " " + Language.Strings.MusicSongs;
                    }
                    this.Subtitle3 = String.Empty;
                }

            }
            else if (searchEntry.IsMusicArtist)
            {
                if (String.IsNullOrEmpty(this.SymbolPath))
                {
                    this.SymbolPath = @"images\computer_flat_artist.png";
                }
                this.MediaType = MediaType.MusicArtist;
                this.Color = "lightpurp";
                this.Metadata = "software::" + Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());

                // Artist entries show album and song counts that match the pattern; exactly one
                // album uses the single-album text instead of a number.
                ArtistEntry artistEntry = mediaAccess.GetArtist(searchEntry.SearchPattern);
                if (artistEntry != null)
                {
                    int count1 = artistEntry.GetNumberOfAlbumsByPattern(searchEntry.SearchPattern);
                    int count2 = artistEntry.GetNumberOfSongsByPattern(searchEntry.SearchPattern);
                    this.Subtitle = (count1 == 1) ? Language.Strings.MusicSingleAlbum : count1 + " " + Language.Strings.MusicAlbums;
                    this.Subtitle2 = count2 + " " + Language.Strings.MusicSongs;
                }
            }
            else if ((searchEntry.SearchBy == SearchByEnum.RadioFavoriteOrName) && (!String.IsNullOrEmpty(searchEntry.SearchPattern.SearchKeyword)))
            {
                this.MediaType = MediaType.RadioFavorite;
                this.Color = "lightred";
                this.Metadata = Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());
            }
            else if ((searchEntry.SearchBy == SearchByEnum.Playlist) && (!String.IsNullOrEmpty(searchEntry.SearchPattern.SearchKeyword)))
            {
                this.MediaType = MediaType.MusicPlaylist;
                this.Color = "lightteal";
                this.Metadata = Visi2Helper.Base64Encode(searchEntry.SearchPattern.ToString());
            }

            // This category image is chosen when neither an image path nor the entry's symbol text
            // exists after the steps above. A filter on the pattern overrides the entry's own
            // SearchBy, so a year filter on an album search gets the years image. Unlisted
            // SearchBy values leave SymbolPath empty, and Page_Load then falls back to its generic
            // database image.
            if ((String.IsNullOrEmpty(this.SymbolPath)) && (String.IsNullOrEmpty(searchEntry.SymbolText)))
            {
                SearchByEnum searchBy = searchEntry.SearchBy;
                if (searchEntry.SearchPattern.Filter != null)
                {
                    searchBy = searchEntry.SearchPattern.Filter.SearchBy;
                }
                if (searchBy == SearchByEnum.Year)
                {
                    this.SymbolPath = @"images\media_database_years.png";
                }
                else if (searchBy == SearchByEnum.Album)
                {
                    this.SymbolPath = @"images\media_database_two_images.png";
                }
                else if (searchBy == SearchByEnum.ArtistAny)
                {
                    this.SymbolPath = @"images\media_database_people.png";
                }
                else if (searchBy == SearchByEnum.Song)
                {
                    this.SymbolPath = @"images\media_database_song.png";
                }
                else if (searchBy == SearchByEnum.Genre)
                {
                    this.SymbolPath = @"images\media_database_genre.png";
                }
                else if (searchBy == SearchByEnum.RadioAny)
                {
                    this.SymbolPath = @"images\media_database_radio.png";
                }
                else if (searchBy == SearchByEnum.RadioCountryOrGenre)
                {
                    this.SymbolPath = @"images\media_database_radio_countries.png";
                }
                else if (searchBy == SearchByEnum.RadioGenre)
                {
                    this.SymbolPath = @"images\media_database_radio_genre.png";
                }
                else if (searchBy == SearchByEnum.PlaylistAny)
                {
                    this.SymbolPath = @"images\media_database_playlist.png";
                }
                else if (searchBy == SearchByEnum.RadioCountry)
                {
                    this.SymbolPath = @"images\media_database_radio_country.png";
                }
                else if (searchBy == SearchByEnum.Folder)
                {
                    this.SymbolPath = @"images\media_database_folder.png";
                }
                else if ((searchBy == SearchByEnum.ExactFilename) || (searchBy == SearchByEnum.Path))
                {
                    this.SymbolPath = @"images\archive_directory.png";
                }
            }
        }


        public void Populate(MediaAccess mediaAccess, RadioEntry radioEntry)
        {
            // Passes the current Width, so the width stays as it is and only the radio fields
            // change.
            this.Populate(mediaAccess, radioEntry, this.Width);
        }

        /// <summary>
        /// Radio stations use the station id as Metadata and an empty search pattern. The subgenre
        /// is appended to the genre after a dash, and the color is lightyellow when IsLoaded is set
        /// and lightblue otherwise.
        /// </summary>
        public void Populate(MediaAccess mediaAccess, RadioEntry radioEntry, int entryWidth )
        {
            if (entryWidth > 0)
            {
                this.Width = entryWidth;
            }

            this.Metadata      = radioEntry.Id;
            this.MediaType     = MediaType.Radiostation;
            this.Title         = radioEntry.Title;
            this.Subtitle      = radioEntry.Genre;
            if (!String.IsNullOrEmpty(radioEntry.Subgenre))
            {
                this.Subtitle += " - " + radioEntry.Subgenre;
            }
            this.Subtitle2     = radioEntry.Country;
            this.SearchPattern = string.Empty;
            this.SymbolPath    = mediaAccess.GetRadioCoverFullPath(radioEntry);
            if (radioEntry.IsLoaded)
            {
                this.Color = "lightyellow";
            }
            else
            {
                this.Color = "lightblue";
            }
        }

        public void Populate(MediaAccess mediaAccess, MusicEntry radioEntry)
        {
            // Passes the current Width, so only the song fields are replaced.
            this.Populate(mediaAccess, radioEntry, this.Width);
        }

        /// <summary>
        /// Songs are identified by the base64-encoded file name. The cover comes from mediaAccess,
        /// with the generic song image as fallback, and artist and album become the two subtitles.
        /// </summary>
        public void Populate(MediaAccess mediaAccess, MusicEntry musicEntry, int entryWidth )
        {
            if (entryWidth > 0)
            {
                this.Width = entryWidth;
            }

            this.Metadata = Visi2Helper.Base64Encode(musicEntry.Filename);
            this.MediaType     = MediaType.MusicSong;
            this.Title         = musicEntry.Title;
            this.Subtitle      = musicEntry.Artist;
            this.Subtitle2     = musicEntry.Album;
            this.SearchPattern = string.Empty;
            this.SymbolPath    = mediaAccess.GetAlbumCoverFullPath(musicEntry);
            if (String.IsNullOrEmpty(this.SymbolPath))
            {
                this.SymbolPath = @"images\media_database_song.png";
            }
            this.Color = "lightblue2";
        }

        /// <summary>
        /// Builds a matrix output tile for one media tube. The tile is active (darkblue) when the
        /// tube's SourcePath equals the source's entry name or, with no source given, when
        /// SourcePath is empty. Metadata is the tube entry name, followed by "@" and the source
        /// entry name when a source is given.
        /// </summary>
        public void PopulateForMatrix(InterfacesAndClasses.HouseBaseAccess hbaMediaTube, InterfacesAndClasses.HouseBaseAccess hbaSource = null, bool showVolume = false)
        {
            bool active;
            if (hbaSource != null)
            {
                active = hbaMediaTube.ReadText("SourcePath", string.Empty) == hbaSource.EntryName;
            }
            else
            {
                active = hbaMediaTube.ReadText("SourcePath", string.Empty) == string.Empty;
            }

            this.SymbolPath    = "images/output.png";
            this.Title         = hbaMediaTube.ReadText("Name", string.Empty);
            // A missing Name falls back to the entry name; afterwards the replace character in the
            // title is converted to line breaks.
            if (string.IsNullOrEmpty(this.Title))
            {
                this.Title        = hbaMediaTube.EntryName;
            }
            this.Title = Visi2Helper.ConvertReplaceCharToCRLF(this.Title);
            if (showVolume)
            {
                // The volume text is parsed as an integer, divided by 255 and formatted as a
                // percentage; for example, 128 becomes about "50.2 %". Unparsable text leaves the
                // result at 0. Any Mute value other than "no" appends " MUTE!".
                int result = 0;
                int.TryParse(hbaMediaTube.ReadText("Volume", "0"), out result);
                this.Subtitle2 = "Volume: " + ((float)result / 255.0f).ToString("0.0 %");
                if (hbaMediaTube.ReadText("Mute", "no") != "no")
                {
                    Subtitle2 += " MUTE!";
                }
            }
            this.Color         = active ? "darkblue" : "lightblue2";
            this.Metadata      = hbaMediaTube.EntryName;
            if (hbaSource != null)
            {
                this.Metadata += "@" + hbaSource.EntryName;
            }
            this.MediaType     = MediaType.Matrix;
        }
    }
