using System;
using System.IO;
using System.Threading;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_PopUpFunctions : Visi2PageBase
{
    private HouseBaseAccess mediaControlHba;

    /// <summary>
    /// This runs on every request, including postbacks and before the click handlers, so
    /// mediaControlHba is always set when they use it.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        string hba = Request.QueryString[Strings.Filename];

        SetupButtons(hba);
    }

    private void SetupButtons(string hba)
    {
       string mediaBasePath = Visi2Helper.HouseBasePath + @"Computer\Process\Media\";
       string mediaControlPath = mediaBasePath + hba;
       // Rejects a query-string filename that resolves outside the media folder, such as one using
       // "..\". Because the base ends in a backslash, a sibling folder whose name merely starts
       // with "Media" does not pass.
       if (!IsInsideFolder(mediaBasePath, mediaControlPath))
           throw new HttpException(400, "Invalid filename.");

       mediaControlHba = new HouseBaseAccess(mediaControlPath);

       bool isOn;
       // A stored value that does not parse as a bool leaves the button's current state unchanged.
       if (bool.TryParse(mediaControlHba.ReadText(@"Random", @"false"), out isOn))
            ButtonRandom.Pressed = isOn;

       if (bool.TryParse(mediaControlHba.ReadText(@"Repeat", @"false"), out isOn))
            ButtonLoop.Pressed = isOn;

       if (bool.TryParse(mediaControlHba.ReadText(@"Pause", @"false"), out isOn))
            ButtonPause.Pressed = isOn;
    }

    private static bool IsInsideFolder(string basePath, string path)
    {
        string fullBase = Path.GetFullPath(basePath);
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    protected void ButtonPrevClicked(object sender, EventArgs e)
    {
        WriteMediaControl(@"PIS");
    }

    protected void ButtonNextClicked(object sender, EventArgs e)
    {
        WriteMediaControl(@"SIP");
    }

    protected void ButtonRew15Clicked(object sender, EventArgs e)
    {
       WriteMediaControl(@"RwdSkp15");
    }

    protected void ButtonForward15Clicked(object sender, EventArgs e)
    {
        WriteMediaControl(@"FwdSkp15");
    }

    protected void ButtonPauseClicked(object sender, EventArgs e)
    {
        WriteMediaControl(@"Toggle");
        // Gives the player a quarter second to update Pause before it is read back. If the player
        // is slower, the button shows the old state until the next load.
        Thread.Sleep(250);
        bool isOn;
        if (bool.TryParse(mediaControlHba.ReadText(@"Pause", @"false"), out isOn))
            ButtonPause.Pressed = isOn;
    }

    protected void ButtonRandomClicked(object sender, EventArgs e)
    {
        bool t;
        // The value is flipped and written only when the stored value parses. Otherwise nothing
        // changes.
        if (bool.TryParse(mediaControlHba.ReadText(@"Random", "false"), out t))
        {
            mediaControlHba.WriteText(@"Random", (!t).ToString());
            ButtonRandom.Pressed = !t;
        }
    }

    protected void ButtonLoopClicked(object sender, EventArgs e)
    {
        bool t;
        if (bool.TryParse(mediaControlHba.ReadText(@"Repeat", "false"), out t))
        {
            mediaControlHba.WriteText(@"Repeat", (!t).ToString());
            ButtonLoop.Pressed = !t;
        }
    }

    protected void ButtonOffClicked(object sender, EventArgs e)
    {
        WriteMediaControl(@"Off");
        RegisterStartUp();
    }

    private void RegisterStartUp()
    {
        // Makes the parent page refresh the pop-up after the postback.
        ScriptManager.RegisterStartupScript(this, GetType(),
            string.Empty, "parent.PopUpRefresh();", true);
    }

    protected void ButtonResetClicked(object sender, EventArgs e)
    {
        Visi2Helper.GetProcessControlMediaServerHba().WriteText(Strings.Utility, Strings.Reset);
        RegisterStartUp();
    }

    protected void ButtonSleepMinusClicked(object sender, EventArgs e)
    {
        WriteMediaControl(@"SleepMinus");
    }

    protected void ButtonSleepPlusClicked(object sender, EventArgs e)
    {
       WriteMediaControl(@"SleepPlus");
    }

    protected void ButtonSleepResetClicked(object sender, EventArgs e)
    {
        WriteMediaControl(@"SleepReset");
    }

    protected void ButtonSaveAdHocPlaylistClicked(object sender, EventArgs e)
    {
        MediaAccess ma = (MediaAccess)Application[Strings.MediaAccess];

        // The name is only precise to the minute, so a second save in the same minute makes
        // File.Copy throw, because it does not overwrite.
        string adhocNAme = Strings.Playlist + DateTime.Now.ToString("MMMMddyyyyHHmm");
        string fullPathPlaylistName = ma.GetMusicPlaylistFilename(adhocNAme);
        string fullPrevTrackFilename = mediaControlHba.HauseBasePath + @"PrevTrack";
        SearchPattern search;
        // With no PrevTrack file, nothing is saved and no message is shown.
        if (File.Exists(fullPrevTrackFilename))
        {
            File.Copy(fullPrevTrackFilename, fullPathPlaylistName);
            search = new SearchPattern(SearchByEnum.Music_Playlist, string.Empty, adhocNAme);
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, @"alert('Saved Adhoc Playlist. \r\n\r\nPlaylist key= " + search + @"');parent.PopUpRefresh();", true);
        }
    }

    private void WriteMediaControl(string command)
    {
        // Each command overwrites the previous one rather than queueing.
        mediaControlHba.WriteText(@"Command", command);
    }
}
