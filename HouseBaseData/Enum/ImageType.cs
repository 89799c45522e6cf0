/*
 * Gives each device image a fixed numeric code, grouped into contiguous blocks by vendor or
 * gateway prefix. A stored or exchanged code therefore maps back to exactly one image name.
 */
namespace HouseBaseData.Enum
{
    /// <summary>
    /// Each image is identified by an explicit hex value. The values run without gaps from 0x0000
    /// to 0x0067, so an image's position in the list can be worked out from its value.
    /// </summary>
    public enum ImageType
    {
        /// <summary>
        /// New members should take the next free value after 0x0067. Renumbering an existing member
        /// would point any stored value at a different image.
        /// </summary>
        altaVio_Default = 0x0000,

        /// <summary>
        /// The Cello block spans 0x0001 to 0x0008, which is eight values, and comes straight after
        /// the shared default at 0x0000.
        /// </summary>
        altaVio_CelloDefault = 0x0001,
        altaVio_CelloRelay = 0x0002,
        altaVio_CelloDimmer = 0x0003,
        altaVio_CelloShutter = 0x0004,
        altaVio_CelloColorDimmer = 0x0005,
        altaVio_CelloDirector = 0x0006,
        altaVio_CelloDetector = 0x0007,
        altaVio_CelloMeteoTemp = 0x0008,

        /// <summary>
        /// The AirDot block spans 0x0009 to 0x0014, which is twelve values: the default, five meteo
        /// images (0x000A to 0x000E) and six detector images (0x000F to 0x0014).
        /// </summary>
        altaVio_AirDotDefault = 0x0009,
        altaVio_AirDotMeteoVoc = 0x000A,
        altaVio_AirDotMeteoHumAbs = 0x000B,
        altaVio_AirDotMeteoHum = 0x000C,
        altaVio_AirDotMeteoCo2 = 0x000D,
        altaVio_AirDotMeteoTemp = 0x000E,
        altaVio_AirDotDetectorVocWarn = 0x000F,
        altaVio_AirDotDetectorVocAlarm = 0x0010,
        altaVio_AirDotDetectorHumAlarm = 0x0011,
        altaVio_AirDotDetectorDryAlarm = 0x0012,
        altaVio_AirDotDetectorCo2Warn = 0x0013,
        altaVio_AirDotDetectorCo2Alarm = 0x0014,

        altaVio_TalriLin = 0x0015,
        altaVio_QuamevexLight = 0x0016,

        /// <summary>
        /// The Hue block spans 0x0017 to 0x0023, which is thirteen values, starting with its own
        /// default.
        /// </summary>
        PhilipsHue_Default = 0x0017,
        PhilipsHue_GatewayV1 = 0x0018,
        PhilipsHue_GatewayV2 = 0x0019,
        /// <summary>
        /// The trailing underscore in this name is kept as it stands because callers refer to the
        /// member by name.
        /// </summary>
        PhilipsHue_ = 0x001A,
        PhilipsHue_HueLightStrip = 0x001B,
        PhilipsHue_GroundSpot = 0x001C,
        PhilipsHue_CandleBulb = 0x001D,
        PhilipsHue_SpotBulb = 0x001E,
        PhilipsHue_VintageBulb = 0x001F,
        PhilipsHue_SultanBulb = 0x0020,
        PhilipsHue_HueIris = 0x0021,
        PhilipsHue_HueGo = 0x0022,
        PhilipsHue_HuePlay = 0x0023,

        /// <summary>
        /// The MyStrom block holds switch images at 0x0024 to 0x0027 and bulb images at 0x0028 to
        /// 0x002A, each group led by its own default.
        /// </summary>
        MyStrom_SwitchDefault = 0x0024,
        MyStrom_SwitchRelay = 0x0025,
        MyStrom_SwitchTemp = 0x0026,
        MyStrom_SwitchPower = 0x0027,
        MyStrom_BulbDefault = 0x0028,
        MyStrom_BulbLight = 0x0029,
        MyStrom_BulbPower = 0x002A,

