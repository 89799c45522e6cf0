namespace Resources {
    public partial class Resource {
        
        public static string CONFIG_ALARM_CLOCK_RADIO_CHANNELS {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CLOCK_RADIO_CHANNELS", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CLOCK_SNOOZE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CLOCK_SNOOZE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CLOCK_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CLOCK_STATUS", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CLOCK_VOLUME {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CLOCK_VOLUME", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE_CHANGED {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE_CHANGED", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE_CHANGED_NOT_CHANGED {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE_CHANGED_NOT_CHANGED", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE_CONFIRM_CODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE_CONFIRM_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE_MSG_PLEASE_INSERT_TIME {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE_MSG_PLEASE_INSERT_TIME", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE_MSG_PLEASE_SELECT_ATLEAST_ONE_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE_MSG_PLEASE_SELECT_ATLEAST_ONE_SECTION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE_NEW_CODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE_NEW_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CODE_OLD_CODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CODE_OLD_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CONFIG_TAB_NEW_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CONFIG_TAB_NEW_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CONFIG_TAB_NEW_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CONFIG_TAB_NEW_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_CONFIGURATION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_CONFIGURATION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_DELETE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_DELETE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_DIRECT_TITLE_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_DIRECT_TITLE_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_DISPLAY_ALARM_ARMED {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_DISPLAY_ALARM_ARMED", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_DISPLAY_ALARM_OFF {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_DISPLAY_ALARM_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_DISPLAY_ALARM_PRE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_DISPLAY_ALARM_PRE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_DISPLAY_ALARM_TURNED_OFF {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_DISPLAY_ALARM_TURNED_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ERROR_MISSING_SESSION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ERROR_MISSING_SESSION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ERROR_WRONG_CODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ERROR_WRONG_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_ALARM_NOT_CONFIGURED {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_ALARM_NOT_CONFIGURED", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_ERROR_COULD_NOT_CREATE_ALARM_ZONE_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_ERROR_COULD_NOT_CREATE_ALARM_ZONE_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_ERROR_WRONG_CODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_ERROR_WRONG_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_CODE_TO_ARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_CODE_TO_ARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_CODE_TO_CONFIGURE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_CODE_TO_CONFIGURE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_CODE_TO_DIABLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_CODE_TO_DIABLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_CODE_TO_DISARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_CODE_TO_DISARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_CODE_TO_RAISE_ALARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_CODE_TO_RAISE_ALARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_NEW_CODE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_NEW_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_INSERT_NEW_CODE_AGAIN {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_INSERT_NEW_CODE_AGAIN", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_PRESS_OK_TO_ARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_PRESS_OK_TO_ARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_PRESS_OK_TO_RAISE_ALARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_PRESS_OK_TO_RAISE_ALARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEMP_DISABLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEMP_DISABLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEST {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEST", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_NORMAL_CLOSED {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_NORMAL_CLOSED", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_NORMAL_OPEN {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_NORMAL_OPEN", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_OFF {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ON {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PREALARM_TITLE_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PREALARM_TITLE_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_1_END_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_1_END_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_1_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_1_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_2_END_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_2_END_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_2_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_2_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_END_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_END_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_SABOTAGE_END_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_SABOTAGE_END_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TECHNICAL_END_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TECHNICAL_END_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TECHNICAL_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TECHNICAL_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TRIGGER_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TRIGGER_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_ACTIVATE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_ACTIVATE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_ACTIVATE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_ACTIVATE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_DEACTIVATE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_DEACTIVATE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_DEACTIVATE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_DEACTIVATE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_OFF {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_OFF_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_OFF_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_PRE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_PRE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_PRE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_PRE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_RESET {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_RESET", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_RESET_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_TECH {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_TECH", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_PROGRAM_ALARM_TECH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_PROGRAM_ALARM_TECH_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SABOTAGE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SABOTAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SABOTAGE_ALARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SABOTAGE_ALARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SABOTAGE_ALARM_UNLOCK {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SABOTAGE_ALARM_UNLOCK", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SABOTAGE_OFF {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SABOTAGE_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SABOTAGE_OFF_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SABOTAGE_OFF_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SABOTAGE_ON {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SABOTAGE_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_ALWAYS_ON {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_ALWAYS_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_ALWAYS_ON_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_ALWAYS_ON_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_NEW {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_NEW_NAME {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_NEW_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_PLEASE_INSERT_NUMBER_FOR_AUTO_RESET {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_PLEASE_INSERT_NUMBER_FOR_AUTO_RESET", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_POSITION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_POSITION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_POSITION_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_POSITION_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_REDUNDANCY {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_REDUNDANCY", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_REDUNDANCY_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_REDUNDANCY_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_ROW {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_ROW", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTION_ROW_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTION_ROW_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_CONFIGURATION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_CONFIGURATION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_GROUP_ALARM_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_GROUP_ALARM_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_GROUP_DIRECT {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_GROUP_DIRECT", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_GROUP_DIRECT_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_GROUP_DIRECT_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_GROUP_PREALARM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_GROUP_PREALARM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_GROUP_PREALARM_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_GROUP_PREALARM_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_GROUP_TECHNICAL_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_GROUP_TECHNICAL_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SECTIONS_NONE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SECTIONS_NONE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_ALARM_ARM_DELAY {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_ALARM_ARM_DELAY", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_ALARM_ARM_DELAY_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_ALARM_ARM_DELAY_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_ALARM_DELAY {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_ALARM_DELAY", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_ALARM_DELAY_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_ALARM_DELAY_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_ALARM_DURATION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_ALARM_DURATION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_ALARM_DURATION_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_ALARM_DURATION_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_SETTINGS_NAME {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_SETTINGS_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TAB_PROGRAM {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TAB_PROGRAM", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TAB_PROGRAM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TAB_PROGRAM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TECHNICAL {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TECHNICAL", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TECHNICAL_ALARM_UNLOCK {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TECHNICAL_ALARM_UNLOCK", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TECHNICAL_OFF {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TECHNICAL_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TECHNICAL_OFF_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TECHNICAL_OFF_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TECHNICAL_ON {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TECHNICAL_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TECHNICAL_TITLE_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TECHNICAL_TITLE_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TEST_ACTIVE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TEST_ACTIVE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_TIME_INSERT {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_TIME_INSERT", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONE {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONE", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONE_CONNECT {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONE_CONNECT", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONE_CONNECTED {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONE_CONNECTED", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONE_MSG_ALREADY_CONNECTED {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONE_MSG_ALREADY_CONNECTED", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONE_TYPE_DESCRIPTION_ALARM_1 {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONE_TYPE_DESCRIPTION_ALARM_1", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONE_TYPE_DESCRIPTION_ALARM_2 {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONE_TYPE_DESCRIPTION_ALARM_2", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONES {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONES", resourceCulture);
            }
        }
        
        public static string CONFIG_ALARM_ZONES_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALARM_ZONES_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALLOWED_MMI_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ALLOWED_MMI_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ALLOWED_MMIS {
            get {
                return ResourceManager.GetString("CONFIG_ALLOWED_MMIS", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_AVAILIBLE_APPS_FROM_CLOUD {
            get {
                return ResourceManager.GetString("CONFIG_APP_AVAILIBLE_APPS_FROM_CLOUD", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_BUTTON_INSERT {
            get {
                return ResourceManager.GetString("CONFIG_APP_BUTTON_INSERT", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_INSERT_OWN_APP {
            get {
                return ResourceManager.GetString("CONFIG_APP_INSERT_OWN_APP", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_INSERT_OWN_APP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_APP_INSERT_OWN_APP_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_INSTALL {
            get {
                return ResourceManager.GetString("CONFIG_APP_INSTALL", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_MSG_CONFIRM_DELETE_APP {
            get {
                return ResourceManager.GetString("CONFIG_APP_MSG_CONFIRM_DELETE_APP", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_MSG_CONFIRM_DELETE_APP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_APP_MSG_CONFIRM_DELETE_APP_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_MSG_NO_APP_WAS_INSTALLED {
            get {
                return ResourceManager.GetString("CONFIG_APP_MSG_NO_APP_WAS_INSTALLED", resourceCulture);
            }
        }
        
        public static string CONFIG_APP_UPDATE {
            get {
                return ResourceManager.GetString("CONFIG_APP_UPDATE", resourceCulture);
            }
        }
        
        public static string CONFIG_APPLICATION_CPU {
            get {
                return ResourceManager.GetString("CONFIG_APPLICATION_CPU", resourceCulture);
            }
        }
        
        public static string CONFIG_APPLICATION_START_STOP_NOT_RUNNING {
            get {
                return ResourceManager.GetString("CONFIG_APPLICATION_START_STOP_NOT_RUNNING", resourceCulture);
            }
        }
        
        public static string CONFIG_APPLICATION_START_STOP_OFF {
            get {
                return ResourceManager.GetString("CONFIG_APPLICATION_START_STOP_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_APPLICATION_START_STOP_ON {
            get {
                return ResourceManager.GetString("CONFIG_APPLICATION_START_STOP_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_APPLICATION_START_STOP_RESTART {
            get {
                return ResourceManager.GetString("CONFIG_APPLICATION_START_STOP_RESTART", resourceCulture);
            }
        }
        
        public static string CONFIG_APPLICATIONS_MSG_CPU_RAM_USSAGE {
            get {
                return ResourceManager.GetString("CONFIG_APPLICATIONS_MSG_CPU_RAM_USSAGE", resourceCulture);
            }
        }
    }
}
