namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the alarm pop-up (SetAlarm/PopUpAlarm.aspx) and the position tab
    /// (ConfigTabPositionControl.ascx) read and that
    /// none of the resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string CONFIG_ALARM_BATTERY
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_BATTERY", resourceCulture); }
        }

        public static string CONFIG_ALARM_BATTERY_OFF
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_BATTERY_OFF", resourceCulture); }
        }

        public static string CONFIG_ALARM_BATTERY_OFF_DESC
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_BATTERY_OFF_DESC", resourceCulture); }
        }

        public static string CONFIG_ALARM_BETTERY_ALARM
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_BETTERY_ALARM", resourceCulture); }
        }

        public static string OPUP_ALARM_BUTTON_ALARM_TRIGGER_1_UNLOCK
        {
            get { return ResourceManager.GetString("OPUP_ALARM_BUTTON_ALARM_TRIGGER_1_UNLOCK", resourceCulture); }
        }

        public static string OPUP_ALARM_BUTTON_ALARM_TRIGGER_2_UNLOCK
        {
            get { return ResourceManager.GetString("OPUP_ALARM_BUTTON_ALARM_TRIGGER_2_UNLOCK", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_END
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_END", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_OFF
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_OFF", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_OFF_DESC
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_OFF_DESC", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_ON
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_ON", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_ON_DESC
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_ON_DESC", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_OFF
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_OFF", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_OFF_DESC
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_OFF_DESC", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_ON
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_ON", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_ON_DESC
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_ON_DESC", resourceCulture); }
        }

        public static string POPUP_ALARM_BUTTON_ALARM_TRIGGER_UNLOCK
        {
            get { return ResourceManager.GetString("POPUP_ALARM_BUTTON_ALARM_TRIGGER_UNLOCK", resourceCulture); }
        }
    }
}