        /// <summary>
        /// This single Sonos value, 0x002B, sits between the MyStrom and Oblerio blocks, so Oblerio
        /// starts at 0x002C.
        /// </summary>
        Sonos_Generic = 0x002B,

        /// <summary>
        /// The Oblerio block runs without a gap from 0x002C to 0x0047, which is 28 values. It is
        /// split into sub-groups: base modules, Garmefen indicators and meteo, MBus meteo, and WS
        /// weather values.
        /// </summary>
        Oblerio_Default = 0x002C,
        Oblerio_Relay750x530 = 0x002D,
        Oblerio_Dimmer750x559 = 0x002E,
        Oblerio_Director750x504 = 0x002F,
        Oblerio_ShutterIntelligent750x1504 = 0x0030,
        Oblerio_Switch750x1405 = 0x0031,
        Oblerio_Alarm750x430 = 0x0032,
        Oblerio_Meteo750x463 = 0x0033,

        Oblerio_IndicatorGarmefen = 0x0034,
        Oblerio_ColorIndicatorGarmefen = 0x0035,
        Oblerio_SwitchGarmefen = 0x0036,

        Oblerio_MeteoDefaultGarmefen = 0x0037,
        Oblerio_MeteoTempGarmefen = 0x0038,
        Oblerio_MeteoHumGarmefen = 0x0039,
        Oblerio_MeteoVocGarmefen = 0x003A,
        Oblerio_MeteoVoltGarmefen = 0x003B,

        Oblerio_MeteoMBusDefault = 0x003C,
        Oblerio_MeteoMBusVolt = 0x003D,
        Oblerio_MeteoMBusCurrent = 0x003E,
        Oblerio_MeteoMBusEnergy = 0x003F,
        Oblerio_MeteoMBusTemperature = 0x0040,
        Oblerio_MeteoMBusPower = 0x0041,
        Oblerio_MeteoMBusVolume = 0x0042,

        Oblerio_MeteoWSTemperature = 0x0043,
        Oblerio_MeteoWSLuminosity = 0x0044,
        Oblerio_MeteoWSWind = 0x0045,
        Oblerio_AlarmWSRain = 0x0046,

        Oblerio_WSDefault = 0x0047,

        // KissNet (229)
        IMT_Kiss_Relay = 0x0048,
        IMT_Kiss_Thermometer = 0x0049,
        IMT_Kiss_Measurement = 0x004A,
        IMT_Kiss_SetPoint = 0x004B,
        IMT_Kiss_Helogen = 0x004C,

        // GalraTor (234)
        RELAY = 0x004D,
        DIMMER = 0x004E,
        SHUTTER = 0x004F,
        DIRECTOR = 0x0050,
        SWITCH = 0x0051,
        SWITCH_GARMEFEN = 0x0052,
        INDICATOR = 0x0053,
        ALARM = 0x0054,
        ALARM_RGB = 0x0055,
        ALARM_RAIN = 0x0056,
        METER = 0x0057,
        VOLT = 0x0058,

        METEO = 0x0059,
        METEO_GARMEFEN = 0x005A,
        METEO_TEMP_GARMEFEN = 0x005B,
        METEO_HUM_GARMEFEN = 0x005C,
        METEO_VOC_GARMEFEN = 0x005D,

        METEO_MBUS = 0x005E,
        METEO_MBUS_TEMP = 0x005F,
        METEO_MBUS_CURRENT = 0x0060,
        METEO_MBUS_VOLT = 0x0061,
        METEO_MBUS_POWER = 0x0062,
        METEO_WATER = 0x0063,

        METEO_WS_OUTSIDETEMP = 0x0064,
        METEO_WS_LUM = 0x0065,
        METEO_WS_WIND = 0x0066,
        /// <summary>
        /// This is the highest value, 0x0067, which is 103 in decimal. Counting from 0x0000, that
        /// gives 104 members, and each member's zero-based position equals its value.
        /// </summary>
        METEO_WS_SETPOINT = 0x0067
    }
}
