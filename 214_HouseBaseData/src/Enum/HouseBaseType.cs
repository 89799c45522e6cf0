namespace HouseBaseData.Enum
{

    /// <summary>
    /// Members have implicit values from None = 0 to Unknown = 31. Inserting or reordering a member
    /// shifts every later value and changes the meaning of any stored number.
    /// </summary>
    public enum HouseBaseType
    {
        None,
        Relais,
        Dimmer,
        ColorDimmer,
        TunableWhiteDimmer,
        CctDimmer,
        Shutter,
        Whiteware,
        Meteo,
        Meter,
        Director,
        Detector,
        Alarm,
        Camera,
        Reader,
        IaDisplay,
        Switch,
        Rcu,
        RcuSender,
        Indicator,
        ColorIndicator,
        IconIndicator,
        MediaConsumer,
        MediaTube,
        MediaMixer,
        DeviceControl,
        AudioProvider,
        TelephonyApp,
        Item,
        Vehicle,
        Scene,
        Unknown
    }
}
