/*
 * Serves a media pop-up for one media tube named in the query string: on each load it opens that
 * tube's house-base folder, optionally switches the tube to a given source or back to home by
 * writing a PlayCommand, and fills the media entry, mute button and volume slider from the tube's
 * stored values. The slider and mute handlers then write ParVolume and ParMute back through the
 * tube accessor that Page_Load creates, which works because ASP.NET runs Page_Load before control
 * events on every request.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using Resources;

public class Panels_Computer_Media_PopUpMatrix : Visi2PageBase
{

    private Visi2Helper _visi2Helper = null;
    private InterfacesAndClasses.HouseBaseAccess _hbaTube;
    /// <summary>
    /// Stays null when the metadata names only a tube and no source.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess _hbaSource = null;
    protected UserControls_MediaEntry mediaentry;
    protected UserControls_Slider SliderVolume;
    protected UserControls_Button ButtonMute;
    protected System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    protected System.Web.UI.UpdatePanel UpdatePanelMain;
    
    protected void Page_Load(object sender, EventArgs e)
    {
        this._visi2Helper = new Visi2Helper(Request);

        // Expected as "tube" or "tube|source"; for example "Kitchen|Radio" opens tube folder
        // Kitchen with source Radio, while "Kitchen" alone selects the home view.
        string metaData = Request.QueryString["metadata"];
        string[] metadataArray = metaData.Split("|".ToCharArray());
        string mediaTubeName = metadataArray[0];
        this._hbaTube = new InterfacesAndClasses.HouseBaseAccess(PathInFolder(Visi2Helper.HouseBasePath + "\\Actors\\MediaTubes\\", mediaTubeName));
        if (metadataArray.Length > 1)
        {
            string mediaSourceName = metadataArray[1];
            // The select command is written only when ActSource differs, so reopening the pop-up
            // for the source already playing sends nothing to the tube.
            if (_hbaTube.ReadText("ActSource", string.Empty) != mediaSourceName)
            {     // Source is not set according to currently playing one
                this._hbaTube.WriteText("PlayCommand", "SelectSource|" + mediaSourceName);
            }
            this._hbaSource = new InterfacesAndClasses.HouseBaseAccess(PathInFolder(this._hbaTube.HauseBasePath + "\\Sources\\", mediaSourceName));
            this.mediaentry.PopulateForMatrix(this._hbaTube, this._hbaSource, false);
            this.mediaentry.Color = "FF8000";
            this.mediaentry.DisableClicks = true;
        }
        else
        {
            if (_hbaTube.ReadText("ActSource", string.Empty) != string.Empty)
            {     // Source is not "Home"
                this._hbaTube.WriteText("PlayCommand", "SelectSourceHome");
            }
            this.mediaentry.PopulateForMatrix(this._hbaTube, null, false);
            this.mediaentry.Color = "FF8000";
            this.mediaentry.DisableClicks = true;
        }
        this.ButtonMute.Pressed = this._hbaTube.ReadText("ParMute", "0") != "0";
        // Volume is loaded only on the first request; on postbacks Page_Load runs before
        // SliderVolumeClicked, and reloading here would overwrite the value the user just chose.
        if (!IsPostBack)
        {
            int volume = 0;
            // A missing or unparseable value leaves the slider at 0.
            int.TryParse(this._hbaTube.ReadText("ParVolume", "0"), out volume);
            this.SliderVolume.ActualVal = volume;
        }
    }

    /// <summary>
    /// Joins folder and name, and rejects the request with HTTP 400 unless the resolved path is the
    /// folder itself or lies beneath it, compared case-insensitively; for example a name of
    /// "..\Other" resolves outside the folder and throws. The unresolved joined string is what gets
    /// returned.
    /// </summary>
    private static string PathInFolder(string folder, string name)
    {
        string path = folder + name;
        char[] separators = new char[] { System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar };
        string folderFull = System.IO.Path.GetFullPath(folder).TrimEnd(separators);
        string pathFull = System.IO.Path.GetFullPath(path).TrimEnd(separators);
        if (!string.Equals(pathFull, folderFull, StringComparison.OrdinalIgnoreCase)
            && !pathFull.StartsWith(folderFull + System.IO.Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Bad request");
        }
        return path;
    }

    protected void SliderVolumeClicked(object sender, EventArgs e)
    {
        _hbaTube.WriteText("ParVolume", SliderVolume.ActualVal + string.Empty);
    }
    protected void ButtonMuteClicked(object sender, EventArgs e)
    {
        int mute;
        if (int.TryParse(this._hbaTube.ReadText("ParMute", "0"), out mute))
        {
            string newMute = "0";
            // Any stored non-zero value counts as muted and becomes "0", while "0" becomes "230";
            // stored text that is not an integer leaves both the store and the button unchanged.
            if (mute == 0)
            {
                newMute = "230";
            }
            this._hbaTube.WriteText("ParMute", newMute);
            this.ButtonMute.Pressed = newMute != "0";
        }
    }    
    
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }
}
