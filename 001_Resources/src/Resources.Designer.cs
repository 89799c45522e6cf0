namespace Resources
{
    public partial class Resource
    {

        public static string CONFIG_APPLICATIONS_MSG_RUNNING_HOURS
        {
            get => ResourceManager.GetString("CONFIG_APPLICATIONS_MSG_RUNNING_HOURS", resourceCulture);
        }

        public static string CONFIG_APPLICATIONS_MSG_RUNNING_SINCE
        {
            get => ResourceManager.GetString("CONFIG_APPLICATIONS_MSG_RUNNING_SINCE", resourceCulture);
        }

        public static string CONFIG_APPLICATIONS_RAM
        {
            get => ResourceManager.GetString("CONFIG_APPLICATIONS_RAM", resourceCulture);
        }

        public static string CONFIG_AREA
        {
            get => ResourceManager.GetString("CONFIG_AREA", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_NO_COMMANDS_FOUND
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_NO_COMMANDS_FOUND", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_NO_FILES
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_NO_FILES", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_NO_FILES_FOUND
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_NO_FILES_FOUND", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_NO_FOLDER
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_NO_FOLDER", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_NO_PARAMETER_AVAILIBLE
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_NO_PARAMETER_AVAILIBLE", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_NO_PLAYLISTS
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_NO_PLAYLISTS", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_ALARM_ZONE
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_ALARM_ZONE", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_AUDIO_DEVICE
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_AUDIO_DEVICE", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_CONSUMER
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_CONSUMER", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_COUNTER
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_COUNTER", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_DATA_FEED
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_DATA_FEED", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_DEVICE
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_DEVICE", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_METEO_DEVICE
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_METEO_DEVICE", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_METER
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_METER", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_MIXER
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_MIXER", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_PROCESS
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_PROCESS", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_RCU
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_RCU", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_DROPDOWN_SELECT_SENDING_FEED
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_DROPDOWN_SELECT_SENDING_FEED", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_FUNCTION_NO_ENTRIES_FOUND_IN_HOUSEBASE
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_FUNCTION_NO_ENTRIES_FOUND_IN_HOUSEBASE", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_FUNCTION_PARAMETER_MUST_BE_OF_TYPE
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_FUNCTION_PARAMETER_MUST_BE_OF_TYPE", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_MSG_CONFIRM_DELETE_ALL_RESTART
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_MSG_CONFIRM_DELETE_ALL_RESTART", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_MSG_CONFIRM_QUIT
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_MSG_CONFIRM_QUIT", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_MSG_DESKTOP_SITE_REQUIRED_FOR_ASSISTANT
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_MSG_DESKTOP_SITE_REQUIRED_FOR_ASSISTANT", resourceCulture);
        }

        public static string CONFIG_ASSISTANT_SELECT_PARAMETER
        {
            get => ResourceManager.GetString("CONFIG_ASSISTANT_SELECT_PARAMETER", resourceCulture);
        }

        public static string CONFIG_ATTENDSIM_CURRENT_STATE
        {
            get => ResourceManager.GetString("CONFIG_ATTENDSIM_CURRENT_STATE", resourceCulture);
        }

        public static string CONFIG_ATTENDSIM_CURRENT_STATE_DESC
        {
            get => ResourceManager.GetString("CONFIG_ATTENDSIM_CURRENT_STATE_DESC", resourceCulture);
        }

        public static string CONFIG_ATTENDSIM_DIMMER_SUBTITLE
        {
            get => ResourceManager.GetString("CONFIG_ATTENDSIM_DIMMER_SUBTITLE", resourceCulture);
        }

        public static string CONFIG_ATTENDSIM_MSG_CONFIRM_DISABLE_ATTENDSIM
        {
            get => ResourceManager.GetString("CONFIG_ATTENDSIM_MSG_CONFIRM_DISABLE_ATTENDSIM", resourceCulture);
        }

        public static string CONFIG_ATTENDSIM_RELAIS_SUBTITLE
        {
            get => ResourceManager.GetString("CONFIG_ATTENDSIM_RELAIS_SUBTITLE", resourceCulture);
        }

        public static string CONFIG_ATTENDSIM_SHUTTER_SUBTITLE
        {
            get => ResourceManager.GetString("CONFIG_ATTENDSIM_SHUTTER_SUBTITLE", resourceCulture);
        }

        public static string CONFIG_AVERAGE_VALUES
        {
            get => ResourceManager.GetString("CONFIG_AVERAGE_VALUES", resourceCulture);
        }

        public static string CONFIG_BACKGROUND
        {
            get => ResourceManager.GetString("CONFIG_BACKGROUND", resourceCulture);
        }

        public static string CONFIG_BUS_NO_ACTOR_SENSOR
        {
            get => ResourceManager.GetString("CONFIG_BUS_NO_ACTOR_SENSOR", resourceCulture);
        }

        public static string CONFIG_BUTTON_BACK_TO_OVERVIEW
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_BACK_TO_OVERVIEW", resourceCulture);
        }

        public static string CONFIG_BUTTON_CANCEL_TOOLTIP
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_CANCEL_TOOLTIP", resourceCulture);
        }

        public static string CONFIG_BUTTON_CHOICE_DISPLAY
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_CHOICE_DISPLAY", resourceCulture);
        }

        public static string CONFIG_BUTTON_CHOICE_HIDE
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_CHOICE_HIDE", resourceCulture);
        }

        public static string CONFIG_BUTTON_CONTINUE
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_CONTINUE", resourceCulture);
        }

        public static string CONFIG_BUTTON_CREATE_NEW_STATUS
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_CREATE_NEW_STATUS", resourceCulture);
        }

        public static string CONFIG_BUTTON_CREATE_ZIP_FILE
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_CREATE_ZIP_FILE", resourceCulture);
        }

        public static string CONFIG_BUTTON_DELETE_TOOLTIP
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_DELETE_TOOLTIP", resourceCulture);
        }

        public static string CONFIG_BUTTON_DISCARD_CHANGES
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_DISCARD_CHANGES", resourceCulture);
        }

        public static string CONFIG_BUTTON_OPEN_NEW_WINDOW
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_OPEN_NEW_WINDOW", resourceCulture);
        }

        public static string CONFIG_BUTTON_SAVE_CHANGES
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_SAVE_CHANGES", resourceCulture);
        }

        public static string CONFIG_BUTTON_SAVE_SETTINGS
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_SAVE_SETTINGS", resourceCulture);
        }

        public static string CONFIG_BUTTON_SAVE_SETTINGS_DESC
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_SAVE_SETTINGS_DESC", resourceCulture);
        }

        public static string CONFIG_BUTTON_UPDATE_IMAGE_TOOLTIP
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_UPDATE_IMAGE_TOOLTIP", resourceCulture);
        }

        public static string CONFIG_BUTTON_UPDATE_TOOLTIP
        {
            get => ResourceManager.GetString("CONFIG_BUTTON_UPDATE_TOOLTIP", resourceCulture);
        }

        public static string CONFIG_CALENDAR_BUTTON_CONFIGURE_IMPORT
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_BUTTON_CONFIGURE_IMPORT", resourceCulture);
        }

        public static string CONFIG_CALENDAR_BUTTON_REMOVE_CALENDAR
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_BUTTON_REMOVE_CALENDAR", resourceCulture);
        }

        public static string CONFIG_CALENDAR_CHOICE_NO_IMPORT
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_CHOICE_NO_IMPORT", resourceCulture);
        }

        public static string CONFIG_CALENDAR_ENTRIES
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_ENTRIES", resourceCulture);
        }

        public static string CONFIG_CALENDAR_ENTRIES_DESC
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_ENTRIES_DESC", resourceCulture);
        }

        public static string CONFIG_CALENDAR_IMPORT
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_IMPORT", resourceCulture);
        }

        public static string CONFIG_CALENDAR_IMPORT_DESC
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_IMPORT_DESC", resourceCulture);
        }

        public static string CONFIG_CALENDAR_IMPORT_FROM
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_IMPORT_FROM", resourceCulture);
        }

        public static string CONFIG_CALENDAR_INTERVAL
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_INTERVAL", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_CONFIRM_DELETE_CALENDAR
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_CONFIRM_DELETE_CALENDAR", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_CONFIRM_IMPORT
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_CONFIRM_IMPORT", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_ERR_CALENDAR_ALREADY_EXISTS
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_ERR_CALENDAR_ALREADY_EXISTS", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_ERR_CALENDAR_CANNOT_BE_CREATED
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_ERR_CALENDAR_CANNOT_BE_CREATED", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_ERROR_CALENDAR_CANNOT_BE_DELETED
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_ERROR_CALENDAR_CANNOT_BE_DELETED", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_ERROR_CALENDAR_CANNOT_BE_RENAMED
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_ERROR_CALENDAR_CANNOT_BE_RENAMED", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_ERROR_CELENDAR_EXISTS_ALREADY
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_ERROR_CELENDAR_EXISTS_ALREADY", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_ERROR_FILE_NOT_FOUND
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_ERROR_FILE_NOT_FOUND", resourceCulture);
        }

        public static string CONFIG_CALENDAR_MSG_SUCCESS_FILE_IMPORT
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_MSG_SUCCESS_FILE_IMPORT", resourceCulture);
        }

        public static string CONFIG_CALENDAR_NEW_DESC
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_NEW_DESC", resourceCulture);
        }

        public static string CONFIG_CALENDAR_NO_CALENDAR
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_NO_CALENDAR", resourceCulture);
        }

        public static string CONFIG_CALENDAR_NO_CALENDAR_NO_RIGHT
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_NO_CALENDAR_NO_RIGHT", resourceCulture);
        }

        public static string CONFIG_CALENDAR_NO_ENTRIES
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_NO_ENTRIES", resourceCulture);
        }

        public static string CONFIG_CALENDAR_PARAMETER_1_CURRENT_VALUE
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_PARAMETER_1_CURRENT_VALUE", resourceCulture);
        }

        public static string CONFIG_CALENDAR_RENAME
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_RENAME", resourceCulture);
        }

        public static string CONFIG_CALENDAR_THE_FOLLOWING_FUNCTIONS_WHERE_NOT_FOUND
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_THE_FOLLOWING_FUNCTIONS_WHERE_NOT_FOUND", resourceCulture);
        }

        public static string CONFIG_CALENDAR_TITLE
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_TITLE", resourceCulture);
        }

        public static string CONFIG_CALENDAR_TITLE_TAB
        {
            get => ResourceManager.GetString("CONFIG_CALENDAR_TITLE_TAB", resourceCulture);
        }

        public static string CONFIG_CAMERA_BUTTON_FPS_1
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_BUTTON_FPS_1", resourceCulture);
        }

        public static string CONFIG_CAMERA_BUTTON_FPS_2
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_BUTTON_FPS_2", resourceCulture);
        }

        public static string CONFIG_CAMERA_BUTTON_FPS_5
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_BUTTON_FPS_5", resourceCulture);
        }

        public static string CONFIG_CAMERA_BUTTON_MOTION_DETECTION
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_BUTTON_MOTION_DETECTION", resourceCulture);
        }

        public static string CONFIG_CAMERA_BUTTON_MOTION_JPEG
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_BUTTON_MOTION_JPEG", resourceCulture);
        }

        public static string CONFIG_CAMERA_BUTTON_SNAPSHOT
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_BUTTON_SNAPSHOT", resourceCulture);
        }

        public static string CONFIG_CAMERA_CHOICE_REC_1_HOUR
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_CHOICE_REC_1_HOUR", resourceCulture);
        }

        public static string CONFIG_CAMERA_CHOICE_REC_10_MIN
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_CHOICE_REC_10_MIN", resourceCulture);
        }

        public static string CONFIG_CAMERA_CHOICE_REC_CONTINIOUS
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_CHOICE_REC_CONTINIOUS", resourceCulture);
        }

        public static string CONFIG_CAMERA_CHOICE_REC_IMAGE
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_CHOICE_REC_IMAGE", resourceCulture);
        }

        public static string CONFIG_CAMERA_CHOICE_REC_STOP
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_CHOICE_REC_STOP", resourceCulture);
        }

        public static string CONFIG_CAMERA_DISPLAYING_FEED_FOR_0
        {
            get => ResourceManager.GetString("CONFIG_CAMERA_DISPLAYING_FEED_FOR_0", resourceCulture);
        }

        public static string CONFIG_CELLO_DIP_SWITCH
        {
            get => ResourceManager.GetString("CONFIG_CELLO_DIP_SWITCH", resourceCulture);
        }

        public static string CONFIG_CELLO_GROUP_GESTURES
        {
            get => ResourceManager.GetString("CONFIG_CELLO_GROUP_GESTURES", resourceCulture);
        }

        public static string CONFIG_CELLO_GROUP_GESTURES_DESC
        {
            get => ResourceManager.GetString("CONFIG_CELLO_GROUP_GESTURES_DESC", resourceCulture);
        }

        public static string CONFIG_CELLO_SLAVE_MODE
        {
            get => ResourceManager.GetString("CONFIG_CELLO_SLAVE_MODE", resourceCulture);
        }

        public static string CONFIG_CELLO_SOCKET_MODE
        {
            get => ResourceManager.GetString("CONFIG_CELLO_SOCKET_MODE", resourceCulture);
        }

        public static string CONFIG_CENTRAL_FUNCTION_GROUPALL
        {
            get => ResourceManager.GetString("CONFIG_CENTRAL_FUNCTION_GROUPALL", resourceCulture);
        }

        public static string CONFIG_CENTRAL_FUNCTION_GROUPALL_DESC
        {
            get => ResourceManager.GetString("CONFIG_CENTRAL_FUNCTION_GROUPALL_DESC", resourceCulture);
        }

        public static string CONFIG_CENTRAL_FUNCTION_TITLE
        {
            get => ResourceManager.GetString("CONFIG_CENTRAL_FUNCTION_TITLE", resourceCulture);
        }

        public static string CONFIG_CHOICE_2BYTE_FLOAT
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_2BYTE_FLOAT", resourceCulture);
        }

        public static string CONFIG_CHOICE_4BYTE_FLOAT
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_4BYTE_FLOAT", resourceCulture);
        }

        public static string CONFIG_CHOICE_ABORT
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_ABORT", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_BLUE
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_BLUE", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_CYAN
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_CYAN", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_GRAY
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_GRAY", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_GREEN
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_GREEN", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_MEGENTA
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_MEGENTA", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_NONE
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_NONE", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_RED
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_RED", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_WHITE
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_WHITE", resourceCulture);
        }

        public static string CONFIG_CHOICE_COLOR_YELLOW
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_COLOR_YELLOW", resourceCulture);
        }

        public static string CONFIG_CHOICE_CREATE_NEW_BUILDING_SECTION
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_CREATE_NEW_BUILDING_SECTION", resourceCulture);
        }

        public static string CONFIG_CHOICE_DATE
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_DATE", resourceCulture);
        }

        public static string CONFIG_CHOICE_ERROR_READING_OPTIONS
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_ERROR_READING_OPTIONS", resourceCulture);
        }

        public static string CONFIG_CHOICE_NEW_LIST
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_NEW_LIST", resourceCulture);
        }

        public static string CONFIG_CHOICE_NO_FORMAT
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_NO_FORMAT", resourceCulture);
        }

        public static string CONFIG_CHOICE_ON_OFF
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_ON_OFF", resourceCulture);
        }

        public static string CONFIG_CHOICE_ON_OFF_DIMX
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_ON_OFF_DIMX", resourceCulture);
        }

        public static string CONFIG_CHOICE_ON_OFF_DISABLED_ENABLED
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_ON_OFF_DISABLED_ENABLED", resourceCulture);
        }

        public static string CONFIG_CHOICE_PANELS
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_PANELS", resourceCulture);
        }

        public static string CONFIG_CHOICE_SYMBOL
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_SYMBOL", resourceCulture);
        }

        public static string CONFIG_CHOICE_TEMP
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_TEMP", resourceCulture);
        }

        public static string CONFIG_CHOICE_TEMPERATURE
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_TEMPERATURE", resourceCulture);
        }

        public static string CONFIG_CHOICE_TEXT
        {
            get => ResourceManager.GetString("CONFIG_CHOICE_TEXT", resourceCulture);
        }

        public static string CONFIG_CLOUD_NETWORK
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_NETWORK", resourceCulture);
        }

        public static string CONFIG_CLOUD_NETWORK_DESC
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_NETWORK_DESC", resourceCulture);
        }

        public static string CONFIG_CLOUD_NETWORK_IP_GATEWAY
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_NETWORK_IP_GATEWAY", resourceCulture);
        }

        public static string CONFIG_CLOUD_NETWORK_IP_SUBNET
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_NETWORK_IP_SUBNET", resourceCulture);
        }

        public static string CONFIG_CLOUD_PHONE_HOME_ACTIVATE_DESC
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_PHONE_HOME_ACTIVATE_DESC", resourceCulture);
        }

        public static string CONFIG_CLOUD_PHONE_HOME_IS_ACTIVATED
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_PHONE_HOME_IS_ACTIVATED", resourceCulture);
        }

        public static string CONFIG_CLOUD_PHONE_HOME_TAB
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_PHONE_HOME_TAB", resourceCulture);
        }

        public static string CONFIG_CLOUD_PHONE_HOME_TAB_TITLE
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_PHONE_HOME_TAB_TITLE", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_ACTIVATE_DESC
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_ACTIVATE_DESC", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_GUID
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_GUID", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_IS_ACTIVATED
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_IS_ACTIVATED", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_PAIRINGKEY
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_PAIRINGKEY", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_PAIRINGKEY_DESC
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_PAIRINGKEY_DESC", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_PAIRINGKEY_INVALID
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_PAIRINGKEY_INVALID", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_PAIRINGKEY_VALID
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_PAIRINGKEY_VALID", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_REMOVE
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_REMOVE", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_REMOVE_CONFIRM
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_REMOVE_CONFIRM", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_RESET
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_RESET", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_RESET_CONFIRM
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_RESET_CONFIRM", resourceCulture);
        }

        public static string CONFIG_CLOUD_SYNC_STATUS_ACTIVATED_BUT_NOT_ASSIGNED
        {
            get => ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_ACTIVATED_BUT_NOT_ASSIGNED", resourceCulture);
        }
    }
}
