using System.Collections.Generic;

/// <summary>
/// The kinds of pop-up the map and the device pages open (W4: the device pop-ups and their
/// configuration pages).
/// </summary>
public enum PopUpType
{
    Relais,
    Dimmer,
    Shutter,
    SetStoren_PopUpShutter,
    SetSchalter_PopUpFaceplate,
    Direktor,
    SetDirector,
    Taster,
    SetTaster,
    Detector,
    ConfigIndicator,
    AssistIndicatorEntry,
    Reader,
    Item,
    RcU,
    RCUSender,
    Popup_Vehicle,
    IADisplay,
    MediaVideoDev,
    ShowVideoConfiguration,
    ConfigCamera,
    Meteo,
    Alarm,
}

/// <summary>
/// What the site knows of a pop-up kind: its page, the configuration page of its devices and the
/// folder under the data root that holds them.
/// </summary>
public partial class PopUpInfo
{
    private const string Assistants = "/Visi2/Panels/Computer/Assistants/";

    private static readonly Dictionary<PopUpType, PopUpInfo> Infos = new Dictionary<PopUpType, PopUpInfo>
    {
        { PopUpType.Relais, new PopUpInfo(PopUpType.Relais, "SetRelais/PopUpRelais.aspx", "SetRelais/ConfigRelais.aspx", "\\Actors\\Relais") },
        { PopUpType.Dimmer, new PopUpInfo(PopUpType.Dimmer, "SetDimmer/PopUpDimmer.aspx", "SetDimmer/ConfigDimmer.aspx", "\\Actors\\Dimmer") },
        { PopUpType.Shutter, new PopUpInfo(PopUpType.Shutter, "SetStoren/PopUpShutter.aspx", "SetStoren/ConfigShutter.aspx", "\\Actors\\Shutter") },
        { PopUpType.SetStoren_PopUpShutter, new PopUpInfo(PopUpType.SetStoren_PopUpShutter, "SetStoren/PopUpShutter.aspx", "SetStoren/ConfigShutter.aspx", "\\Actors\\Shutter") },
        { PopUpType.SetSchalter_PopUpFaceplate, new PopUpInfo(PopUpType.SetSchalter_PopUpFaceplate, "SetStoren/PopUpShutter.aspx", "SetStoren/ConfigShutter.aspx", "\\Actors\\Shutter") },
        { PopUpType.Direktor, new PopUpInfo(PopUpType.Direktor, "SetDirector/PopUpDirector.aspx", "SetDirector/ConfigDirector.aspx", "\\Actors\\Directors") },
        { PopUpType.SetDirector, new PopUpInfo(PopUpType.SetDirector, "SetDirector/PopUpDirector.aspx", "SetDirector/ConfigDirector.aspx", "\\Actors\\Directors") },
        { PopUpType.Taster, new PopUpInfo(PopUpType.Taster, "SetTaster/PopUpTaster.aspx", "SetTaster/ConfigTaster.aspx", "\\Sensors\\Switch") },
        { PopUpType.SetTaster, new PopUpInfo(PopUpType.SetTaster, "SetTaster/PopUpTaster.aspx", "SetTaster/ConfigTaster.aspx", "\\Sensors\\Switch") },
        { PopUpType.Detector, new PopUpInfo(PopUpType.Detector, "SetDetector/PopUpDetector.aspx", "SetDetector/ConfigDetector.aspx", "\\Sensors\\Detectors") },
        { PopUpType.ConfigIndicator, new PopUpInfo(PopUpType.ConfigIndicator, "SetIndicator/PopUpIndicator.aspx", "SetIndicator/ConfigIndicator.aspx", "\\Actors\\Indicators") },
        { PopUpType.AssistIndicatorEntry, new PopUpInfo(PopUpType.AssistIndicatorEntry, "SetIndicator/PopUpIndicator.aspx", "SetIndicator/ConfigIndicator.aspx", "\\Actors\\Indicators") },
        { PopUpType.Reader, new PopUpInfo(PopUpType.Reader, "SetReader/PopUpReader.aspx", "SetReader/ConfigReader.aspx", "\\Sensors\\Reader") },
        { PopUpType.Item, new PopUpInfo(PopUpType.Item, "SetItem/PopUpItem.aspx", "SetItem/ConfigItem.aspx", "\\Sensors\\Items") },
        { PopUpType.RcU, new PopUpInfo(PopUpType.RcU, "SetRCU/PopUpRCU.aspx", "SetRCU/ConfigRCU.aspx", "\\Sensors\\RCU") },
        { PopUpType.RCUSender, new PopUpInfo(PopUpType.RCUSender, "SetRCUSender/PopUpRCUSender.aspx", "SetRCUSender/ConfigRCUSender.aspx", "\\Actors\\RCUSender") },
        { PopUpType.Popup_Vehicle, new PopUpInfo(PopUpType.Popup_Vehicle, "SetVehicle/PopUpVehicle.aspx", "SetVehicle/ConfigVehicle.aspx", "\\Sensors\\Vehicles") },
        { PopUpType.IADisplay, new PopUpInfo(PopUpType.IADisplay, "IADisplays/PopUpIADisplay.aspx", "IADisplays/ConfigIADisplay.aspx", "\\Sensors\\IADisplays") },
        { PopUpType.MediaVideoDev, new PopUpInfo(PopUpType.MediaVideoDev, "SetVideo/PopUpVideo.aspx", "SetVideo/ConfigVideo.aspx", "\\Sensors\\Cameras") },
        { PopUpType.Meteo, new PopUpInfo(PopUpType.Meteo, "SetMeteo/PopUp/PopUpMeteo.aspx", "SetMeteo/ConfigMeteo.aspx", "\\Sensors\\Meteo") },
        { PopUpType.Alarm, new PopUpInfo(PopUpType.Alarm, "SetAlarm/PopUpAlarm.aspx", "SetAlarm/ConfigAlarm.aspx", "\\Sensors\\Alarm") },
    };

    private PopUpInfo(PopUpType type, string popUpPage, string configPage, string houseBaseSubPath)
    {
        Type = type;
        PopUpPage = Assistants + popUpPage;
        ConfigPage = Assistants + configPage;
        HouseBaseSubPath = houseBaseSubPath;
    }

    public PopUpType Type { get; private set; }

    /// <summary>The pop-up page (absolute URL, without query).</summary>
    public string PopUpPage { get; private set; }

    /// <summary>The configuration page of the pop-up's devices (absolute URL, without query).</summary>
    public string ConfigPage { get; private set; }

    /// <summary>The folder of the devices under the data root, e.g. \Actors\Relais.</summary>
    public string HouseBaseSubPath { get; private set; }

    public static PopUpInfo Get(PopUpType type)
    {
        PopUpInfo info;
        return Infos.TryGetValue(type, out info) ? info : null;
    }
}
