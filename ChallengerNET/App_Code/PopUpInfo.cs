using System.Collections.Generic;

/// <summary>
/// The kinds of pop-up the map and the device pages open (the device pop-ups and their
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
    // The kinds of element a floor-plan map shows (ShowMap); see App_Code/PopUpInfo.Map.cs.
    Actor11Radio, Actor19UniversalDimmer, Actor20UniversalSwitch, Actor21UniversalShutter,
    Sensor1Meteo, Sensor2Temperature, Sensor3Relative, Sensor4Absolute, Sensor5Motion, Sensor6UniversalContact,
    Sensor7UniversalDoorWindow, Sensor8UniversalValue, Switch12Taster, Switch13Button2, Switch14Button4,
    Switch15GenericButton, AudioVideo16UniversalRadio, AudioVideo17UniversalMiscControl, Indicator16GenericMessage,
    // No pop-up kind (PopUpInfo.GetPopUpType of a folder none has).
    Undefined,
    // The media tube's configuration (the configuration buttons of Audio and SetMedia/PopUpMedia); last, so no other member's value moves.
    MediaTubeConf,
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
        // The video pop-up (132) sends its media consumer's name: EditConfig (099) configures Actors\MediaConsumer\<entryname>.
        { PopUpType.MediaVideoDev, new PopUpInfo(PopUpType.MediaVideoDev, "SetVideo/PopUpVideo.aspx", "../Video/EditConfig.aspx", "\\Sensors\\Cameras") },
        { PopUpType.Meteo, new PopUpInfo(PopUpType.Meteo, "SetMeteo/PopUp/PopUpMeteo.aspx", "SetMeteo/ConfigMeteo.aspx", "\\Sensors\\Meteo") },
        { PopUpType.Alarm, new PopUpInfo(PopUpType.Alarm, "SetAlarm/PopUpAlarm.aspx", "SetAlarm/ConfigAlarm.aspx", "\\Sensors\\Alarm") },
        // The kinds of element a floor-plan map shows, each on one device folder (a folder may stand for one
        // kind only: ShowMap files the elements by folder). Nothing in the tree names their folders; they are taken
        // from the kinds' names and the device kinds the map symbol handler (~/_Library/MapElement.aspx) draws.
        { PopUpType.Actor11Radio, new PopUpInfo(PopUpType.Actor11Radio, "SetRCUSender/PopUpRCUSender.aspx", "SetRCUSender/ConfigRCUSender.aspx", "\\Actors\\RCUSender") },
        { PopUpType.Actor19UniversalDimmer, new PopUpInfo(PopUpType.Actor19UniversalDimmer, "SetDimmer/PopUpDimmer.aspx", "SetDimmer/ConfigDimmer.aspx", "\\Actors\\Dimmer") },
        { PopUpType.Actor20UniversalSwitch, new PopUpInfo(PopUpType.Actor20UniversalSwitch, "SetRelais/PopUpRelais.aspx", "SetRelais/ConfigRelais.aspx", "\\Actors\\Relais") },
        { PopUpType.Actor21UniversalShutter, new PopUpInfo(PopUpType.Actor21UniversalShutter, "SetStoren/PopUpShutter.aspx", "SetStoren/ConfigShutter.aspx", "\\Actors\\Shutter") },
        { PopUpType.Sensor1Meteo, new PopUpInfo(PopUpType.Sensor1Meteo, "SetMeteo/PopUp/PopUpMeteo.aspx", "SetMeteo/ConfigMeteo.aspx", "\\Sensors\\Meteo") },
        { PopUpType.Sensor2Temperature, new PopUpInfo(PopUpType.Sensor2Temperature, "SetMeteo/PopUp/PopUpMeteo.aspx", "SetMeteo/ConfigMeteo.aspx", "\\Sensors\\Meters") },
        { PopUpType.Sensor3Relative, new PopUpInfo(PopUpType.Sensor3Relative, "SetRCU/PopUpRCU.aspx", "SetRCU/ConfigRCU.aspx", "\\Sensors\\RCU") },
        { PopUpType.Sensor4Absolute, new PopUpInfo(PopUpType.Sensor4Absolute, "SetReader/PopUpReader.aspx", "SetReader/ConfigReader.aspx", "\\Sensors\\Reader") },
        { PopUpType.Sensor5Motion, new PopUpInfo(PopUpType.Sensor5Motion, "SetDetector/PopUpDetector.aspx", "SetDetector/ConfigDetector.aspx", "\\Sensors\\Detectors") },
        // The contacts of Sensors\Alarm open the alarm sensor's pop-up and configuration (as Alarm's above): the
        // detector's configuration reads Sensors\Detectors only.
        { PopUpType.Sensor6UniversalContact, new PopUpInfo(PopUpType.Sensor6UniversalContact, "SetAlarm/PopUpAlarm.aspx", "SetAlarm/ConfigAlarm.aspx", "\\Sensors\\Alarm") },
        { PopUpType.Sensor7UniversalDoorWindow, new PopUpInfo(PopUpType.Sensor7UniversalDoorWindow, "SetDetector/PopUpDetector.aspx", "SetDetector/ConfigDetector.aspx", "\\Sensors\\DoorWindow") },
        { PopUpType.Sensor8UniversalValue, new PopUpInfo(PopUpType.Sensor8UniversalValue, "SetItem/PopUpItem.aspx", "SetItem/ConfigItem.aspx", "\\Sensors\\Items") },
        { PopUpType.Switch12Taster, new PopUpInfo(PopUpType.Switch12Taster, "SetTaster/PopUpTaster.aspx", "SetTaster/ConfigTaster.aspx", "\\Sensors\\Switch") },
        { PopUpType.Switch13Button2, new PopUpInfo(PopUpType.Switch13Button2, "SetTaster/PopUpTaster.aspx", "SetTaster/ConfigTaster.aspx", "\\Sensors\\Button2") },
        { PopUpType.Switch14Button4, new PopUpInfo(PopUpType.Switch14Button4, "SetTaster/PopUpTaster.aspx", "SetTaster/ConfigTaster.aspx", "\\Sensors\\Button4") },
        { PopUpType.Switch15GenericButton, new PopUpInfo(PopUpType.Switch15GenericButton, "IADisplays/PopUpIADisplay.aspx", "IADisplays/ConfigIADisplay.aspx", "\\Sensors\\IADisplays") },
        // A media tube's configuration is ConfigMediaTube (164, ?entryname= under Actors\MediaTubes), as MediaTubeConf's below.
        { PopUpType.AudioVideo16UniversalRadio, new PopUpInfo(PopUpType.AudioVideo16UniversalRadio, "SetMedia/PopUpMedia.aspx", "../Media/Config/ConfigMediaTube.aspx", "\\Actors\\MediaTubes") },
        { PopUpType.AudioVideo17UniversalMiscControl, new PopUpInfo(PopUpType.AudioVideo17UniversalMiscControl, "SetDirector/PopUpDirector.aspx", "SetDirector/ConfigDirector.aspx", "\\Actors\\Directors") },
        { PopUpType.Indicator16GenericMessage, new PopUpInfo(PopUpType.Indicator16GenericMessage, "SetIndicator/PopUpIndicator.aspx", "SetIndicator/ConfigIndicator.aspx", "\\Actors\\Indicators") },
        // The media tube's configuration page (the one 075's PopUpDisplayReferences names for a media tube; last, so that
        // GetPopUpType still takes AudioVideo16UniversalRadio for the media tubes' folder).
        { PopUpType.MediaTubeConf, new PopUpInfo(PopUpType.MediaTubeConf, "SetMedia/PopUpMedia.aspx", "../Media/Config/ConfigMediaTube.aspx", "\\Actors\\MediaTubes") },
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
