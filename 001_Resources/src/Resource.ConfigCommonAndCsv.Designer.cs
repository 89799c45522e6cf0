namespace Resources {
    public partial class Resource {
        public static string CONFIG_CLOUD_SYNC_STATUS_CONNECTED_AND_SYNCING
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_CONNECTED_AND_SYNCING", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_STATUS_DISABLED
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_DISABLED", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_STATUS_ENABLED
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_ENABLED", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_STATUS_ERROR
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_ERROR", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_STATUS_INITIAL_SYNCING
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_INITIAL_SYNCING", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_STATUS_NOT_CONNECTED
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_NOT_CONNECTED", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_STATUS_UNKNOWN
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_STATUS_UNKNOWN", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_TAB
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_TAB", resourceCulture); }
        }
        
        public static string CONFIG_CLOUD_SYNC_TAB_TITLE
        {
            get { return ResourceManager.GetString("CONFIG_CLOUD_SYNC_TAB_TITLE", resourceCulture); }
        }
        
        public static string CONFIG_COLOR_C_BACKGROUND
        {
            get { return ResourceManager.GetString("CONFIG_COLOR_C_BACKGROUND", resourceCulture); }
        }
        
        public static string CONFIG_COLOR_C_FONT
        {
            get { return ResourceManager.GetString("CONFIG_COLOR_C_FONT", resourceCulture); }
        }
        
        public static string CONFIG_COLOR_FONT_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COLOR_FONT_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COLOR_OK_BACKGROUND
        {
            get { return ResourceManager.GetString("CONFIG_COLOR_OK_BACKGROUND", resourceCulture); }
        }
        
        public static string CONFIG_COLOR_OK_FONT
        {
            get { return ResourceManager.GetString("CONFIG_COLOR_OK_FONT", resourceCulture); }
        }
        
        public static string CONFIG_COLOR_PROGRESS
        {
            get { return ResourceManager.GetString("CONFIG_COLOR_PROGRESS", resourceCulture); }
        }
        
        public static string CONFIG_COMMAND_EXECUTE_0
        {
            get { return ResourceManager.GetString("CONFIG_COMMAND_EXECUTE_0", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_ACCESS_AND_SECUIRITY
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_ACCESS_AND_SECUIRITY", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_ACCESS_AND_SECUIRITY_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_ACCESS_AND_SECUIRITY_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_ACTIVATE
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_ACTIVATE", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_ACTIVATE_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_ACTIVATE_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_DIM_DOWN
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_DIM_DOWN", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_DIM_UP
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_DIM_UP", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_ON_1_MIN
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_ON_1_MIN", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_ON_10_MIN
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_ON_10_MIN", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_ON_2_MIN
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_ON_2_MIN", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_ON_30_MIN
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_ON_30_MIN", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_ON_5_MIN
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_ON_5_MIN", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_ON_60_MIN
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_ON_60_MIN", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CHOICE_TOOGLE
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CHOICE_TOOGLE", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_CURRENT_STATUS
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_CURRENT_STATUS", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_DISPLAY_HOUSEBASE_BROWSER
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_DISPLAY_HOUSEBASE_BROWSER", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_DOCUMENTS_AND_TOOLS
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_DOCUMENTS_AND_TOOLS", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_HOUSEBASE_BROWSER
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_HOUSEBASE_BROWSER", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_HOUSEBASE_MANAGER
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_HOUSEBASE_MANAGER", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_HOUSEBASE_MANAGER_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_HOUSEBASE_MANAGER_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_IS_ACTIVATED
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_IS_ACTIVATED", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_MAP_MOVE_OTHERS
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_MAP_MOVE_OTHERS", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_MAP_MOVE_OTHERS_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_MAP_MOVE_OTHERS_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_MAP_MOVE_TO
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_MAP_MOVE_TO", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_MEDIA_SERVER
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_MEDIA_SERVER", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_MEDIA_SERVER_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_MEDIA_SERVER_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_MSG_DIR_CANNOT_BE_DELETED
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_MSG_DIR_CANNOT_BE_DELETED", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_MSG_ERROR_INTERNET_SHORTCUT
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_MSG_ERROR_INTERNET_SHORTCUT", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_REFERENCE_BUTTON
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_REFERENCE_BUTTON", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_REFERENCE_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_REFERENCE_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_REFERENCES_FOR
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_REFERENCES_FOR", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_SETTINGS
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_SETTINGS", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_AUTO_TIME_OFF
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_AUTO_TIME_OFF", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_CURRENT_BLINDS_POSITION
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_CURRENT_BLINDS_POSITION", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_CURRENT_DIRECTION
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_CURRENT_DIRECTION", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_CURRENT_HEIGHT
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_CURRENT_HEIGHT", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_CURRENT_TIME
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_CURRENT_TIME", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_CURRENT_VALUE
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_CURRENT_VALUE", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_LAST_UPDATE
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_LAST_UPDATE", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_NO_INFORMATION
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_NO_INFORMATION", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_STATUS_PROC_VALUE
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_STATUS_PROC_VALUE", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_TYPE_DESCRIPTION
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_TYPE_DESCRIPTION", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_TYPE_DESCRIPTION_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_TYPE_DESCRIPTION_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_VIDEO_SERVER
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_VIDEO_SERVER", resourceCulture); }
        }
        
        public static string CONFIG_COMMON_VIDEO_SERVER_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMON_VIDEO_SERVER_DESC", resourceCulture); }
        }
        
        public static string CONFIG_COMMONTAB_PANEL_DISPLAYNAME_DESC
        {
            get { return ResourceManager.GetString("CONFIG_COMMONTAB_PANEL_DISPLAYNAME_DESC", resourceCulture); }
        }
        
        public static string CONFIG_CONNECTION_GUID
        {
            get { return ResourceManager.GetString("CONFIG_CONNECTION_GUID", resourceCulture); }
        }
        
        public static string CONFIG_CONNECTION_MULTICAST_ADDRESS
        {
            get { return ResourceManager.GetString("CONFIG_CONNECTION_MULTICAST_ADDRESS", resourceCulture); }
        }
        
        public static string CONFIG_CONNECTION_NAT
        {
            get { return ResourceManager.GetString("CONFIG_CONNECTION_NAT", resourceCulture); }
        }
        
        public static string CONFIG_CONNECTION_NIC
        {
            get { return ResourceManager.GetString("CONFIG_CONNECTION_NIC", resourceCulture); }
        }
        
        public static string CONFIG_CONNECTION_USB_CONNECTION
        {
            get { return ResourceManager.GetString("CONFIG_CONNECTION_USB_CONNECTION", resourceCulture); }
        }
        
        public static string CONFIG_CREARE_NEW_LIST
        {
            get { return ResourceManager.GetString("CONFIG_CREARE_NEW_LIST", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_MSG_EMPTY_NODENAME
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_MSG_EMPTY_NODENAME", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_MSG_ERROR_SET_TEMPLATE_PATH_NOT_FOUND
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_MSG_ERROR_SET_TEMPLATE_PATH_NOT_FOUND", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_MSG_ERROR_TEMPLATE_PATH_NOT_SET
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_MSG_ERROR_TEMPLATE_PATH_NOT_SET", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_MSG_NODENAME_EXISTS
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_MSG_NODENAME_EXISTS", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_MSG_NODENAME_EXISTS_DETAILS
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_MSG_NODENAME_EXISTS_DETAILS", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_NEW
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_NEW", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_NEW_PANEL
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_NEW_PANEL", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_POSITION_DESC
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_POSITION_DESC", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_POSITION_X
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_POSITION_X", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_POSITION_Y
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_POSITION_Y", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_SWITCH_DESC
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_SWITCH_DESC", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_SWITCH_VERTICAL
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_SWITCH_VERTICAL", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_TAB
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_TAB", resourceCulture); }
        }
        
        public static string CONFIG_CREATE_TITLE
        {
            get { return ResourceManager.GetString("CONFIG_CREATE_TITLE", resourceCulture); }
        }
        
        public static string CONFIG_CSV_CREATE_NON_EXISTING_NODE
        {
            get { return ResourceManager.GetString("CONFIG_CSV_CREATE_NON_EXISTING_NODE", resourceCulture); }
        }
        
        public static string CONFIG_CSV_CREATED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_CREATED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_DELETED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_DELETED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_EDITED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_EDITED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_FOR_METEO
        {
            get { return ResourceManager.GetString("CONFIG_CSV_FOR_METEO", resourceCulture); }
        }
        
        public static string CONFIG_CSV_FOR_METERS
        {
            get { return ResourceManager.GetString("CONFIG_CSV_FOR_METERS", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IGNORED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IGNORED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_FILTER_NEGATIVE
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_FILTER_NEGATIVE", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_ATTRIBUTE_NAME_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_ATTRIBUTE_NAME_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_ATTRIBUTE_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_ATTRIBUTE_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_COLUMN_CONDITION_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_COLUMN_CONDITION_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_COLUMN_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_COLUMN_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_DEFAULT_TEMPLATE_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_DEFAULT_TEMPLATE_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_DELETE_NODE_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_DELETE_NODE_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_FILTER_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_FILTER_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_NODE_DOES_NOT_EXISTS
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_NODE_DOES_NOT_EXISTS", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_NODENAME_REQUIRED
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_NODENAME_REQUIRED", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_TEMPLATE_HAS_NO_PARAMETER
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_TEMPLATE_HAS_NO_PARAMETER", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_ERR_TEMPLATE_NOT_FOUND
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_ERR_TEMPLATE_NOT_FOUND", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_1
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_1", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_2
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_2", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_3
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_3", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_NEW_ATTRIBUTE
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_NEW_ATTRIBUTE", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_NODE_NAME
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_NODE_NAME", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_NODE_PATH
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_NODE_PATH", resourceCulture); }
        }
        
        public static string CONFIG_CSV_IMPORT_ONLY_INCUDE_LINE_IF
        {
            get { return ResourceManager.GetString("CONFIG_CSV_IMPORT_ONLY_INCUDE_LINE_IF", resourceCulture); }
        }
        
        public static string CONFIG_CSV_MSG_CONFIRM_SETTINGS
        {
            get { return ResourceManager.GetString("CONFIG_CSV_MSG_CONFIRM_SETTINGS", resourceCulture); }
        }
        
        public static string CONFIG_CSV_MSG_ERR_CHOOSE_EITHER_PRG_OR_PATH
        {
            get { return ResourceManager.GetString("CONFIG_CSV_MSG_ERR_CHOOSE_EITHER_PRG_OR_PATH", resourceCulture); }
        }
        
        public static string CONFIG_CSV_MSG_ERR_NO_PARAMETER
        {
            get { return ResourceManager.GetString("CONFIG_CSV_MSG_ERR_NO_PARAMETER", resourceCulture); }
        }
        
        public static string CONFIG_CSV_OVERWRITE_WITH_TEMPLATE_IF_NODE_EXISTS
        {
            get { return ResourceManager.GetString("CONFIG_CSV_OVERWRITE_WITH_TEMPLATE_IF_NODE_EXISTS", resourceCulture); }
        }
        
        public static string CONFIG_CSV_TEMPLATE_DEPENDANT_ON_COLUMN
        {
            get { return ResourceManager.GetString("CONFIG_CSV_TEMPLATE_DEPENDANT_ON_COLUMN", resourceCulture); }
        }
        
        public static string CONFIG_CURRENT_VALUE
        {
            get { return ResourceManager.GetString("CONFIG_CURRENT_VALUE", resourceCulture); }
        }
        
        public static string CONFIG_CURRENT_VALUES
        {
            get { return ResourceManager.GetString("CONFIG_CURRENT_VALUES", resourceCulture); }
        }
        
        public static string CONFIG_DASHBOARD_METEO_DISPLAY_NAME
        {
            get { return ResourceManager.GetString("CONFIG_DASHBOARD_METEO_DISPLAY_NAME", resourceCulture); }
        }
        
        public static string CONFIG_DASHBOARD_SUN_ANGLE
        {
            get { return ResourceManager.GetString("CONFIG_DASHBOARD_SUN_ANGLE", resourceCulture); }
        }
        
        public static string CONFIG_DASHBOARD_SUN_INFORMATION
        {
            get { return ResourceManager.GetString("CONFIG_DASHBOARD_SUN_INFORMATION", resourceCulture); }
        }
        
        public static string CONFIG_DASHBOARD_SYMBOL_DISPLAY_NAME_DESC
        {
            get { return ResourceManager.GetString("CONFIG_DASHBOARD_SYMBOL_DISPLAY_NAME_DESC", resourceCulture); }
        }
        
        public static string CONFIG_DASHBOARD_WEATHER_DESC
        {
            get { return ResourceManager.GetString("CONFIG_DASHBOARD_WEATHER_DESC", resourceCulture); }
        }
        
        public static string CONFIG_DATA_FILTER_LIGHT
        {
            get { return ResourceManager.GetString("CONFIG_DATA_FILTER_LIGHT", resourceCulture); }
        }
        
        public static string CONFIG_DATA_FILTER_MEDIUM
        {
            get { return ResourceManager.GetString("CONFIG_DATA_FILTER_MEDIUM", resourceCulture); }
        }
        
        public static string CONFIG_DATA_FILTER_STRONG
        {
            get { return ResourceManager.GetString("CONFIG_DATA_FILTER_STRONG", resourceCulture); }
        }
        
        public static string CONFIG_DATA_POINTS_ALL
        {
            get { return ResourceManager.GetString("CONFIG_DATA_POINTS_ALL", resourceCulture); }
        }
        
        public static string CONFIG_DATA_POINTS_FEW
        {
            get { return ResourceManager.GetString("CONFIG_DATA_POINTS_FEW", resourceCulture); }
        }
        
        public static string CONFIG_DATA_POINTS_MANY
        {
            get { return ResourceManager.GetString("CONFIG_DATA_POINTS_MANY", resourceCulture); }
        }
        
        public static string CONFIG_DATA_TYPE_DESC
        {
            get { return ResourceManager.GetString("CONFIG_DATA_TYPE_DESC", resourceCulture); }
        }
        
        public static string Config_Date_All_Year
        {
            get { return ResourceManager.GetString("Config_Date_All_Year", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_APRIL
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_APRIL", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_AUGUST
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_AUGUST", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_DECEMBER
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_DECEMBER", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_FEBRUAR
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_FEBRUAR", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_JANUAR
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_JANUAR", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_JULY
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_JULY", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_JUNE
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_JUNE", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_MARCH
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_MARCH", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_MAY
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_MAY", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_NOVEMBER
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_NOVEMBER", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_OCTOBER
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_OCTOBER", resourceCulture); }
        }
        
        public static string CONFIG_DATE_SHORT_SEPTEMBER
        {
            get { return ResourceManager.GetString("CONFIG_DATE_SHORT_SEPTEMBER", resourceCulture); }
        }
        
        public static string CONFIG_DELETE_DESC
        {
            get { return ResourceManager.GetString("CONFIG_DELETE_DESC", resourceCulture); }
        }
        
        public static string CONFIG_DELETE_ENTRY
        {
            get { return ResourceManager.GetString("CONFIG_DELETE_ENTRY", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_CHANNEL
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_CHANNEL", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_CONNECTION
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_CONNECTION", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_FIELD_DEVICE
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_FIELD_DEVICE", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_FUNCTION_DESCRIPTION
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_FUNCTION_DESCRIPTION", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_LOCATION
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_LOCATION", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_NUMBER
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_NUMBER", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_SETTINGS
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_SETTINGS", resourceCulture); }
        }
        
        public static string CONFIG_DESCRIPTION_SWITCH
        {
            get { return ResourceManager.GetString("CONFIG_DESCRIPTION_SWITCH", resourceCulture); }
        }
    }
}
