/*
 * Renders the assigned audio as one loaded entry control per content element, added to a
 * placeholder as soon as the audio is set.
 */
using static HouseBaseData.Actors.HBMediaTube;
using System.Web;
using System.Web.UI;
using static HouseBaseData.Actors.HBMediaTube.AudioJson;
using System.Web.UI.WebControls;

public class Panels_Computer_Media_AudioEntries : System.Web.UI.UserControl
{
    protected PlaceHolder AudioEntriesPlaceHolder;

    private Audio _audioToDisplay;
    public Audio AudioToDisplay
    {
        get   {return _audioToDisplay; }
        set
        {
            _audioToDisplay = value;
            // Entries are built here, so AudioType must be set first; changing it later leaves
            // existing entries unchanged.
            DisplayAudio();
        }
    }

    public AudioType AudioType { get; set; }

    protected void DisplayAudio()
    {
        PlaceHolder placeHolder = AudioEntriesPlaceHolder;
        foreach (AudioJson.Content content in AudioToDisplay.Content)
        {
            // Each element gets its own freshly loaded entry control.
            Panels_Computer_Media_AudioEntry audioEntry = (Panels_Computer_Media_AudioEntry)LoadControl("AudioEntry.ascx");
            audioEntry.AudioType = AudioType;
            audioEntry.Content = content;
            placeHolder.Controls.Add(audioEntry);
        }
    }
}
