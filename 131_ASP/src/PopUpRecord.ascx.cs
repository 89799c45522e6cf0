/*
 * Shows one recording in a popup as an image thumbnail, read-only text or a video, by switching
 * which inner panel is visible. ImagePath and VideoPath both read and write the HiddenPath field,
 * so the last one assigned is the path the download button sends. Hidden fields carry the path,
 * instance and video type across postbacks. Closing is handed to PopUpClose subscribers when there
 * are any; otherwise the popup hides itself.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Resources;

using HouseBaseData.Controls;


public class Panels_Computer_Assistants_LogAndRecord_PopUpRecord : System.Web.UI.UserControl 
{
    protected Panel ContentBlocker;
    protected HiddenField HiddenPath;
    protected HiddenField HiddenCSV;
    protected HiddenField HiddenInstance;
    protected HiddenField HiddenVideoFileType;
    protected Label PopUpTitle;
    protected System.Web.UI.WebControls.Image Image;
    protected Panel ImagePanel;
    protected TextBox TextBoxBox;
    protected Panel TextPanel;
    // An HtmlGenericControl: Mono 6.8 has no HtmlSource.
    protected System.Web.UI.HtmlControls.HtmlGenericControl Mp4VideoSource;
    protected Panel Mp4Panel;
    protected Panel VideoPanel;
    protected Label DescriptionLabel;
    protected ASP.usercontrols_button_ascx ButtonDownload;
    protected ASP.usercontrols_button_ascx CloseButton;
    protected Panel PopUpRecording;

  
    /// <summary>
    /// Mp4 and Unknown both equal 0, so a stored Unknown compares equal to Mp4 in DisplayVideo.
    /// </summary>
    public enum VideoType 
    { 
        Mp4 = 0,
        Avi = 1,
        Wmv = 2,
        Unknown = 0
    }
    

	public event EventHandler PopUpClose;

    public string LogInstance;

    public bool PopUpVisible
    {
        get
        {
            return PopUpRecording.Visible;
        }
        set
        {
            // The content blocker is shown and hidden together with the popup.
            ContentBlocker.Visible = value;
            PopUpRecording.Visible = value;
        }
    }

	public string Title 
	{
		get{return PopUpTitle.Text;}
		set{PopUpTitle.Text = value;}
	}

	private string _imagePath
	{
		get{return HiddenPath.Value;}
		set{HiddenPath.Value = value;}
	}

	/// <summary>
	/// The image path
	/// </summary>
	/// <remarks>Schreibt auch _imagePath</remarks>
	public string ImagePath 
	{
		get {return _imagePath;}
		set
		{
			// Null or empty values leave the path and the visible panel unchanged.
			if(!String.IsNullOrEmpty(value))
			{
				_imagePath = value;
                // Resets the stored type to Mp4, so a later VideoPath assignment without its own
                // VideoFileType uses the MP4 source element.
                VideoFileType = VideoType.Mp4;
				TextValue = String.Empty;
				VideoPath = String.Empty;
				DisplayImage(value);
			}
		}
	}

    private string _videoPath
    {
        get { return HiddenPath.Value; }
        set { HiddenPath.Value = value; }
    }

    public string VideoPath
    {
        get { return _videoPath; }
        set
        {
            // Set VideoFileType before this, because DisplayVideo reads it to choose the player
            // markup.
            if (!String.IsNullOrEmpty(value))
            {
                _videoPath = value;
                TextValue = String.Empty;
                ImagePath = String.Empty;
                DisplayVideo(value);
            }
        }
    }

    public VideoType VideoFileType
    {
        get
        {
            VideoType type;
            bool success = Enum.TryParse(HiddenVideoFileType.Value, out type);
            // An empty or unparseable hidden value, as before any type has been stored, falls back
            // to Mp4. Enum.TryParse also accepts numeric text, such as "1" for Avi.
            return success ? type : VideoType.Mp4;
        }
        set
        {
            HiddenVideoFileType.Value = value.ToString();
        }
    }


    /// <summary>
	/// The text value
	/// </summary>
	public string TextValue 
	{
		set
		{
			if(!String.IsNullOrEmpty(value))
			{
                ImagePath = String.Empty;
                VideoPath = String.Empty;
                DisplayText(value);				
			}
		}
	}

	public string Description
	{
		get{return DescriptionLabel.Text;}
		set{DescriptionLabel.Text = value;}
	}

    public string Instance
    {
        get { return HiddenInstance.Value; }
        set { HiddenInstance.Value = value; }
    }

    protected void CloseButton_OnClick(object sender, EventArgs e)
	{
		// When a handler is attached, hiding the popup is left to it; without one the popup closes
		// itself.
		if(PopUpClose != null)
			PopUpClose(sender, e);
		else
		    PopUpVisible = false;
	}

    private void DisplayText(string value)
    {
        ImagePanel.Visible = false;
        VideoPanel.Visible = false;
        TextPanel.Visible = true;
        TextBoxBox.Text = value;
        ButtonDownload.Visible = false;
    }

	private void DisplayImage(string path)
	{
        TextPanel.Visible = false;
        VideoPanel.Visible = false;
        ImagePanel.Visible = true;
        ButtonDownload.Visible = true;

		// The path is checked on the server's file system. A found file is shown through the
		// thumbnail page scaled to 640x440; otherwise a fixed logo image is shown.
		if(System.IO.File.Exists(path))
		{
            Image.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?" +
                "path=" + Visi2Helper.UrlEncode(path) + "&Width=640&Height=440";
		}
		else
		{
            Image.ImageUrl = "/Visi2/Theme/Symbols/Logo700x424.png?new";
		}
	}

    private void DisplayVideo(string value)
    {
        TextPanel.Visible = false;
        ImagePanel.Visible = false;
        VideoPanel.Visible = true;
        ButtonDownload.Visible = true;

        // The handler URL carries the encoded full path plus a content type chosen below. An Mp4
        // file gets video/mp4 and becomes the src of the source element. Avi and Wmv hide Mp4Panel
        // and instead append an embed tag typed video/mpeg to VideoPanel.
        string path = "/Visi2/_Library/LogAndRecord.ashx?Fullpath=" + Visi2Helper.UrlEncode(VideoPath);

        if (VideoFileType == VideoType.Mp4)
        {
            path += "&ContentType=" + Visi2Helper.UrlEncode("video/mp4");
            Mp4VideoSource.Attributes["src"] = path;
        }
        else if (VideoFileType == VideoType.Avi) // old variant
        {
            path += "&ContentType=" + Visi2Helper.UrlEncode("video/mpeg");
            Mp4Panel.Visible = false;
            // The embed literal is added at runtime, so it exists only in the request in which
            // VideoPath was assigned.
            LiteralControl l = new LiteralControl();
            l.Text = "<embed src=\"" + path + "\" width=\"690\" height=\"460\" type=\"video/mpeg\" />";
            VideoPanel.Controls.Add(l);
        }
        else if (VideoFileType == VideoType.Wmv) // old variant
        {
            path += "&ContentType=" + Visi2Helper.UrlEncode("video/mpeg");
            Mp4Panel.Visible = false;
            LiteralControl l = new LiteralControl();
            l.Text = "<embed src=\"" + path + "\" width=\"690\" height=\"460\" type=\"video/mpeg\" />";
            VideoPanel.Controls.Add(l);
        }
    }

    protected void ButtonDownload_OnClick(object sender, EventArgs e)
    {
        // Both values are URL-encoded so that paths containing spaces or ampersands survive the
        // query string. Redirect ends the current response.
        Response.Redirect("/Visi2/_Library/LogAndRecord.ashx?LogInstance=" + Visi2Helper.UrlEncode(Instance) + "&File=" + Visi2Helper.UrlEncode(HiddenPath.Value));
    }
}
