namespace Resources {
    public partial class Resource {
        
        public static string POPUP_NEW_MSG_ERROR_PLEASE_CHOOSE_DUPLICATE_OR_TYPE {
            get {
                return ResourceManager.GetString("POPUP_NEW_MSG_ERROR_PLEASE_CHOOSE_DUPLICATE_OR_TYPE", resourceCulture);
            }
        }
        
        public static string POPUP_NEW_MSG_ERROR_PLEASE_CHOOSE_DUPLICATE_OR_TYPE_NOT_BOTH {
            get {
                return ResourceManager.GetString("POPUP_NEW_MSG_ERROR_PLEASE_CHOOSE_DUPLICATE_OR_TYPE_NOT_BOTH", resourceCulture);
            }
        }
        
        public static string POPUP_NEW_PANEL_MSG_ERROR_CREATE_PANEL {
            get {
                return ResourceManager.GetString("POPUP_NEW_PANEL_MSG_ERROR_CREATE_PANEL", resourceCulture);
            }
        }
        
        public static string POPUP_NEW_QUERY_MISSING_DISPLAYNAME {
            get {
                return ResourceManager.GetString("POPUP_NEW_QUERY_MISSING_DISPLAYNAME", resourceCulture);
            }
        }
        
        public static string POPUP_NEW_QUERY_MISSING_IADISPLAY {
            get {
                return ResourceManager.GetString("POPUP_NEW_QUERY_MISSING_IADISPLAY", resourceCulture);
            }
        }
        
        public static string POPUP_NEW_QUERY_MISSING_SUBTYPE {
            get {
                return ResourceManager.GetString("POPUP_NEW_QUERY_MISSING_SUBTYPE", resourceCulture);
            }
        }
        
        public static string POPUP_OR {
            get {
                return ResourceManager.GetString("POPUP_OR", resourceCulture);
            }
        }
        
        public static string POPUP_PASSWORD_CHANGE_PASSWORD {
            get {
                return ResourceManager.GetString("POPUP_PASSWORD_CHANGE_PASSWORD", resourceCulture);
            }
        }
        
        public static string POPUP_PASSWORD_MSG_INVALID_OLD_PASSWORD {
            get {
                return ResourceManager.GetString("POPUP_PASSWORD_MSG_INVALID_OLD_PASSWORD", resourceCulture);
            }
        }
        
        public static string POPUP_PASSWORD_MSG_NEW_PASSWORD_MISMATCH {
            get {
                return ResourceManager.GetString("POPUP_PASSWORD_MSG_NEW_PASSWORD_MISMATCH", resourceCulture);
            }
        }
        
        public static string POPUP_PASSWORD_MSG_ONLY_DIGITS {
            get {
                return ResourceManager.GetString("POPUP_PASSWORD_MSG_ONLY_DIGITS", resourceCulture);
            }
        }
        
        public static string POPUP_PASSWORD_NEW_PASSWORD {
            get {
                return ResourceManager.GetString("POPUP_PASSWORD_NEW_PASSWORD", resourceCulture);
            }
        }
        
        public static string POPUP_PASSWORD_NEW_PASSWORD_REPEAT {
            get {
                return ResourceManager.GetString("POPUP_PASSWORD_NEW_PASSWORD_REPEAT", resourceCulture);
            }
        }
        
