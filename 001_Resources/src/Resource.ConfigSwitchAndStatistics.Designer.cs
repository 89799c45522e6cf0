namespace Resources {
    public partial class Resource {
        
        public static string CONFIG_STATISTICS_FTP_UPLOAD_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_FTP_UPLOAD_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_FTP_UPLOAD_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_FTP_UPLOAD_STATUS", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHIC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHIC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_BACKGROUND_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_BACKGROUND_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_DELETE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_DELETE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_DESCRIPTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_DESCRIPTION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_HEIGHT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_HEIGHT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_INTERVAL_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_INTERVAL_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_PROGRAM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_PROGRAM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_GRAPHICS_WIDTH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_GRAPHICS_WIDTH_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_INTERVAL_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_INTERVAL_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_MSG_CONFIRM_DELETE_CSV_FILE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_MSG_CONFIRM_DELETE_CSV_FILE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_MSG_CONFIRM_DELETE_CSV_PICKER {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_MSG_CONFIRM_DELETE_CSV_PICKER", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_MSG_ERROR_CSV_VALUE_COLUMN_TITLE_EXISTS_ALREADY {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_MSG_ERROR_CSV_VALUE_COLUMN_TITLE_EXISTS_ALREADY", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_PATH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_PATH_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_RULE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_RULE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_VALUES_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_VALUES_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_VALUES_FILE_FORMAT {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_VALUES_FILE_FORMAT", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_VALUES_FILE_FORMAT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_VALUES_FILE_FORMAT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_STATUS", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS__TITLE {
            get {
                return ResourceManager.GetString("CONFIG_STATUS__TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_ADD_NEW {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_ADD_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_AUTOMATIC {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_AUTOMATIC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_AUTOMATIC_PRESENCE {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_AUTOMATIC_PRESENCE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_AUTOMATIC_PRESENCE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_AUTOMATIC_PRESENCE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_AUTOMATIC_TIMEOFDAY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_AUTOMATIC_TIMEOFDAY_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_AUTOMATIC_TIMEOFYEAR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_AUTOMATIC_TIMEOFYEAR_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_DISPLAY_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_DISPLAY_STATUS", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_DISPLAY_STATUS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_DISPLAY_STATUS_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_EDIT", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_EDIT_CHOICE {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_EDIT_CHOICE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_EDIT_CHOICE_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_EDIT_CHOICE_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_EDIT_CHOICE_NAME {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_EDIT_CHOICE_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_EDIT_CHOICE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_EDIT_CHOICE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_NEW_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_NEW_STATUS", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_RENAME {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_RENAME", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_SWITCH_PRO {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_SWITCH_PRO", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_SWITCH_PRO_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_SWITCH_PRO_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATUS_SWITCH_PRO_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_STATUS_SWITCH_PRO_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_STORE_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_STORE_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_EVENING {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_EVENING", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_MORNING {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_MORNING", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_MSG_ERR_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_MSG_ERR_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_SUN_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_SUN_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_SUN_UP {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_SUN_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_VALUE_BLINDS_SUN_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_VALUE_BLINDS_SUN_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_VALUE_BLINDS_SUN_UP {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_VALUE_BLINDS_SUN_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_VALUE_SHUTTER_SUN_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_VALUE_SHUTTER_SUN_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_VALUE_SHUTTER_SUN_UP {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_VALUE_SHUTTER_SUN_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_VALUE_SUN_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_VALUE_SUN_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_PRG_VALUE_SUN_UP {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_PRG_VALUE_SUN_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_SUN_ANGLE {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_SUN_ANGLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_TEST_SUN_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_TEST_SUN_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SUNSWITCH_TEST_SUN_UP {
            get {
                return ResourceManager.GetString("CONFIG_SUNSWITCH_TEST_SUN_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPORT_VISI_VERSION {
            get {
                return ResourceManager.GetString("CONFIG_SUPORT_VISI_VERSION", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_BUTTON_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_BUTTON_EDIT", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_BUTTON_REMOTE_SUPPORT_OFF {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_BUTTON_REMOTE_SUPPORT_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_BUTTON_REMOTE_SUPPORT_ON {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_BUTTON_REMOTE_SUPPORT_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_BUTTON_SAVE {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_BUTTON_SAVE", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_HOTLINE {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_HOTLINE", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_INTEGRATOR {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_INTEGRATOR", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_INTEGRATOR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_INTEGRATOR_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_MANUFACTURER {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_MANUFACTURER", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_REMOTE_SUPPORT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_REMOTE_SUPPORT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SUPPORT_SUPPORT_CENTER {
            get {
                return ResourceManager.GetString("CONFIG_SUPPORT_SUPPORT_CENTER", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_ALTERNATE_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_ALTERNATE_TEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BACKGROUND_COLOR {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BACKGROUND_COLOR", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BACKGROUND_COLOR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BACKGROUND_COLOR_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BRIGHTNESS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BRIGHTNESS_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BRIGHTNESS_ORIENTATION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BRIGHTNESS_ORIENTATION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BRIGHTNESS_ORIENTATION_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BRIGHTNESS_ORIENTATION_TEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BRIGHTNESS_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BRIGHTNESS_TEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_BOTH {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_BOTH", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_BRT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_BRT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_DIM {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_DIM", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_OF_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_OF_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_OFF_CONTINUOUSLY {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_OFF_CONTINUOUSLY", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_ON_CONTINUOUSLY {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_ON_CONTINUOUSLY", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_ON_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_ON_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_PRESS {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_PRESS", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_PRESS_CONTINUOUSLY {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_PRESS_CONTINUOUSLY", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_BUTTON_RELEASE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_BUTTON_RELEASE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_BRT_X10 {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_BRT_X10", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_BUTTON {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_BUTTON", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_CONTINUOUSLY {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_CONTINUOUSLY", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_DIM_X10 {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_DIM_X10", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_EXTRA_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_EXTRA_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_OFF_CONTINUOUSLY {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_OFF_CONTINUOUSLY", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_OFF_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_OFF_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_OFF_SHORT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_OFF_SHORT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_ON_CONTINUOUSLY {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_ON_CONTINUOUSLY", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_ON_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_ON_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_ON_OFF_TOGETHER {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_ON_OFF_TOGETHER", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_ON_SHORT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_ON_SHORT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_RELEASE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_RELEASE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_CHOICE_PRESS_SHORT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_CHOICE_PRESS_SHORT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_FUNCTION_CLOLOR {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_FUNCTION_CLOLOR", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_LABEL {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_LABEL", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_MAIN_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_MAIN_TEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_MAIN_TEXT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_MAIN_TEXT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_MSG_NOT_CONFIGURED {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_MSG_NOT_CONFIGURED", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_NIGHTLIGHT_BRIGHTNESS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_NIGHTLIGHT_BRIGHTNESS_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_NIGHTLIGHT_BRIGHTNESS_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_NIGHTLIGHT_BRIGHTNESS_TEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_NIGHTLIGHT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_NIGHTLIGHT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_NIGHTLIGHT_DURATION {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_NIGHTLIGHT_DURATION", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_NIGHTLIGHT_ENABLED {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_NIGHTLIGHT_ENABLED", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_NIGHTLIGHT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_NIGHTLIGHT_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PRG_LONG_VALUE_OPTION_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PRG_LONG_VALUE_OPTION_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PRG_SHORT_VALUE_OPTION_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PRG_SHORT_VALUE_OPTION_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PRG_VALUE_OPTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PRG_VALUE_OPTION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_BRT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_BRT_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMLEFT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMLEFT_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMRIGHT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMRIGHT_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPLEFT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPLEFT_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPRIGHT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPRIGHT_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_CUSTOM_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_CUSTOM_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_DIM_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_DIM_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOBOTTOM_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOBOTTOM_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOTOP_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOTOP_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_EXTRALONG_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_EXTRALONG_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_FULLTOUCH_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_FULLTOUCH_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_LEFTCLICK_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_LEFTCLICK_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_LONG_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_LONG_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_LONG_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_LONG_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_PRESSED_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_PRESSED_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_LONG_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_LONG_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_OFF_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_OFF_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_PRESS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_PRESS_TITLE", resourceCulture);
            }
        }
    }
}
