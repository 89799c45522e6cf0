namespace Resources {
    public partial class Resource {
        
        public static string CONFIG_IDENTITIES_CATEGORY_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_CATEGORY_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITIES_TOKEN_ASSOCIATE_WITH_KEY {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_TOKEN_ASSOCIATE_WITH_KEY", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITIES_TOKEN_ASSOCIATION {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_TOKEN_ASSOCIATION", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITIES_TOKEN_UNASSOCIATED {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_TOKEN_UNASSOCIATED", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTE_MSG_DELETE_ERROR {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTE_MSG_DELETE_ERROR", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_ERROR {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_ERROR", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_SUCCESS {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_SUCCESS", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTE_NAME {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTE_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTE_NEW_MSG_KEY_ALREADY_PRESENT {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTE_NEW_MSG_KEY_ALREADY_PRESENT", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTE_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTE_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTE_VALUE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTE_VALUE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTES {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTES", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTES_MANAGE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTES_MANAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ATTRIBUTES_NEW_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ATTRIBUTES_NEW_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_CATEGORIES {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_CATEGORIES", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_CATEGORIES_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_CATEGORIES_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_CATEGORIES_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_CATEGORIES_EDIT", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_CATEGORY_KEY {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_CATEGORY_KEY", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_CATEGORY_NEW_MSG_KEY_ALREADY_PRESENT {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_CATEGORY_NEW_MSG_KEY_ALREADY_PRESENT", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_CATEGORY_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_CATEGORY_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_CONFIRM_DELETE_ATTRIBUTE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_CONFIRM_DELETE_ATTRIBUTE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_DATE_TIME {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_DATE_TIME", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_DATE_TIME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_DATE_TIME_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_EDIT", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_ENROLL_ACTION_ABORTED {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_ENROLL_ACTION_ABORTED", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_MSG_CONFRIM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_MSG_CONFRIM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_MSG_PLEASE_CONNECT_READER {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_MSG_PLEASE_CONNECT_READER", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_MSG_READER_IS_DEACTIVATED {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_MSG_READER_IS_DEACTIVATED", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_NEW_KEY_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_NEW_KEY_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_NO_READER_FOUND {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_NO_READER_FOUND", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_READER_ENROLL_TOKEN {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_READER_ENROLL_TOKEN", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_READER_ENROLL_TOKEN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_READER_ENROLL_TOKEN_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_READER_INITIALIZING {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_READER_INITIALIZING", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_READER_TOKEN_READ {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_READER_TOKEN_READ", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TIME_MANAGMENT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TIME_MANAGMENT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_COMPATIBLE_READERS {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_COMPATIBLE_READERS", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_DESC_EXAMPLE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_DESC_EXAMPLE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_EDIT", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_ENROLL_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_ENROLL_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_MANAGEMENT {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_MANAGEMENT", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_READER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_READER_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_REDIRECT_READER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_REDIRECT_READER_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_REDIRECT_TO_READER {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_REDIRECT_TO_READER", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITY_TOKEN_SUBTITLE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITY_TOKEN_SUBTITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_CSV_CONTAINS_HEADER {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_CSV_CONTAINS_HEADER", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_CSV_FIRST_THREE_LINES {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_CSV_FIRST_THREE_LINES", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_CSV_HAS {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_CSV_HAS", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_CSV_MSG_MORE_THEN_ONE_SUFFIX {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_CSV_MSG_MORE_THEN_ONE_SUFFIX", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_CSV_THE_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_CSV_THE_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_EXPORT_SAVED_TEMPLATE {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_EXPORT_SAVED_TEMPLATE", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_FINGERPRINT_ERROR_FILE {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_FINGERPRINT_ERROR_FILE", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_FINGERPRINT_ERROR_OPEN_FILE {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_FINGERPRINT_ERROR_OPEN_FILE", resourceCulture);
            }
        }
        
        public static string CONFIG_IMPORT_FINGERPRINT_SUCCESS {
            get {
                return ResourceManager.GetString("CONFIG_IMPORT_FINGERPRINT_SUCCESS", resourceCulture);
            }
        }
        
        public static string CONFIG_INACTIVE {
            get {
                return ResourceManager.GetString("CONFIG_INACTIVE", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ALARM {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ALARM", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ALARM_BOOL {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ALARM_BOOL", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ALARM_LISTBOX {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ALARM_LISTBOX", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_BLINK_SPEED {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_BLINK_SPEED", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_BLINK_SPEED_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_BLINK_SPEED_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_BUTTON_PRESET_0 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_BUTTON_PRESET_0", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_BUTTON_PRESET_0_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_BUTTON_PRESET_0_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_BUTTON_PRESET_1 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_BUTTON_PRESET_1", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_BUTTON_PRESET_1_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_BUTTON_PRESET_1_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_COLOR_2 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_COLOR_2", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_COLOR_3 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_COLOR_3", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_COLOR_4 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_COLOR_4", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_COLOR_5 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_COLOR_5", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_COLOR_6 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_COLOR_6", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ICON {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ICON", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ICON_BOOL {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ICON_BOOL", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ICON_LISTBOX {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ICON_LISTBOX", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ORIENTATION {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ORIENTATION", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_ORIENTATION_BOOL {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_ORIENTATION_BOOL", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_PRESET_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_PRESET_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_PRESET_VALUE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_PRESET_VALUE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_2 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_2", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_3 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_3", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_4 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_4", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_5 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_5", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_6 {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_6", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_BLINK {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_BLINK", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_BLINK_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_BLINK_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_RULE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_RULE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_SIGNALING_TAB {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_SIGNALING_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_STATUS", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_STATUS_BOOL {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_STATUS_BOOL", resourceCulture);
            }
        }
        
        public static string CONFIG_INDICATOR_STATUS_LISTBOX {
            get {
                return ResourceManager.GetString("CONFIG_INDICATOR_STATUS_LISTBOX", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_ENTRY_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_INFO_ENTRY_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_MSG_ERROR_CREATING_INFO_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_INFO_MSG_ERROR_CREATING_INFO_PANEL", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_AUTOMATIC_RELOAD {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_AUTOMATIC_RELOAD", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_AUTOMATIC_RELOAD_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_AUTOMATIC_RELOAD_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_FIXED_WIDTH {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_FIXED_WIDTH", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_FIXED_WIDTH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_FIXED_WIDTH_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_IMAGE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_IMAGE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_MSG_ERR_INSERT_URL {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_MSG_ERR_INSERT_URL", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_MSG_ERR_MENUICON_FIND_ERROR {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_MSG_ERR_MENUICON_FIND_ERROR", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_MSG_ERR_MENUICON_LOAD_ERROR {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_MSG_ERR_MENUICON_LOAD_ERROR", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PARAMETER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PARAMETER_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PARAMETER_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PARAMETER_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DATE_D {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DATE_D", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DATE_DD {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DATE_DD", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DATE_M {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DATE_M", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DATE_MM {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DATE_MM", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DATE_Y {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DATE_Y", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DATE_YYYY {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DATE_YYYY", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DATE_YYYY_MM_DD {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DATE_YYYY_MM_DD", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_PARAMETERS {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_PARAMETERS", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_PLACEHOLDER_PATH {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_PLACEHOLDER_PATH", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_SCRIPT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_SCRIPT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_SCROLLBARS {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_SCROLLBARS", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_SCROLLBARS_CHOICE {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_SCROLLBARS_CHOICE", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANEL_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANEL_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_INFO_PANELS {
            get {
                return ResourceManager.GetString("CONFIG_INFO_PANELS", resourceCulture);
            }
        }
        
        public static string CONFIG_INFORMATION {
            get {
                return ResourceManager.GetString("CONFIG_INFORMATION", resourceCulture);
            }
        }
        
        public static string CONFIG_INPUT {
            get {
                return ResourceManager.GetString("CONFIG_INPUT", resourceCulture);
            }
        }
        
        public static string CONFIG_INPUT_OUTPUT_TAB {
            get {
                return ResourceManager.GetString("CONFIG_INPUT_OUTPUT_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_INSERT_NEW_FILE {
            get {
                return ResourceManager.GetString("CONFIG_INSERT_NEW_FILE", resourceCulture);
            }
        }
        
        public static string CONFIG_INSERT_NEW_FOLDER {
            get {
                return ResourceManager.GetString("CONFIG_INSERT_NEW_FOLDER", resourceCulture);
            }
        }
        
        public static string CONFIG_INSERT_NEW_NAME {
            get {
                return ResourceManager.GetString("CONFIG_INSERT_NEW_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_BUTTON_EDIT_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_BUTTON_EDIT_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_CHOICE_NONE {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_CHOICE_NONE", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_CHOICE_SYNC_FROM_BUS {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_CHOICE_SYNC_FROM_BUS", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_CONFIG_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_CONFIG_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_CURRENT_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_CURRENT_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_DIRECT_GATEWAY_NEW {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_DIRECT_GATEWAY_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_DIRECT_GATEWAY_NEW_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_DIRECT_GATEWAY_NEW_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_DIRECT_GATEWAY_TAB {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_DIRECT_GATEWAY_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_EMERGENCY_OFF {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_EMERGENCY_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_EMERGENCY_OFF_DESC {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_EMERGENCY_OFF_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_IS_EMERGENCY_OFF {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_IS_EMERGENCY_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_KNX_CONNECTION {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_KNX_CONNECTION", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_MSG_CHANGES_REQUIRE_RESTART {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_MSG_CHANGES_REQUIRE_RESTART", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_NO_INFORMATION_AVAILIBLE {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_NO_INFORMATION_AVAILIBLE", resourceCulture);
            }
        }
        
        public static string Config_Interface_Physical_Address {
            get {
                return ResourceManager.GetString("Config_Interface_Physical_Address", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_SETTINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERFACE_SYNC_ON_STARTUP {
            get {
                return ResourceManager.GetString("CONFIG_INTERFACE_SYNC_ON_STARTUP", resourceCulture);
            }
        }
        
        public static string CONFIG_INTERVAL {
            get {
                return ResourceManager.GetString("CONFIG_INTERVAL", resourceCulture);
            }
        }
        
        public static string CONFIG_IS_ACTION {
            get {
                return ResourceManager.GetString("CONFIG_IS_ACTION", resourceCulture);
            }
        }
        
        public static string CONFIG_IS_LOCAL_FUNCTION {
            get {
                return ResourceManager.GetString("CONFIG_IS_LOCAL_FUNCTION", resourceCulture);
            }
        }
        
        public static string CONFIG_IS_LOCAL_FUNCTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IS_LOCAL_FUNCTION_DESC", resourceCulture);
            }
        }
    }
}