        public static string POPUP_PASSWORD_OLD_PASSWORD {
            get {
                return ResourceManager.GetString("POPUP_PASSWORD_OLD_PASSWORD", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_ADD_TO_LIST {
            get {
                return ResourceManager.GetString("POPUP_RADIO_ADD_TO_LIST", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_CHANGE_STREAM_URL {
            get {
                return ResourceManager.GetString("POPUP_RADIO_CHANGE_STREAM_URL", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_CHOICE_NEW_LIST {
            get {
                return ResourceManager.GetString("POPUP_RADIO_CHOICE_NEW_LIST", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_CONFIGURE_ZONE {
            get {
                return ResourceManager.GetString("POPUP_RADIO_CONFIGURE_ZONE", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_DELETE_FROM_LIST {
            get {
                return ResourceManager.GetString("POPUP_RADIO_DELETE_FROM_LIST", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_LIST_SELECT {
            get {
                return ResourceManager.GetString("POPUP_RADIO_LIST_SELECT", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_MANAGE_RADIO_STATIONS {
            get {
                return ResourceManager.GetString("POPUP_RADIO_MANAGE_RADIO_STATIONS", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_MSG_ERROR_FAVORITES_CREATE {
            get {
                return ResourceManager.GetString("POPUP_RADIO_MSG_ERROR_FAVORITES_CREATE", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_MSG_ERROR_REMOVE_ENTRY_FROM_FAVOTRITES {
            get {
                return ResourceManager.GetString("POPUP_RADIO_MSG_ERROR_REMOVE_ENTRY_FROM_FAVOTRITES", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_RESET {
            get {
                return ResourceManager.GetString("POPUP_RADIO_RESET", resourceCulture);
            }
        }
        
        public static string POPUP_RADIO_UPDATE_STATION {
            get {
                return ResourceManager.GetString("POPUP_RADIO_UPDATE_STATION", resourceCulture);
            }
        }
        
        public static string POPUP_REFERENCE {
            get {
                return ResourceManager.GetString("POPUP_REFERENCE", resourceCulture);
            }
        }
        
        public static string POPUP_RENAME_DESCRIPTION_RENAME {
            get {
                return ResourceManager.GetString("POPUP_RENAME_DESCRIPTION_RENAME", resourceCulture);
            }
        }
        
        public static string POPUP_RENAME_NEW_NAME {
            get {
                return ResourceManager.GetString("POPUP_RENAME_NEW_NAME", resourceCulture);
            }
        }
        
        public static string POPUP_RENAME_OLD_NAME {
            get {
                return ResourceManager.GetString("POPUP_RENAME_OLD_NAME", resourceCulture);
            }
        }
        
        public static string POPUP_SHUTTER_BUTTON_FORCED_MODE_SUBMIT {
            get {
                return ResourceManager.GetString("POPUP_SHUTTER_BUTTON_FORCED_MODE_SUBMIT", resourceCulture);
            }
        }
        
        public static string POPUP_SHUTTER_MSG_ERROR_SHUTTER_CANNOT_BE_OPERATED {
            get {
                return ResourceManager.GetString("POPUP_SHUTTER_MSG_ERROR_SHUTTER_CANNOT_BE_OPERATED", resourceCulture);
            }
        }
        
        public static string POPUP_SHUTTER_MSG_WARNING_OVERWRITE_FORCED_MODE {
            get {
                return ResourceManager.GetString("POPUP_SHUTTER_MSG_WARNING_OVERWRITE_FORCED_MODE", resourceCulture);
            }
        }
        
        public static string POPUP_VIDEO_BUTTON_DISPLAY_VIDEO_TOOLTIP {
            get {
                return ResourceManager.GetString("POPUP_VIDEO_BUTTON_DISPLAY_VIDEO_TOOLTIP", resourceCulture);
            }
        }
        
        public static string POPUP_WHITEWARE_BUTTON_RECEPIES_DESC {
            get {
                return ResourceManager.GetString("POPUP_WHITEWARE_BUTTON_RECEPIES_DESC", resourceCulture);
            }
        }
        
        public static string POPUP_WHITEWARE_BUTTON_WWW_DESC {
            get {
                return ResourceManager.GetString("POPUP_WHITEWARE_BUTTON_WWW_DESC", resourceCulture);
            }
        }
        
        public static string PORT {
            get {
                return ResourceManager.GetString("PORT", resourceCulture);
            }
        }
        
        public static string POSITION {
            get {
                return ResourceManager.GetString("POSITION", resourceCulture);
            }
        }
        
        public static string POSTAL_CODE {
            get {
                return ResourceManager.GetString("POSTAL_CODE", resourceCulture);
            }
        }
        
        public static string PREFIX_OUTPUT {
            get {
                return ResourceManager.GetString("PREFIX_OUTPUT", resourceCulture);
            }
        }
        
        public static string PRESET {
            get {
                return ResourceManager.GetString("PRESET", resourceCulture);
            }
        }
        
        public static string PRICE {
            get {
                return ResourceManager.GetString("PRICE", resourceCulture);
            }
        }
        
        public static string PRIORITY_HIGH {
            get {
                return ResourceManager.GetString("PRIORITY_HIGH", resourceCulture);
            }
        }
        
        public static string PRIORITY_HIGHEST {
            get {
                return ResourceManager.GetString("PRIORITY_HIGHEST", resourceCulture);
            }
        }
        
        public static string PRIORITY_LOW {
            get {
                return ResourceManager.GetString("PRIORITY_LOW", resourceCulture);
            }
        }
        
        public static string PRIORITY_LOWEST {
            get {
                return ResourceManager.GetString("PRIORITY_LOWEST", resourceCulture);
            }
        }
        
        public static string PRIORITY_MIDDLE {
            get {
                return ResourceManager.GetString("PRIORITY_MIDDLE", resourceCulture);
            }
        }
        
        public static string PRIORITY_NOT_SET {
            get {
                return ResourceManager.GetString("PRIORITY_NOT_SET", resourceCulture);
            }
        }
        
        public static string PRIORITY_VERY_HIGH {
            get {
                return ResourceManager.GetString("PRIORITY_VERY_HIGH", resourceCulture);
            }
        }
        
        public static string PRIORITY_VERY_LOW {
            get {
                return ResourceManager.GetString("PRIORITY_VERY_LOW", resourceCulture);
            }
        }
        
        public static string PROCESS_NAME_ACC_AND_SEC {
            get {
                return ResourceManager.GetString("PROCESS_NAME_ACC_AND_SEC", resourceCulture);
            }
        }
        
        public static string PROCESS_NAME_HOUSEBASE_MANAGER {
            get {
                return ResourceManager.GetString("PROCESS_NAME_HOUSEBASE_MANAGER", resourceCulture);
            }
        }
        
        public static string PROCESS_NAME_MEDIA_SERVER {
            get {
                return ResourceManager.GetString("PROCESS_NAME_MEDIA_SERVER", resourceCulture);
            }
        }
        
        public static string PROCESS_NAME_VIDEO_SERVER {
            get {
                return ResourceManager.GetString("PROCESS_NAME_VIDEO_SERVER", resourceCulture);
            }
        }
        
        public static string PROGRAM {
            get {
                return ResourceManager.GetString("PROGRAM", resourceCulture);
            }
        }
        
        public static string PROGRAM_CHAIN_MODE {
            get {
                return ResourceManager.GetString("PROGRAM_CHAIN_MODE", resourceCulture);
            }
        }
        
        public static string PROGRAM_EDIT_INSERT_DIRECT_SCENE {
            get {
                return ResourceManager.GetString("PROGRAM_EDIT_INSERT_DIRECT_SCENE", resourceCulture);
            }
        }
        
        public static string PROGRAM_OFF {
            get {
                return ResourceManager.GetString("PROGRAM_OFF", resourceCulture);
            }
        }
        
        public static string PROGRAM_ON {
            get {
                return ResourceManager.GetString("PROGRAM_ON", resourceCulture);
            }
        }
        
        public static string PROGRAM_PRO_ONLY {
            get {
                return ResourceManager.GetString("PROGRAM_PRO_ONLY", resourceCulture);
            }
        }
        
        public static string PROGRAMS {
            get {
                return ResourceManager.GetString("PROGRAMS", resourceCulture);
            }
        }
        
        public static string PROMT_CONFIRM {
            get {
                return ResourceManager.GetString("PROMT_CONFIRM", resourceCulture);
            }
        }
        
        public static string RADIO {
            get {
                return ResourceManager.GetString("RADIO", resourceCulture);
            }
        }
        
        public static string RADIO_STATIONS {
            get {
                return ResourceManager.GetString("RADIO_STATIONS", resourceCulture);
            }
        }
        
        public static string RANDOM {
            get {
                return ResourceManager.GetString("RANDOM", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_POWER {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_POWER", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_RELAYS {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_RELAYS", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_TEMP {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_TEMP", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_TEXT_LUMEAST {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_TEXT_LUMEAST", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_TEXT_LUMSOUTH {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_TEXT_LUMSOUTH", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_TEXT_LUMTWILIGHT {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_TEXT_LUMTWILIGHT", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_TEXT_LUMWEST {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_TEXT_LUMWEST", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_TEXT_RAIN {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_TEXT_RAIN", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_TEXT_WIND {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_TEXT_WIND", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_GARMEFEN_COLOR_INDICATOR {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_GARMEFEN_COLOR_INDICATOR", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_GARMEFEN_INDICATOR {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_GARMEFEN_INDICATOR", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_GARMEFEN_SWITCH {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_GARMEFEN_SWITCH", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_INPUT {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_INPUT", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_METEO_GARMEFEN {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_METEO_GARMEFEN", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_METEO_MBUS {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_METEO_MBUS", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_METER_MBUS {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_METER_MBUS", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_OUTPUT {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_OUTPUT", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_OUTPUT_SHUTTER {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_OUTPUT_SHUTTER", resourceCulture);
            }
        }
        
        public static string READY_TO_ASSIGN_OBLERIO_WS_INPUT {
            get {
                return ResourceManager.GetString("READY_TO_ASSIGN_OBLERIO_WS_INPUT", resourceCulture);
            }
        }
        
        public static string RECIPIENT {
            get {
                return ResourceManager.GetString("RECIPIENT", resourceCulture);
            }
        }
        
        public static string REFERENCES {
            get {
                return ResourceManager.GetString("REFERENCES", resourceCulture);
            }
        }
        
        public static string RELAY {
            get {
                return ResourceManager.GetString("RELAY", resourceCulture);
            }
        }
        
        public static string RELOAD {
            get {
                return ResourceManager.GetString("RELOAD", resourceCulture);
            }
        }
        
        public static string REMOTE_SUPPORT {
            get {
                return ResourceManager.GetString("REMOTE_SUPPORT", resourceCulture);
            }
        }
        
        public static string RENAME {
            get {
                return ResourceManager.GetString("RENAME", resourceCulture);
            }
        }
        
        public static string Resource_CONFIG_BUTTON_DISPLAY_REFERENCES {
            get {
                return ResourceManager.GetString("Resource.CONFIG_BUTTON_DISPLAY_REFERENCES", resourceCulture);
            }
        }
        
        public static string Resource_CONFIG_IDENTITY_ATTRIBUTE_MSG_DELETE_ERROR {
            get {
                return ResourceManager.GetString("Resource_CONFIG_IDENTITY_ATTRIBUTE_MSG_DELETE_ERROR", resourceCulture);
            }
        }
        
        public static string Resource_CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_ERROR {
            get {
                return ResourceManager.GetString("Resource.CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_ERROR", resourceCulture);
            }
        }
        
        public static string RESTART {
            get {
                return ResourceManager.GetString("RESTART", resourceCulture);
            }
        }
        
        public static string ROOM {
            get {
                return ResourceManager.GetString("ROOM", resourceCulture);
            }
        }
        
        public static string SATURATION {
            get {
                return ResourceManager.GetString("SATURATION", resourceCulture);
            }
        }
        
        public static string SAVE_AND_CLOSE {
            get {
                return ResourceManager.GetString("SAVE_AND_CLOSE", resourceCulture);
            }
        }
        
        public static string SCALING {
            get {
                return ResourceManager.GetString("SCALING", resourceCulture);
            }
        }
        
        public static string SCENE {
            get {
                return ResourceManager.GetString("SCENE", resourceCulture);
            }
        }
        
        public static string SCENES {
            get {
                return ResourceManager.GetString("SCENES", resourceCulture);
            }
        }
        
        public static string SCENES_BOTTOMLEFT {
            get {
                return ResourceManager.GetString("SCENES_BOTTOMLEFT", resourceCulture);
            }
        }
        
        public static string SCENES_BOTTOMRIGHT {
            get {
                return ResourceManager.GetString("SCENES_BOTTOMRIGHT", resourceCulture);
            }
        }
        
        public static string SCENES_BUTTON_EDIT {
            get {
                return ResourceManager.GetString("SCENES_BUTTON_EDIT", resourceCulture);
            }
        }
        
        public static string SCENES_CONFIG_DESC {
            get {
                return ResourceManager.GetString("SCENES_CONFIG_DESC", resourceCulture);
            }
        }
        
        public static string SCENES_CONFIG_EXECUTE_NOSCENE {
            get {
                return ResourceManager.GetString("SCENES_CONFIG_EXECUTE_NOSCENE", resourceCulture);
            }
        }
        
        public static string SCENES_TOPLEFT {
            get {
                return ResourceManager.GetString("SCENES_TOPLEFT", resourceCulture);
            }
        }
        
        public static string SCENES_TOPRIGHT {
            get {
                return ResourceManager.GetString("SCENES_TOPRIGHT", resourceCulture);
            }
        }
        
        public static string SCRIPT {
            get {
                return ResourceManager.GetString("SCRIPT", resourceCulture);
            }
        }
        
        public static string ScriptHelper_GetDeviceParameterCommands_BitteGerätAuswählen {
            get {
                return ResourceManager.GetString("ScriptHelper_GetDeviceParameterCommands_BitteGerätAuswählen", resourceCulture);
            }
        }
        
        public static string SCROLLING {
            get {
                return ResourceManager.GetString("SCROLLING", resourceCulture);
            }
        }
        
        public static string SECONDS {
            get {
                return ResourceManager.GetString("SECONDS", resourceCulture);
            }
        }
        
        public static string SECURITY {
            get {
                return ResourceManager.GetString("SECURITY", resourceCulture);
            }
        }
        
        public static string SENSOR {
            get {
                return ResourceManager.GetString("SENSOR", resourceCulture);
            }
        }
        
        public static string SENSORS {
            get {
                return ResourceManager.GetString("SENSORS", resourceCulture);
            }
        }
        
        public static string SERIAL {
            get {
                return ResourceManager.GetString("SERIAL", resourceCulture);
            }
        }
        
        public static string SERIAL_NUMBER {
            get {
                return ResourceManager.GetString("SERIAL_NUMBER", resourceCulture);
            }
        }
        
        public static string SETUP_WITH_ASSISTANT {
            get {
                return ResourceManager.GetString("SETUP_WITH_ASSISTANT", resourceCulture);
            }
        }
        
        public static string SHOW_PANEL_BUTTON_CFG_DESC {
            get {
                return ResourceManager.GetString("SHOW_PANEL_BUTTON_CFG_DESC", resourceCulture);
            }
        }
        
        public static string SHOW_PANEL_BUTTON_CONVERT_DESC {
            get {
                return ResourceManager.GetString("SHOW_PANEL_BUTTON_CONVERT_DESC", resourceCulture);
            }
        }
        
        public static string SHOW_PANEL_BUTTON_PRG_DESC {
            get {
                return ResourceManager.GetString("SHOW_PANEL_BUTTON_PRG_DESC", resourceCulture);
            }
        }
        
        public static string SHOW_PANEL_BUTTON_SAVE_DESC {
            get {
                return ResourceManager.GetString("SHOW_PANEL_BUTTON_SAVE_DESC", resourceCulture);
            }
        }
        
        public static string SHOW_PANEL_BUTTON_UNDO_DESC {
            get {
                return ResourceManager.GetString("SHOW_PANEL_BUTTON_UNDO_DESC", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_CONFIRM_CONVERT {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_CONFIRM_CONVERT", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_CONFIRM_CONVERT_SAVE {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_CONFIRM_CONVERT_SAVE", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_CONFIRM_CONVERT_UNDO {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_CONFIRM_CONVERT_UNDO", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_BROWSER_CONVERTION_NOT_SUPPORTED {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_BROWSER_CONVERTION_NOT_SUPPORTED", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_CONVERTING_PANEL {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_CONVERTING_PANEL", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_CREATING_PANEL_ELEMENT {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_CREATING_PANEL_ELEMENT", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_INITIALIZING_TYPE {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_INITIALIZING_TYPE", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_OBJECTS_FOLDER_EXSISTS_ALREADY {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_OBJECTS_FOLDER_EXSISTS_ALREADY", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_PANEL_NOT_FOUND {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_PANEL_NOT_FOUND", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_PANEL_PROBLEM_SELECT_ANOTHER_PANEL_IN_CONFIGURATION {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_PANEL_PROBLEM_SELECT_ANOTHER_PANEL_IN_CONFIGURATION", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_PANEL_PROBLEM_SELECT_ANOTHER_PANEL_IN_MENU {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_PANEL_PROBLEM_SELECT_ANOTHER_PANEL_IN_MENU", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_ERROR_POSITIONS_NOT_ON_GRID {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_ERROR_POSITIONS_NOT_ON_GRID", resourceCulture);
            }
        }
        
        public static string SHOWPANEL_MSG_POSITION_NOT_SET {
            get {
                return ResourceManager.GetString("SHOWPANEL_MSG_POSITION_NOT_SET", resourceCulture);
            }
        }
        
        public static string SIZE {
            get {
                return ResourceManager.GetString("SIZE", resourceCulture);
            }
        }
        
        public static string SLIDER {
            get {
                return ResourceManager.GetString("SLIDER", resourceCulture);
            }
        }
        
        public static string SLOW {
            get {
                return ResourceManager.GetString("SLOW", resourceCulture);
            }
        }
        
        public static string SONGS {
            get {
                return ResourceManager.GetString("SONGS", resourceCulture);
            }
        }
        
        public static string SOURCE {
            get {
                return ResourceManager.GetString("SOURCE", resourceCulture);
            }
        }
        
        public static string STACKTRACE {
            get {
                return ResourceManager.GetString("STACKTRACE", resourceCulture);
            }
        }
        
        public static string Startup {
            get {
                return ResourceManager.GetString("Startup", resourceCulture);
            }
        }
        
        public static string STARTUP_PRG_DESC {
            get {
                return ResourceManager.GetString("STARTUP_PRG_DESC", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_30_DAYS_FREE_TRIAL {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_30_DAYS_FREE_TRIAL", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_90_DAYS_FREE_TRIAL {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_90_DAYS_FREE_TRIAL", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_CHANGE_BILLING_ADDRESS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_CHANGE_BILLING_ADDRESS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_CHECK_ADDRESS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_CHECK_ADDRESS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_CHECK_BILLING_ADDRESS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_CHECK_BILLING_ADDRESS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_ADDRESS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_ADDRESS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_ALARMCLOCK {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_ALARMCLOCK", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_ALARMZONE {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_ALARMZONE", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_ATTENDSIM {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_ATTENDSIM", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_CALENDAR {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_CALENDAR", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_CONSUMPTION {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_CONSUMPTION", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_CONTROL_LOOPS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_CONTROL_LOOPS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_DIRECT_SCRIPT {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_DIRECT_SCRIPT", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_DOCUMENTATION {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_DOCUMENTATION", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_FUNCTIONS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_FUNCTIONS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_GROUP {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_GROUP", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_INTERFACES {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_INTERFACES", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_LSISTS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_LSISTS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_MEMO {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_MEMO", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_MESSAGE {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_MESSAGE", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_MESSAGING {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_MESSAGING", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_PERSONS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_PERSONS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_PROCESSES {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_PROCESSES", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_RECORDINGS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_RECORDINGS", resourceCulture);
            }
        }
    }
}
