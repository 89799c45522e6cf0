/*
 * Backs a pop-up equalizer page that shows and stores one media tube's volume, bass, middle,
 * treble and balance settings as text values. Page_Load builds the tube folder from the mediatube
 * query value, rejects folders outside MediaTubes, and opens a HouseBaseAccess on it. Slider
 * handlers write their values back, and InitMediaTube, run again in Page_PreRender on every
 * request, reloads the sliders from storage.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_PopUpEqualizer : Visi2PageBase
{
    #region Private fields

    private MediaAccess _mediaAccess;
    private InterfacesAndClasses.HouseBaseAccess _houseBaseAccess;

    #endregion

    #region Page event handlers

    protected void Page_Load(object sender, EventArgs e)
    {
        // Stays null when the application has no MediaStoreList entry.
        if (Application["MediaStoreList"] != null)
            _mediaAccess = (MediaAccess)Application["MediaStoreList"];

        string mediaTubesPath = Visi2Helper.HouseBasePath + @"\Actors\MediaTubes\";
        string mediaTubePath = mediaTubesPath + Request.QueryString["mediatube"];
        string mediaTubesFullPath = Path.GetFullPath(mediaTubesPath);
        // Full paths resolve any ".." segments, so a value such as ..\Other ends up outside
        // MediaTubes and gets a 400 response before any storage is opened.
        if (!Path.GetFullPath(mediaTubePath).StartsWith(mediaTubesFullPath, StringComparison.OrdinalIgnoreCase))
            throw new HttpException(400, "Invalid media tube.");

        _houseBaseAccess = new HouseBaseAccess(mediaTubePath);
        if (!IsPostBack)
        {
            InitMediaTube();
        }
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Runs after the control event handlers, so the sliders always render the stored values.
        InitMediaTube();
    }

    private void InitMediaTube()
    {
        int actIntVal;
        // A missing key reads as "0"; text that does not parse as an integer leaves the slider's
        // current value.
        if (Int32.TryParse(_houseBaseAccess.ReadText("ParVolume", "0"), out actIntVal))
            SliderVolume.ActualVal = actIntVal;
        if (Int32.TryParse(_houseBaseAccess.ReadText("ParBass", "0"), out actIntVal))
            SliderBass.ActualVal = actIntVal;
        if (Int32.TryParse(_houseBaseAccess.ReadText("ParMiddle", "0"), out actIntVal))
            SliderMiddle.ActualVal = actIntVal;
        if (Int32.TryParse(_houseBaseAccess.ReadText("ParTrebles", "0"), out actIntVal))
            SliderTreble.ActualVal = actIntVal;
        if (Int32.TryParse(_houseBaseAccess.ReadText("ParBalance", "0"), out actIntVal))
            SliderBalance.ActualVal = actIntVal;            
    }

    #endregion

    #region Control event handlers

    /// <summary>
    /// The slider is refreshed from storage by Page_PreRender.
    /// </summary>
    protected void SliderVolumeClicked(object sender, EventArgs e)
    {
        _houseBaseAccess.WriteText("ParVolume", SliderVolume.ActualVal + "");
    }

    protected void SliderBassClicked(object sender, EventArgs e)
    {
        _houseBaseAccess.WriteText("ParBass", SliderBass.ActualVal + "");
        InitMediaTube();
    }

    protected void SliderMiddleClicked(object sender, EventArgs e)
    {
        _houseBaseAccess.WriteText("ParMiddle", SliderMiddle.ActualVal  + "");
        InitMediaTube();
    }

    protected void SliderTrebleClicked(object sender, EventArgs e)
    {
        _houseBaseAccess.WriteText("ParTrebles", SliderTreble.ActualVal + "");
        InitMediaTube();
    }

    protected void SliderBalanceClicked(object sender, EventArgs e)
    {
        _houseBaseAccess.WriteText("ParBalance", SliderBalance.ActualVal + "");
        InitMediaTube();
    }

    /// <summary>
    /// Sets the four tone values to zero; volume keeps its stored value.
    /// </summary>
    protected void ButtonResetClicked(object sender, EventArgs e)
    {
        _houseBaseAccess.WriteText("ParBass", "0");
        _houseBaseAccess.WriteText("ParMiddle", "0");
        _houseBaseAccess.WriteText("ParTrebles", "0");
        _houseBaseAccess.WriteText("ParBalance", "0");
        InitMediaTube();
    }

    #endregion
}
