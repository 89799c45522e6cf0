/*
 * Shows the current RefreshPicture content either as an image in Picture or as a video in the
 * Media player, choosing by the string in Session["RefreshPictureUrl"]. Show first points Picture
 * at GetImage.aspx and then calls Playback, which reads and rewrites that session value. A null
 * value hides the player; a video extension builds a thumbnail, waits for the file and plays it
 * from the application's temp folder; "-" and "" hide the player; values starting with '~' are
 * application-relative files, with .slideshowhouse handed to the slideshow function; any other
 * value is a file name under ~/temp/. The '~' branches and the final branch remove the session
 * entry after use, so a later call sees null until it is set again.
 */
using AxWMPLib;
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using WMPLib;
using static HouseData;
using static AltaVio;
using static System.Convert;
using static System.DateTime;
using static System.Threading.Thread;
using static Tools;

public partial class UserControls_RefreshPicture : UserControl
{
    // Public methods

    public void Show()
    {
        Picture.Src = "";
        // The query string carries the image name plus whatever CacheParameter returns.
        Picture.Src = ResolveUrl("~/GetImage.aspx") + "?Name=RefreshPicture&" + CacheParameter();

        Playback();
    }

    // Private methods

    private string StillImageSuffix()
    {
        // Only the extension of the session value matters; the temp-path prefix does not change
        // it. "photo.png" gives ".png", while a null value or a name with no extension gives ""
        // and so ".jpg", as does any extension IsVideoExtension accepts.
        string extension = Path.GetExtension(Path.GetTempPath() + (string)Session["RefreshPictureUrl"]);
        
        if (extension == "" || IsVideoExtension(extension))
            extension = ".jpg";

        return extension;
    }

    private void Playback()
    {
        // Nothing to show: the player is hidden and its URL cleared, leaving Picture as Show set
        // it.
        if (Session["RefreshPictureUrl"] == null)
        {
            Media.Visible = false;
            Media.URL = null;

            Logger("ShowMedia #2");
            return;
        }

        // The extension check on the raw session value decides between the video branch and the
        // image branches below.
        if (IsVideoExtension(Path.GetExtension((string)Session["RefreshPictureUrl"])))
        {
            // Play last media file in panel

            if (Media.URL != Path.GetTempPath() + (string)Session["RefreshPictureUrl"])
            {
                // Load still image from video

                string videoloadedPath = "";
                string thumbnailUrl = "";

                try
                {
                    videoloadedPath = Path.GetTempPath() + (string)Session["RefreshPictureUrl"];

                    // NowString is appended as a query string so each thumbnail load uses a
                    // different URL; the file name is URL-encoded under ~/temp/.
                    if (BuildThumbnail(videoloadedPath, out string thumbnailFilename))
                        thumbnailUrl = ResolveClientUrl("~/temp/" + UrlEncode(thumbnailFilename) + "?" + NowString());

                    // The session value keeps the video name before the temp path is prefixed
                    // further down.
                    Session["RefreshPictureUrl"] = videoloadedPath.Substring(Path.GetTempPath().Length);
                }
                catch
                {
                    // Error getting still image
                }

                Picture.Src = null;
                // If the thumbnail failed or BuildThumbnail returned false, thumbnailUrl is still
                // "" and Picture falls back to the same GetImage.aspx URL that Show uses.
                Picture.Src = thumbnailUrl != "" ? thumbnailUrl : ResolveUrl("~/GetImage.aspx") + "?Name=RefreshPicture&" + CacheParameter();

                Sleep(0);

                Logger("Reading Forward 1: " + (string)Session["RefreshPictureUrl"]);

                int sleep;

                // Runs 30 passes and sleeps 1000 ms only when the video file is absent, so the
                // wait is at most about 30 seconds; once the file exists, the remaining passes
                // finish without sleeping. If a thumbnail exception left videoloadedPath empty,
                // File.Exists is false on every pass.
                for (sleep = 0; sleep < 30; sleep++)
                {
                    if (!File.Exists(videoloadedPath))
                    {
                        Sleep(1000);
                        continue;
                    }
                }
            }

            // The session value becomes a physical path under the application's temp folder, and
            // Media.URL takes it from there; this entry is not removed, unlike in the image
            // branches.
            Session["RefreshPictureUrl"] = HttpContext.Current.Request.PhysicalApplicationPath + "temp\\" + (string)Session["RefreshPictureUrl"];

            Media.Visible = true;
            Media.URL = (string)Session["RefreshPictureUrl"];

            Logger("Reading Forward url 1: " + Media.URL);

            // Playback starts through the player's controls object right after the URL is
            // assigned.
            Media.controls.play();
        }
        else
        {
            // Hide the player control and use other image control.

            if ((string)Session["RefreshPictureUrl"] == "-")
            {
                // Do not refresh control

                Media.Visible = false;
                Logger("ShowMedia #3");
                return;
            }

            // An empty value hides the player and clears its URL but leaves the session entry as
            // "".
            if ((string)Session["RefreshPictureUrl"] == "")
            {
                // Clear player control

                Media.Visible = false;
                Media.URL = null;

                Logger("ShowMedia #4");
                return;
            }

            // Indexing [0] is reached only after "" has returned above, so the string has at least
            // one character here.
            if (((string)Session["RefreshPictureUrl"])[0] == '~') // It is a file
            {
                if (Path.GetExtension((string)Session["RefreshPictureUrl"]) == ".slideshowhouse")
                {
                    Picture.Src = null;

                    // When a file with the same name exists in the system temp folder, the value
                    // is redirected to ~\temp\ with that name; otherwise the original '~' path is
                    // used unchanged.
                    if (File.Exists(Path.GetTempPath() + Path.GetFileName((string)Session["RefreshPictureUrl"])))
                        Session["RefreshPictureUrl"] = "~\\temp\\" + Path.GetFileName((string)Session["RefreshPictureUrl"]);

                    Logger("Slideshow url 1: " + (string)Session["RefreshPictureUrl"]);

                    slideshowFunctionsPanelVisual(ResolveClientUrl((string)Session["RefreshPictureUrl"]));
                    Visible = true;

                    // Removing the entry means the next Playback takes the null branch unless the
                    // value is set again.
                    Session.Remove("RefreshPictureUrl");
                }
                else
                {
                    Media.URL = null;
                    Media.Visible = false;

                    if (File.Exists(Path.GetTempPath() + Path.GetFileName((string)Session["RefreshPictureUrl"])))
                        Session["RefreshPictureUrl"] = "~\\temp\\" + Path.GetFileName((string)Session["RefreshPictureUrl"]);

                    Visible = true;
                    Picture.Src = "";
                    Picture.Src = ResolveClientUrl((string)Session["RefreshPictureUrl"]);
                    Session.Remove("RefreshPictureUrl");
                    Logger("RefreshPictureUrl 2: " + Picture.Src);
                }

                return;
            }

            // Any other value is taken as a bare file name under ~/temp/; if MapPath finds no such
            // file, the warning image is shown instead.
            Session["RefreshPictureUrl"] = "~/temp/" + (string)Session["RefreshPictureUrl"];

            if (!File.Exists(Server.MapPath((string)Session["RefreshPictureUrl"])))
                Session["RefreshPictureUrl"] = "~/images/Warning.png";

            Media.Visible = false;
            Visible = true;

            Picture.Src = null;
            Picture.Src = ResolveClientUrl((string)Session["RefreshPictureUrl"]);
            Session.Remove("RefreshPictureUrl");
        }
    }
}
