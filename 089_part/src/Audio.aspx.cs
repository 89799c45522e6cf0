/*
 * Serves the audio panel for one media tube. On page load it picks the requested tube, falls back
 * to another enabled tube the user may view, and sends non-cloud tubes to a different page. It
 * then shows or hides sliders and menus according to what the tube supports. The static web
 * methods are polled or called by client script, each given a JSON object naming the tube. Update,
 * UpdateSettings and CheckForError report player state; SetValue, SetCommand and SetActPlaying
 * change it; LoadAudioControl renders entry lists as HTML. Replies are pipe-separated strings, and
 * hashes let the client skip images and lists it already has.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Services;
using System.Web.UI;
using HouseBaseData.Actors;
using HouseBaseData.Enum;
using HouseBaseData.Helper;
using Newtonsoft.Json.Linq;

// ReSharper disable once CheckNamespace
public partial class Panels_Computer_Media_Audio : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    public HBMediaTube MediaTube { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);
        // The tube name from the query string is reused below for the redirect, the rights check
        // and the configuration link.
        string tube = Request.QueryString["mediatube"];
        string pdaMode = Request.QueryString["pdamode"];
        bool pda = false;
        if (!string.IsNullOrWhiteSpace(pdaMode))
        {
            // A value that is not "true" or "false" leaves pda false, so normal mode is the
            // default.
            bool.TryParse(pdaMode, out pda);
        }

        MediaTube = HBMediaTube.Get(tube);
        var mt = MediaTube;
        // The object returned by Get is asked whether it exists, so an unknown name and a disabled
        // tube both lead to the fallback.
        if (!mt.Exists() || mt.Disabled)
        {
            //probeer een andere mediatube
            foreach(var entry in HBMediaTube.FindAll(false, null, ""))
            {
                if (entry.Disabled) continue;
                if(!SecurityHelper.HasRight("MediaAudio_Show", entry.EntryName))continue;
                Response.Redirect(Request.RawUrl.Split('?')[0] + "?mediatube=" + entry.EntryName);
                return;
            }
            //geen een mediatube gevonden, terug naar dashboard
            Response.Redirect(ResolveUrl("~/Panels/Computer/Dashboard/dashboard.aspx?Standalone=false"));
            return;
        }

        if (!MediaTube.IsCloudMediaTube)
        {
            // Response.Redirect with one argument ends the response, so the code below runs only
            // for cloud tubes. The tick count makes each URL unique.
            Response.Redirect("~/Panels/Computer/Media/ShowMedia.aspx?mediatube=" + Visi2Helper.UrlEncode(tube) + "&pdamode=" + pda + "&random=" + DateTime.Now.Ticks);
        }
        if (pda)
        {
            // Page_Init has already shown or hidden this block by edit right; PDA mode hides it
            // either way.
            DivShowConfig.Visible = false;
        }
        // Runs after the redirects, so the fallback path never reaches this check.
        SecurityHelper.CheckRight(TopLevelCategories.Audio, tube);
        PlayArea.Tube = MediaTube;
        SetupPlayer();
    }
    protected void Page_Init(object sender, EventArgs e)
    {
        // Page_Init runs before Page_Load, which may hide this block again in PDA mode.
        DivShowConfig.Visible = SecurityHelper.HasRight(TopLevelCategories.Audio, UserRightCategory.Edit);
    }

    /// <summary>
    /// Must run after MediaTube is set. Each slider identifier is a prefix, an underscore and the
    /// tube name; SetValue splits them back apart at the first underscore.
    /// </summary>
    public void SetupPlayer()
    {
        SettingVolumeSlider.Identifier = "volumeSlider_" + MediaTube.EntryName;
        SettingVolumeSlider.Value = MediaTube.ParVolume;

        // Tone rows the tube lacks are hidden both by style and by Visible, and the Visible flags
        // are read again below.
        if (!MediaTube.HasTreble)
        {
            SettingTreble.Attributes["style"] = "display:none";
            SettingTreble.Visible = false;
        }
        else
        {
            TrebleSlider.Identifier = "trebleSlider_" + MediaTube.EntryName;
            TrebleSlider.Value = MediaTube.ParTrebles;
        }

        if (!MediaTube.HasBass)
        {
            SettingBass.Attributes["style"] = "display:none";
            SettingBass.Visible = false;
        }
        else
        {
            BassSlider.Identifier = "bassSlider_" + MediaTube.EntryName;
            BassSlider.Value = MediaTube.ParBass;
        }

        // The balance row depends on HasMiddle, not on a balance flag.
        if (!MediaTube.HasMiddle)
        {
            SettingBalance.Attributes["style"] = "display:none";
            SettingBalance.Visible = false;
        }
        else
        {
            BalanceSlider.Identifier = "balanceSlider_" + MediaTube.EntryName;
            BalanceSlider.Value = MediaTube.ParBalance;
        }

        // With no tone row left, the player's settings button would open an empty panel, so it is
        // hidden.
        if (!SettingTreble.Visible && !SettingBass.Visible && !SettingBalance.Visible)
        {
            PlayArea.HideSettingsButton();
        }

        if (!MediaTube.HasPlaylists)
        {
            // The leading semicolon separates the rule from any style the markup already has.
            MenuPlaylists.Attributes["style"] += ";display:none;";
        }

        if (!MediaTube.HasRadio)
        {
            MenuRadio.Attributes["style"] += ";display:none;";
        }

        if (!MediaTube.HasSources)
        {
            MenuSources.Attributes["style"] += ";display:none;";
        }


        // The change handler name carries the tube name too, so SetValue reads "playVolumeSlider"
        // as the control name.
        SettingVolumeSlider.FunctionOnChange = "playVolumeSlider_" + MediaTube.EntryName;
    }

    [WebMethod]
    public static string Update(object data)
    {
        var o = JObject.Parse(data.ToString());
        JToken jToken = o["tube"];
        JToken jTokenImage = o["imageHash"];
        HBMediaTube mediaTube = HBMediaTube.Get((string)jToken);
        string outImage = "";
        byte[] image = null;

        if (System.IO.File.Exists(mediaTube.ActPlayingImagePath))
        {
            image = System.IO.File.ReadAllBytes(mediaTube.ActPlayingImagePath);
        }
        // A file of zero or one byte counts as no image, leaving outImage empty.
        if (image != null && image.Length > 1)
        {
            outImage = Convert.ToBase64String(image);
        }

        // The hash is taken over the base64 text, so an absent image still has a stable hash that
        // the client can echo back.
        string imageHash = Encryption.Sha256(outImage);
        if (jTokenImage != null && jTokenImage.ToString().Equals(imageHash))
        {
            outImage = "KEEP";
        }

        var nowPlaying = mediaTube.NowPlaying;
        // A blank value or a lone separator becomes "-|-", so the client still gets both fields
        // around the separator.
        if (string.IsNullOrWhiteSpace(nowPlaying) || nowPlaying == "|")
        {
            nowPlaying = "-|-";
        }

        return nowPlaying + "|" + string.IsNullOrWhiteSpace(mediaTube.ActPlaying) + "|" + imageHash + "|" + outImage;
    }
    [WebMethod]
    public static string UpdateSettings(object data)
    {
        var o = JObject.Parse(data.ToString());
        JToken jToken = o["tube"];
        HBMediaTube mediaTube = HBMediaTube.Get((string)jToken);

        // Seven values in a fixed order; the client must read them by position.
        return mediaTube.ParVolume + "|" + mediaTube.ParTrebles + "|" + mediaTube.ParBass + "|" + mediaTube.ParBalance + "|" + mediaTube.IsMuted + "|" + mediaTube.Shuffle + "|" + mediaTube.Repeat;
    }
    [WebMethod]
    public static string SetValue(object data)
    {
        var o = JObject.Parse(data.ToString());
        JToken jTokenWho = o["who"];
        JToken jTokenValue = o["value"];

        // "_ZZZ_" is read as a hyphen. For example, "bassSlider_Living_ZZZ_Room" becomes
        // "bassSlider_Living-Room", giving what "bassSlider" and tube "Living-Room".
        string who = jTokenWho.ToString().Replace("_ZZZ_", "-");
        // Only the first underscore separates the control name, so tube names may contain
        // underscores.
        string what = who.Substring(0, who.IndexOf('_'));
        string whoIn = who.Substring(who.IndexOf('_') + 1);

        // int.Parse throws on text that is not a whole number, so the value is not stored.
        int value = int.Parse(jTokenValue.ToString());

        HBMediaTube mediaTube = HBMediaTube.Get(whoIn);
        // A control name matching no case changes nothing, yet the reply below still starts with
        // "ok".
        switch (what.ToLower())
        {
            case "playvolumeslider":
            case "volumeslider":
                mediaTube.ParVolume = value;
                break;
            case "treblesslider":
            case "trebleslider":
                {
                    mediaTube.ParTrebles = value;
                    break;
                }
            case "bassslider":
                {
                    mediaTube.ParBass = value;
                    break;
                }
            case "balanceslider":
                {
                    mediaTube.ParBalance = value;
                    break;
                }
        }
        return "ok: " + who + " = " + value;
    }

    [WebMethod]
    public static string CheckForError(object data)
    {
        var o = JObject.Parse(data.ToString());
        JToken jToken = o["tube"];
        HBMediaTube mediaTube = HBMediaTube.Get((string)jToken);

        string errorMessage = mediaTube.DisplayError;

        // A blank message is returned as it is, so the timestamp checks run only when there is a
        // message.
        if (string.IsNullOrWhiteSpace(errorMessage)) return errorMessage;
        // A message is kept for 11 seconds. Stamped at 12:00:00, it is deleted on a call at
        // 12:00:12 because 12:00:11 is earlier than that time. A stamp of DateTime.MaxValue is
        // deleted at once.
        if (mediaTube.DisplayErrorTimeStamp == DateTime.MaxValue ||
            (mediaTube.DisplayErrorTimeStamp.AddSeconds(11) < DateTime.Now))
        {
            // The ErrorMessage was not delivered in time, delete it
            mediaTube.DeleteDisplayError();
            errorMessage = string.Empty;
        }

        return errorMessage;
    }

    [WebMethod]
    public static string SetCommand(object data)
    {
        var o = JObject.Parse(data.ToString());
        JToken jTokenWhat = o["what"];
        JToken jTokenValue = o["value"];
        JToken jTokenTube = o["tube"];

        HBMediaTube mediaTube = HBMediaTube.Get((string)jTokenTube);

        string what = jTokenWhat.ToString();
        int intValue;
        // Both parses may fail; the values then stay 0 and false. intValue is only echoed in the
        // reply.
        int.TryParse(jTokenValue.ToString(), out intValue);
        bool boolValue;
        bool.TryParse(jTokenValue.ToString(), out boolValue);
        switch (what.ToLower())
        {
            case "play":
                mediaTube.PlayCommand = "Play";
                // Play and stop set TimeToIgnoreUpdate ten seconds ahead; next and prev leave it
                // as it is.
                mediaTube.TimeToIgnoreUpdate = DateTime.Now.AddSeconds(10);
                break;
            case "pause":
            // Pause has no own action and stops the tube.
            case "stop":
                mediaTube.Stop();
                mediaTube.TimeToIgnoreUpdate = DateTime.Now.AddSeconds(10);
                break;
            case "next":
                mediaTube.PlayNext();
                break;
            case "prev":
                mediaTube.PlayPrev();
                break;
            case "mute":
                // Mute is stored as 255 for on and 0 for off.
                mediaTube.ParMute = boolValue ? 255 : 0;
                break;
            case "shuffle":
                mediaTube.PlayRandom = boolValue;
                break;
            case "repeat":
                mediaTube.PlayLoop = boolValue;
                break;
        }
        return "ok: " + what + " = " + intValue;
    }

    [WebMethod]
    public static string LoadAudioControl(object data)
    {
        var o = JObject.Parse(data.ToString());
        JToken jTokenData = o["data"];
        JToken jTokenTube = o["tube"];
        JToken jTokenType = o["type"];
        JToken jTokenList = o["listHash"];
        HBMediaTube mediaTube = HBMediaTube.Get((string)jTokenTube);

        string controlToLoad = jTokenData.ToString();
        // Only .ascx files under the Media folder may be loaded; other paths get an empty reply.
        if (!Visi2Helper.IsPathWithin(HttpContext.Current.Server.MapPath(controlToLoad + ".ascx"), HttpContext.Current.Server.MapPath("~/Panels/Computer/Media")))
        {
            return "";
        }

        string listHash = jTokenList == null ? "" : jTokenList.ToString();
        string type = jTokenType != null ? jTokenType.ToString() : "";
        UserControl c;
        // A throwaway Page hosts the control so it can be rendered outside a normal request.
        using (var page = new Page())
        {
            c = (UserControl)page.LoadControl(controlToLoad + ".ascx");
            // Only the file name after the last slash picks the case, compared in lower case.
            string controlName = controlToLoad.Substring(controlToLoad.LastIndexOf("/", StringComparison.Ordinal) + 1).ToLower();
            switch (controlName)
            {
                case "audioentries":
                {
                    // A blank type means favorites. A type matching no branch leaves the control
                    // as loaded.
                    if (string.IsNullOrWhiteSpace(type))
                    {
                        if (mediaTube.HasFavorites)
                        {
                            ((Panels_Computer_Media_AudioEntries)c).AudioType = HBMediaTube.AudioType.Favorites;
                            ((Panels_Computer_Media_AudioEntries)c).AudioToDisplay = mediaTube.Favorites;
                        }
                        else
                        {
                            return "";
                        }
                    }
                    else if (type.Equals("RadioFav", StringComparison.CurrentCultureIgnoreCase))
                    {
                        if (mediaTube.HasRadio)
                        {
                            ((Panels_Computer_Media_AudioEntries)c).AudioType = HBMediaTube.AudioType.Radio;
                            ((Panels_Computer_Media_AudioEntries)c).AudioToDisplay = mediaTube.Radio;
                        }
                        else
                        {
                            return "";
                        }
                    }
                    else if (type.Equals("Playlists", StringComparison.CurrentCultureIgnoreCase))
                    {
                        if (mediaTube.HasPlaylists)
                        {
                            ((Panels_Computer_Media_AudioEntries)c).AudioType = HBMediaTube.AudioType.Playlists;
                            ((Panels_Computer_Media_AudioEntries)c).AudioToDisplay = mediaTube.Playlists;
                        }
                        else
                        {
                            return "";
                        }
                    }
                    else if (type.Equals("Sources", StringComparison.CurrentCultureIgnoreCase))
                    {
                        if (mediaTube.HasSources)
                        {
                            ((Panels_Computer_Media_AudioEntries)c).AudioType = HBMediaTube.AudioType.Sources;
                            ((Panels_Computer_Media_AudioEntries)c).AudioToDisplay = mediaTube.Sources;
                        }
                        else
                        {
                            return "";
                        }
                    }
                    break;
                }
            }

            // Server.Execute renders the page into the writer, and the markup is hashed so
            // unchanged lists are not sent again.
            using (var sw = new System.IO.StringWriter())
            {
                page.Controls.Add(c);
                HttpContext.Current.Server.Execute(page, sw, false);

                string output = sw.ToString();
                var hash = Encryption.Sha256(output);
                if (listHash.Equals(hash)) return "";
                return hash + '|' + sw;
            }
        }
    }

    [WebMethod]
    public static string SetActPlaying(object data)
    {
        var json = JObject.Parse(data.ToString());
        JToken jTokenName = json["name"];
        JToken jTokenTube = json["tube"];
        HBMediaTube mediaTube = HBMediaTube.Get((string)jTokenTube);

        string name = jTokenName.ToString();
        string[] info = name.Split('|');
        HBMediaTube.AudioJson.Content obj = null;

        switch (info[0].ToLower())
        {
            case "0":
            case "favorites":
                var favorites = mediaTube.Favorites;
                // The id is looked up first, so an unknown id plays nothing for favorites,
                // playlists and sources.
                if (favorites.Content.Any(o => o.id.Equals(info[1])))
                {
                    obj = mediaTube.Favorites.Content.First(o => o.id.Equals(info[1]));
                    mediaTube.PlayFavorite(obj.id);
                }
                break;
            case "1":
            case "playlists":
                var playlists = mediaTube.Playlists;
                if (playlists.Content.Any(o => o.id.Equals(info[1])))
                {
                    obj = playlists.Content.First(o => o.id.Equals(info[1]));
                    mediaTube.PlayPlaylist(obj.id);
                }
                break;
            case "2":
            case "radio":
                var radio = mediaTube.Radio;
                if (radio.Content.Any(o => o.id.Equals(info[1])))
                {
                    obj = radio.Content.First(o => o.id.Equals(info[1]));
                    mediaTube.PlayRadio(obj.id);
                }
                else
                {
                    // An id missing from the radio list is still played, and the whole name string
                    // is passed on.
                    mediaTube.PlayRadio(name);
                }
                break;
            case "3":
            case "sources":
                var sources = mediaTube.Sources;
                if (sources.Content.Any(o => o.id.Equals(info[1])))
                {
                    obj = sources.Content.First(o => o.id.Equals(info[1]));
                    mediaTube.PlaySource(obj.id);
                }
                break;
        }

        if (obj != null)
        {
            // SetNowPlaying gives back the image hash as Key and the image as Value; blank ones
            // are sent as empty strings.
            var info2 = mediaTube.SetNowPlaying(obj.Title, obj.Subtitle, obj.Image, obj.image_uri);
            string image = !string.IsNullOrWhiteSpace(info2.Value) ? info2.Value : "";
            string imageHash = !string.IsNullOrWhiteSpace(info2.Key) ? info2.Key : "";

            // The third field is always "false" here, since something has just been started.
            return obj.Title + "|" + obj.Subtitle + "|false|" + image + "|" + imageHash;
        }

        // "ok" means no list entry matched, including a radio name played through the fallback.
        return "ok";
    }


    protected void ConfigureMediatube_OnClick(object sender, EventArgs e)
    {
        // The return URL lets the configuration page send the user back to this panel.
        string urlOut = PopUpInfo.Get(PopUpType.MediaTubeConf).ConfigPage;
        urlOut += "?entryname=" + Visi2Helper.UrlEncode(Request.QueryString["mediatube"]);
        urlOut += "&BackAds=" + Visi2Helper.UrlEncode(Request.Url.AbsoluteUri);
        Response.Redirect(urlOut);
    }
}
