namespace Resources {
    
    
    public partial class Resource {
        
        public static string CONFIG_DESCRIPTION_TAB {
            get {
                return ResourceManager.GetString("CONFIG_DESCRIPTION_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_ALARM_SYSTEM {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_ALARM_SYSTEM", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_ALARM_SYSTEM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_ALARM_SYSTEM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_BUTTON_INVERTED {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_BUTTON_INVERTED", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_BUTTON_NORMAL {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_BUTTON_NORMAL", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE_0 {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE_0", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE_1 {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE_1", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE_2 {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE_2", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE_3 {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE_3", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE_4 {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE_4", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE_5 {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE_5", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INPUTMODE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INPUTMODE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_INVERT_ENTRY {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_INVERT_ENTRY", resourceCulture);
            }
        }
        
        public static string CONFIG_DETECTOR_PROGRAM_ACTION_ON_VALUE_CHANGE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_DETECTOR_PROGRAM_ACTION_ON_VALUE_CHANGE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_BUTTON_CREATE_DEVICE_CONTROL {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_BUTTON_CREATE_DEVICE_CONTROL", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_CONTROL_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_CONTROL_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_CONTROL_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_CONTROL_EDIT", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_CONTROL_MSG_ERROR_CREATING_DEVICE_CONTROL {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_CONTROL_MSG_ERROR_CREATING_DEVICE_CONTROL", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_CONTROL_MSG_ERROR_DEVICE_CONTROL_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_CONTROL_MSG_ERROR_DEVICE_CONTROL_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_CONTROL_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_CONTROL_SETTINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_AUTOMATIC {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_AUTOMATIC", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_BUTTON_UPDATE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_BUTTON_UPDATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_CURRENT_VERSION {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_CURRENT_VERSION", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_CURRENTLY_UPDATING {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_CURRENTLY_UPDATING", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_NEW_VERSION_AVAILABLE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_NEW_VERSION_AVAILABLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_NOT_UP_TO_DATE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_NOT_UP_TO_DATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_PROGRESS {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_PROGRESS", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_FIRMWARE_UP_TO_DATE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_FIRMWARE_UP_TO_DATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_REPLACE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_REPLACE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICE_REPLACE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICE_REPLACE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICES_ADD_DEVICE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICES_ADD_DEVICE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICES_LASTONLINE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICES_LASTONLINE", resourceCulture);
            }
        }
        
        public static string CONFIG_DEVICES_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_DEVICES_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_DO_NOT_FADE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_DO_NOT_FADE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_MACRO_OFF_AND_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_MACRO_OFF_AND_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_MACRO_ON_AND_UP {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_MACRO_ON_AND_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_MACRO_ONOFF_AND_DIM {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_MACRO_ONOFF_AND_DIM", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_BLUE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_BLUE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_GREEN {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_GREEN", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_ORANGE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_ORANGE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_20 {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_20", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_40T {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_40T", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_60 {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_60", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_80 {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_PERCENTAGE_80", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_RED {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_RED", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_TURQUOISE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_TURQUOISE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_VIOLET {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_VIOLET", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_WARM_TONE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_WARM_TONE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_WHITE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_WHITE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_CHOICE_ON_YELLOW {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_CHOICE_ON_YELLOW", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMSPEED {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMSPEED", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMSPEED_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMSPEED_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMSPEED_FAST {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMSPEED_FAST", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMSPEED_SLOW {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMSPEED_SLOW", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_END {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_END", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_END_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_END_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_MIN {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_MIN", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_MIN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_MIN_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_ON {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_ON_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_ON_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_START {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_START", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DIMVALUE_START_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DIMVALUE_START_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DO_NOT_FADE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DO_NOT_FADE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DO_NOT_FADE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DO_NOT_FADE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_DO_NOT_FADE_MODE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_DO_NOT_FADE_MODE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_FADE_SPEED {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_FADE_SPEED", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_FADE_SPEED_AUTO_OFF {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_FADE_SPEED_AUTO_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_MAX_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_MAX_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_MAX_VALUE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_MAX_VALUE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_MIN_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_MIN_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_MIN_VALUE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_MIN_VALUE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_PROGRAM_ACTION_ON_OFF_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_PROGRAM_ACTION_ON_OFF_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_PROGRAM_ACTION_ON_ON_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_PROGRAM_ACTION_ON_ON_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIMMER_THRESHOLD_VALUES {
            get {
                return ResourceManager.GetString("CONFIG_DIMMER_THRESHOLD_VALUES", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_ADJUST {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_ADJUST", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_AREA_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_AREA_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_AUTOCOOLING_COOLING_OFF {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_AUTOCOOLING_COOLING_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_AUTOCOOLING_COOLING_ON {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_AUTOCOOLING_COOLING_ON", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_AUTOCOOLING_MODE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_AUTOCOOLING_MODE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_BUTTON_CONFIGURE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_BUTTON_CONFIGURE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_CHOICE_MACRO_SET_TEMP {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_CHOICE_MACRO_SET_TEMP", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE_INSERT {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE_INSERT", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_CONFIRM_ENEGRY_NAVIGATION {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_CONFIRM_ENEGRY_NAVIGATION", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_COOLING_MODE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_COOLING_MODE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_COOLING_MODE_ACTIVATE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_COOLING_MODE_ACTIVATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_COOLING_MODE_ACTIVATE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_COOLING_MODE_ACTIVATE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_COOLING_MODE_UPDATE_ALL {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_COOLING_MODE_UPDATE_ALL", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_DATA_TYPE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_DATA_TYPE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_DATATYPE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_DATATYPE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_DIAGRAMS_TAB {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_DIAGRAMS_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_ECO_MODE_ACTIVATE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_ECO_MODE_ACTIVATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_ECO_MODE_ACTIVATE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_ECO_MODE_ACTIVATE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_EIS_TYPE_CHOICE_1_BYTE_INTEGER {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_EIS_TYPE_CHOICE_1_BYTE_INTEGER", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_EIS_TYPE_CHOICE_2_BYTE_INTEGER {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_EIS_TYPE_CHOICE_2_BYTE_INTEGER", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_EIS_TYPE_CHOICE_4_BYTE_INTEGER {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_EIS_TYPE_CHOICE_4_BYTE_INTEGER", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_EIS_TYPE_CHOICE_PERCENTAGE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_EIS_TYPE_CHOICE_PERCENTAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_EIS_TYPE_CHOICE_UP_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_EIS_TYPE_CHOICE_UP_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_ENERGYUSE_CONFIG {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_ENERGYUSE_CONFIG", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_INPUT_ADJUSTMENT {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_INPUT_ADJUSTMENT", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_INPUT_ADJUSTMENT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_INPUT_ADJUSTMENT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_LINK_WITH_MESSUREMENT {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_LINK_WITH_MESSUREMENT", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_NONECOMODE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_NONECOMODE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_NONECOMODE_ENABLED_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_NONECOMODE_ENABLED_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_NONECOMODE_ENABLED_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_NONECOMODE_ENABLED_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_NUMBER_FORMAT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_NUMBER_FORMAT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_OUTPUT_ADJUSTMENT {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_OUTPUT_ADJUSTMENT", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_OUTPUT_ADJUSTMENT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_OUTPUT_ADJUSTMENT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_PHASES {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_PHASES", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_PHASES_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_PHASES_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_PRESET_ACTIVATE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_PRESET_ACTIVATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_PRESET_BUTTON_ACTIVATE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_PRESET_BUTTON_ACTIVATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_PRESET_BUTTON_REMOVE_OPERATION_LEVEL {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_PRESET_BUTTON_REMOVE_OPERATION_LEVEL", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_PRESET_LIMITS {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_PRESET_LIMITS", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_PRESETS_ADJUSTED {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_PRESETS_ADJUSTED", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_REGULATION {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_REGULATION", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_SET_POINT {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_SET_POINT", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_SETUP_ECOLOGY {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_SETUP_ECOLOGY", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_SHORT_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_SHORT_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_SHORT_DESCRIPTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_SHORT_DESCRIPTION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_STEP_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_STEP_SIZE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_STEP_SIZE_LARGE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_STEP_SIZE_LARGE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_STEP_SIZE_SMALL {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_STEP_SIZE_SMALL", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_STEP_SIZE_SMALL_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_STEP_SIZE_SMALL_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_TAB {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_THRESHOLDS {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_THRESHOLDS", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_THRESHOLDS_MAX_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_THRESHOLDS_MAX_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_THRESHOLDS_MIN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_THRESHOLDS_MIN_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_THRESHOLDS_STEP_SIZE_LARGE {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_THRESHOLDS_STEP_SIZE_LARGE", resourceCulture);
            }
        }
        
        public static string CONFIG_DIRECTOR_UNIT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_DIRECTOR_UNIT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_DISPLAY_ALL_DATA {
            get {
                return ResourceManager.GetString("CONFIG_DISPLAY_ALL_DATA", resourceCulture);
            }
        }
        
        public static string CONFIG_DISPLAY_ENERGY {
            get {
                return ResourceManager.GetString("CONFIG_DISPLAY_ENERGY", resourceCulture);
            }
        }
        
        public static string CONFIG_DISPLAY_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_DISPLAY_PANEL", resourceCulture);
            }
        }
        
        public static string CONFIG_DISPLAY_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_DISPLAY_TEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_DISPLAY_TEXT_F2 {
            get {
                return ResourceManager.GetString("CONFIG_DISPLAY_TEXT_F2", resourceCulture);
            }
        }
        
        public static string CONFIG_DISPLAY_TEXT_F3 {
            get {
                return ResourceManager.GetString("CONFIG_DISPLAY_TEXT_F3", resourceCulture);
            }
        }
        
        public static string CONFIG_DISPLAY_TEXT_F4 {
            get {
                return ResourceManager.GetString("CONFIG_DISPLAY_TEXT_F4", resourceCulture);
            }
        }
        
        public static string CONFIG_DOCUMENTATION {
            get {
                return ResourceManager.GetString("CONFIG_DOCUMENTATION", resourceCulture);
            }
        }
        
        public static string CONFIG_DUPLICATE {
            get {
                return ResourceManager.GetString("CONFIG_DUPLICATE", resourceCulture);
            }
        }
        
        public static string CONFIG_DUPLICATE_FROM {
            get {
                return ResourceManager.GetString("CONFIG_DUPLICATE_FROM", resourceCulture);
            }
        }
    }
}
