/*
 * Renders one audio item into this control: assigning Content fills the title, subtitle and info
 * labels, sets the image panel's background and wires a click call to setActPlaying. An embedded
 * image string is used as is; when it is blank and image_uri passes TypeChecker.IsUri, the image
 * is downloaded and base64 encoded. DownloadImageAsync and DownloadDataCompleted form a second
 * path that appends a downloaded image once the download ends.
 */
using static HouseBaseData.Actors.HBMediaTube;
using HouseBaseData.Helper;
using System;
using System.Net;
using System.Web;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Media_AudioEntry : System.Web.UI.UserControl
{
    public AudioJson.Content Content
    {
        get => _content;
        set
        {
            _content = value;
            // Rendering runs on assignment, so AudioType must be set before Content or its earlier
            // value drives the Books check and the click argument.
            SetContent();
        }
    }

    public AudioType AudioType { get; set; }

    private AudioJson.Content _content;

    protected void SetContent()
    {
        title.Text = Content.Title;
        title.Attributes["title"] = Content.Title;
        SubTitle.Text = HouseBaseData.Actors.HBMediaTube.AddSpacesToSentence(Content.Subtitle);
        SubTitle.Attributes["title"] = HouseBaseData.Actors.HBMediaTube.AddSpacesToSentence(Content.Subtitle);
        InfoText.Text = Content.Info;
        string imageString = "";
        if (string.IsNullOrWhiteSpace(Content.Image) && TypeChecker.IsUri(Content.image_uri))
        {
            // Any download error is swallowed, leaving imageString empty so the Books or
            // placeholder branch applies.
            try
            {
                using (WebClient webClient = new WebClient())
                {
                    // Download data from the URL
                    byte[] imageBytes = webClient.DownloadData(Content.image_uri);
                    imageString = Convert.ToBase64String(imageBytes);
                }
            }
            catch (Exception ex) { }
        }
        else
        {
            imageString = Content.Image;
        }
        // Books without an image get a CSS class instead of the placeholder picture.
        if (string.IsNullOrWhiteSpace(imageString) && AudioType == AudioType.Books)
        {
            imagePanel.Attributes["class"] += " tmi-inputs";
        }
        else if (string.IsNullOrWhiteSpace(imageString))
        {
            imagePanel.Attributes["style"] += ";background-image: url('../../../img/placeholder.jpg');";
        }
        else
        {
            imagePanel.Attributes["style"] += ";background-image: url('data:image/jpg;base64," + CssStringEscape(imageString) + "');";
        }
        // Example: type Books with id 7 gives setActPlaying('Books|7');.
        AudioContainer.Attributes["onClick"] = "setActPlaying('" + HttpUtility.JavaScriptStringEncode(AudioType + "|" + Content.id) + "');";
    }

    private static string CssStringEscape(string value)
    {
        // Backslashes are escaped first so the ones added for quotes are not doubled; CR and LF
        // become CSS escapes whose trailing space ends the hex code.
        return value.Replace("\\", "\\\\").Replace("'", "\\'").Replace("\"", "\\\"").Replace("\r", "\\d ").Replace("\n", "\\a ");
    }

    public void DownloadImageAsync(string imageURL)
    {
        using (WebClient webClient = new WebClient())
        {
            webClient.DownloadDataCompleted += new
            DownloadDataCompletedEventHandler(DownloadDataCompleted);
            webClient.DownloadDataAsync(new Uri(imageURL));
            // Polls every 10 ms while the client is busy, so the call waits for the download.
            while (webClient.IsBusy)
            {
                System.Threading.Thread.Sleep(10);
            }
        }
    }
    public void DownloadDataCompleted(object sender, DownloadDataCompletedEventArgs e)
    {
        // A failed or cancelled download leaves the panel unchanged.
        if (e.Error != null || e.Cancelled)
        {
            return;
        }
        using (System.IO.MemoryStream ms = new System.IO.MemoryStream(e.Result))
        {
            string imageString = Convert.ToBase64String(ms.ToArray());
            imagePanel.Attributes["style"] += ";background-image: url('data:image/jpg;base64," + imageString + "');";
            // Content may be null here, which gives an empty id after the bar.
            AudioContainer.Attributes["onClick"] = "setActPlaying('" + HttpUtility.JavaScriptStringEncode(AudioType + "|" + Content?.id) + "');";
        }
    }
}
