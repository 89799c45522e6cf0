using System;
using System.Web;
using System.Web.UI;
using HouseBaseData.Actors;

/// <summary>
/// What the pages holding the play area (Audio, Assistants/SetMedia/PopUpMedia) set and call on it, which
/// 079_ASP/src/AudioPlay.ascx.cs does not carry: the media tube it plays on, whether it sits in a pop-up, hiding the
/// settings button, and its go-to button (GoToBtn) that shows the tube's media page.
/// </summary>
public partial class Panels_Computer_Media_AudioPlay
{
    private HBMediaTube _tube;

    /// <summary>
    /// The media tube played on: shows what it plays and its volume; the volume slider posts to Audio.aspx/SetValue
    /// as "playVolumeSlider_&lt;tube&gt;".
    /// </summary>
    public HBMediaTube Tube
    {
        get { return _tube; }
        set
        {
            _tube = value;
            HEntry.Value = _tube.EntryName;
            title.Text = _tube.TxDispLine1;
            subTitle.Text = _tube.TxDispLine2;
            PlayVolumeSlider.Identifier = "playVolumeSlider_" + _tube.EntryName;
            PlayVolumeSlider.Value = _tube.ParVolume;
        }
    }

    /// <summary>
    /// In a pop-up the play area offers to show the tube's media page (Config); on the media page itself it does not.
    /// </summary>
    public bool IsPopUp { get; set; }

    public void HideSettingsButton()
    {
        Settings.Visible = false;
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        Config.Visible = IsPopUp;
    }

    protected void ButtonGotoClicked(object sender, EventArgs e)
    {
        string script = "top.setTab('Media'); ";
        script += "top.setTab2('Media', '/Visi2/Panels/Computer/Media/ShowMedia.aspx?mediatube=" + HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlEncode(Tube.EntryName)) + "', '', false);";
        ScriptManager.RegisterStartupScript(this, GetType(), "GotoMedia", script, true);
    }
}
