namespace HouseBaseData.App_GlobalResources
{
    /// <summary>
    /// Accessor of the global resource strings "ResourceHB". The resource file is not part of this
    /// project, so every name reads as a missing resource does: null.
    /// </summary>
    public static class ResourceHB
    {
        private static string GetString(string name)
        {
            return null;
        }

        public static string HOUSEBASE_TYPE_ALARM => GetString("HOUSEBASE_TYPE_ALARM");
        public static string HOUSEBASE_TYPE_CAMERA => GetString("HOUSEBASE_TYPE_CAMERA");
        public static string HOUSEBASE_TYPE_DIMMER => GetString("HOUSEBASE_TYPE_DIMMER");
        public static string HOUSEBASE_TYPE_DIRECTOR => GetString("HOUSEBASE_TYPE_DIRECTOR");
        public static string HOUSEBASE_TYPE_MEDIATUBE => GetString("HOUSEBASE_TYPE_MEDIATUBE");
        public static string HOUSEBASE_TYPE_METEO => GetString("HOUSEBASE_TYPE_METEO");
        public static string HOUSEBASE_TYPE_RCUSENDER => GetString("HOUSEBASE_TYPE_RCUSENDER");
        public static string HOUSEBASE_TYPE_RELAIS => GetString("HOUSEBASE_TYPE_RELAIS");
        public static string HOUSEBASE_TYPE_SHUTTER => GetString("HOUSEBASE_TYPE_SHUTTER");
        public static string HOUSEBASE_TYPE_SWITCH => GetString("HOUSEBASE_TYPE_SWITCH");
        public static string HOUSEBASE_TYPE_WHITEWARE => GetString("HOUSEBASE_TYPE_WHITEWARE");
        public static string PANELNODE_ALARM => GetString("PANELNODE_ALARM");
        public static string PANELNODE_ARMED => GetString("PANELNODE_ARMED");
        public static string PANELNODE_BLINDS => GetString("PANELNODE_BLINDS");
        public static string PANELNODE_BUTTON_SWITCH_TO_SOURCE => GetString("PANELNODE_BUTTON_SWITCH_TO_SOURCE");
        public static string PANELNODE_COMMAND => GetString("PANELNODE_COMMAND");
        public static string PANELNODE_CONTENT => GetString("PANELNODE_CONTENT");
        public static string PANELNODE_CURRENT_VALUE => GetString("PANELNODE_CURRENT_VALUE");
        public static string PANELNODE_DECREASE => GetString("PANELNODE_DECREASE");
        public static string PANELNODE_DIMMER => GetString("PANELNODE_DIMMER");
        public static string PANELNODE_DISPLAY => GetString("PANELNODE_DISPLAY");
        public static string PANELNODE_DOWN => GetString("PANELNODE_DOWN");
        public static string PANELNODE_EXECUTE => GetString("PANELNODE_EXECUTE");
        public static string PANELNODE_FAST => GetString("PANELNODE_FAST");
        public static string PANELNODE_FUNCTION => GetString("PANELNODE_FUNCTION");
        public static string PANELNODE_HEIGHT => GetString("PANELNODE_HEIGHT");
        public static string PANELNODE_IMAGE_SHOW_DIAGRAM => GetString("PANELNODE_IMAGE_SHOW_DIAGRAM");
        public static string PANELNODE_INCREASE => GetString("PANELNODE_INCREASE");
        public static string PANELNODE_LABEL_DIMMER_VALUE_IN_PERCANTAGE => GetString("PANELNODE_LABEL_DIMMER_VALUE_IN_PERCANTAGE");
        public static string PANELNODE_LABEL_QUERY_MUSIC => GetString("PANELNODE_LABEL_QUERY_MUSIC");
        public static string PANELNODE_LAMELLAE => GetString("PANELNODE_LAMELLAE");
        public static string PANELNODE_LAST_VALUE => GetString("PANELNODE_LAST_VALUE");
        public static string PANELNODE_MEMO => GetString("PANELNODE_MEMO");
        public static string PANELNODE_MUSIC_INFORMATION => GetString("PANELNODE_MUSIC_INFORMATION");
        public static string PANELNODE_OFF => GetString("PANELNODE_OFF");
        public static string PANELNODE_ON => GetString("PANELNODE_ON");
        public static string PANELNODE_ON_LAST_VALUE => GetString("PANELNODE_ON_LAST_VALUE");
        public static string PANELNODE_PANEL => GetString("PANELNODE_PANEL");
        public static string PANELNODE_PICTURE => GetString("PANELNODE_PICTURE");
        public static string PANELNODE_PLAYLIST => GetString("PANELNODE_PLAYLIST");
        public static string PANELNODE_PRESET => GetString("PANELNODE_PRESET");
        public static string PANELNODE_PRESSED_NOT => GetString("PANELNODE_PRESSED_NOT");
        public static string PANELNODE_PRESSED_WHEN_100_percent => GetString("PANELNODE_PRESSED_WHEN_100_percent");
        public static string PANELNODE_PRESSED_WHEN_ACTIVE => GetString("PANELNODE_PRESSED_WHEN_ACTIVE");
        public static string PANELNODE_PRESSED_WHEN_ALARM => GetString("PANELNODE_PRESSED_WHEN_ALARM");
        public static string PANELNODE_PRESSED_WHEN_ARMED => GetString("PANELNODE_PRESSED_WHEN_ARMED");
        public static string PANELNODE_PRESSED_WHEN_FULLY_DOWN => GetString("PANELNODE_PRESSED_WHEN_FULLY_DOWN");
        public static string PANELNODE_PRESSED_WHEN_FULLY_UP => GetString("PANELNODE_PRESSED_WHEN_FULLY_UP");
        public static string PANELNODE_PRESSED_WHEN_NOT_DOWN => GetString("PANELNODE_PRESSED_WHEN_NOT_DOWN");
        public static string PANELNODE_PRESSED_WHEN_NOT_UP => GetString("PANELNODE_PRESSED_WHEN_NOT_UP");
        public static string PANELNODE_PRESSED_WHEN_OFF => GetString("PANELNODE_PRESSED_WHEN_OFF");
        public static string PANELNODE_PRESSED_WHEN_ON => GetString("PANELNODE_PRESSED_WHEN_ON");
        public static string PANELNODE_PRESSED_WHEN_VALUE => GetString("PANELNODE_PRESSED_WHEN_VALUE");
        public static string PANELNODE_RADIO_FAVORITE => GetString("PANELNODE_RADIO_FAVORITE");
        public static string PANELNODE_RECORDING => GetString("PANELNODE_RECORDING");
        public static string PANELNODE_RESET => GetString("PANELNODE_RESET");
        public static string PANELNODE_SCENE => GetString("PANELNODE_SCENE");
        public static string PANELNODE_SETPOINT => GetString("PANELNODE_SETPOINT");
        public static string PANELNODE_SETPOINT_TEMPERATURE => GetString("PANELNODE_SETPOINT_TEMPERATURE");
        public static string PANELNODE_SET_MEMO_VALUE => GetString("PANELNODE_SET_MEMO_VALUE");
        public static string PANELNODE_SET_VALUE => GetString("PANELNODE_SET_VALUE");
        public static string PANELNODE_SLOW => GetString("PANELNODE_SLOW");
        public static string PANELNODE_START => GetString("PANELNODE_START");
        public static string PANELNODE_STOP => GetString("PANELNODE_STOP");
        public static string PANELNODE_UNARMED => GetString("PANELNODE_UNARMED");
        public static string PANELNODE_UP => GetString("PANELNODE_UP");
        public static string PANELNODE_VALUE => GetString("PANELNODE_VALUE");
        public static string PANELNODE_VIDEO_DISPLAY_VIDEO_FEED => GetString("PANELNODE_VIDEO_DISPLAY_VIDEO_FEED");
    }
}
