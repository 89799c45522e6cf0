namespace Resources {
    
    
    public partial class Resource {
        
        public static string CONFIG_MUSIC_MSG_PLEASE_USE_SUPPORTED_FORMAT {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_MSG_PLEASE_USE_SUPPORTED_FORMAT", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_MSG_ZIP_IS_BEING_EXTRACTED {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_MSG_ZIP_IS_BEING_EXTRACTED", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_PLAYLIST_SAVED {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_PLAYLIST_SAVED", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_SONG_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_SONG_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_UPDATE_MSG_FILES_EXTRACTED {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_UPDATE_MSG_FILES_EXTRACTED", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_UPDATE_STORE {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_UPDATE_STORE", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_UPDATE_UPLOAD_MUSIC {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_UPDATE_UPLOAD_MUSIC", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_VARIOUS_INTREPRET {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_VARIOUS_INTREPRET", resourceCulture);
            }
        }
        
        public static string CONFIG_NAME {
            get {
                return ResourceManager.GetString("CONFIG_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_NEVER_EXEC {
            get {
                return ResourceManager.GetString("CONFIG_NEVER_EXEC", resourceCulture);
            }
        }
        
        public static string CONFIG_NEW_BUILDING_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_NEW_BUILDING_SECTION", resourceCulture);
            }
        }
        
        public static string CONFIG_NEXT {
            get {
                return ResourceManager.GetString("CONFIG_NEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_NO_ENTRIES {
            get {
                return ResourceManager.GetString("CONFIG_NO_ENTRIES", resourceCulture);
            }
        }
        
        public static string CONFIG_NUMBER_FORMAT {
            get {
                return ResourceManager.GetString("CONFIG_NUMBER_FORMAT", resourceCulture);
            }
        }
        
        public static string CONFIG_OFFSET {
            get {
                return ResourceManager.GetString("CONFIG_OFFSET", resourceCulture);
            }
        }
        
        public static string CONFIG_OPERATION_LEVEL {
            get {
                return ResourceManager.GetString("CONFIG_OPERATION_LEVEL", resourceCulture);
            }
        }
        
        public static string CONFIG_OPERATION_LEVEL_ALLOWED_VALUE_MAX {
            get {
                return ResourceManager.GetString("CONFIG_OPERATION_LEVEL_ALLOWED_VALUE_MAX", resourceCulture);
            }
        }
        
        public static string CONFIG_OPERATION_LEVEL_ALLOWED_VALUE_MIN {
            get {
                return ResourceManager.GetString("CONFIG_OPERATION_LEVEL_ALLOWED_VALUE_MIN", resourceCulture);
            }
        }
        
        public static string CONFIG_OPERATION_LEVEL_MIN_MAX_CAN_BE_SET_IN_DIRECTOR_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_OPERATION_LEVEL_MIN_MAX_CAN_BE_SET_IN_DIRECTOR_SETTINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_ORIGIONAL_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_ORIGIONAL_SIZE", resourceCulture);
            }
        }
        
        public static string CONFIG_OUTPUT {
            get {
                return ResourceManager.GetString("CONFIG_OUTPUT", resourceCulture);
            }
        }
        
        public static string CONFIG_P1 {
            get {
                return ResourceManager.GetString("CONFIG_P1", resourceCulture);
            }
        }
        
        public static string CONFIG_P2 {
            get {
                return ResourceManager.GetString("CONFIG_P2", resourceCulture);
            }
        }
        
        public static string CONFIG_P3 {
            get {
                return ResourceManager.GetString("CONFIG_P3", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ALIGNMENT_CHOICE_CENTER {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ALIGNMENT_CHOICE_CENTER", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ALIGNMENT_CHOICE_DOWN_TO_UP {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ALIGNMENT_CHOICE_DOWN_TO_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ALIGNMENT_CHOICE_LEFT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ALIGNMENT_CHOICE_LEFT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ALIGNMENT_CHOICE_LEFT_TO_RIGHT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ALIGNMENT_CHOICE_LEFT_TO_RIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ALIGNMENT_CHOICE_RIGHT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ALIGNMENT_CHOICE_RIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ALIGNMENT_CHOICE_TOP_TO_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ALIGNMENT_CHOICE_TOP_TO_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ALLIGNMENT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ALLIGNMENT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ANIMATE_PAGE_CHANGE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ANIMATE_PAGE_CHANGE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ANIMATE_PAGE_CHANGE_CHOICE_ {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ANIMATE_PAGE_CHANGE_CHOICE_", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ANIMATE_PAGE_CHANGE_CHOICE_ALL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ANIMATE_PAGE_CHANGE_CHOICE_ALL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ANIMATE_PAGE_CHANGE_CHOICE_ONLY_ANIMATE_PRELOADED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ANIMATE_PAGE_CHANGE_CHOICE_ONLY_ANIMATE_PRELOADED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_AUTO_UPDATE_CLICKREFRESHINMS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_AUTO_UPDATE_CLICKREFRESHINMS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_AUTO_UPDATE_EVERY {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_AUTO_UPDATE_EVERY", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_AUTO_UPDATE_NUMBEROFCLICKREFRESHS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_AUTO_UPDATE_NUMBEROFCLICKREFRESHS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BACKGROUND_COLOR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BACKGROUND_COLOR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BACKGROUND_COLOR_DARKEN {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BACKGROUND_COLOR_DARKEN", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BACKGROUND_COLOR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BACKGROUND_COLOR_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BACKGROUND_DARKEN {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BACKGROUND_DARKEN", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BACKGROUND_HIDE_GRID {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BACKGROUND_HIDE_GRID", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BACKGROUND_SAVE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BACKGROUND_SAVE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BLINK {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BLINK", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUILDING_SECTION_DISPLAY_MODE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUILDING_SECTION_DISPLAY_MODE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUILDING_SECTION_MIRROR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUILDING_SECTION_MIRROR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUILDING_SECTION_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUILDING_SECTION_SETTINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUILDING_SECTION_TITLE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUILDING_SECTION_TITLE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUTTON {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUTTON", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUTTON_INVERT_BK_ON_PRESS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUTTON_INVERT_BK_ON_PRESS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUTTON_NO_IMAGE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUTTON_NO_IMAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_BUTTON_SWITCH_TO_PROFI_MODE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_BUTTON_SWITCH_TO_PROFI_MODE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CAMERA_CHANNEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CAMERA_CHANNEL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_NO_FIXED_VIEW {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_NO_FIXED_VIEW", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_NO_SIDE_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_NO_SIDE_PANEL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_SCROLLBAR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_SCROLLBAR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_SCROLLBAR_AND_SCROLLBUTTONS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_SCROLLBAR_AND_SCROLLBUTTONS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_SCROLLBUTTONS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_SCROLLBUTTONS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_SINGLE_CLICK_DISABLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_SINGLE_CLICK_DISABLE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_SINGLE_CLICK_ENABLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_SINGLE_CLICK_ENABLE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_SINGLE_CLICK_ENABLE_DISABLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_SINGLE_CLICK_ENABLE_DISABLE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_WITH_POSITION_DATA {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_WITH_POSITION_DATA", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_ZOOM_DISABLED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_ZOOM_DISABLED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_ZOOM_ENABLED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_ZOOM_ENABLED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CHOICE_ZOOM_ENABLED_DISABLED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CHOICE_ZOOM_ENABLED_DISABLED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CLOCK {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CLOCK", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_COLOR_PRESSED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_COLOR_PRESSED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_COLOR_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_COLOR_SETTINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CONTROL_LAMP {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CONTROL_LAMP", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CREATE_ALWAYS_PROFI_MODE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CREATE_ALWAYS_PROFI_MODE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CREATE_NEW_PANEL_ELEMENT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CREATE_NEW_PANEL_ELEMENT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_CURRENT_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_CURRENT_PANEL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DARKEN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DARKEN_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DATE_CHOICE_DAY_FULL_MONTH_FULL_YEAR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DATE_CHOICE_DAY_FULL_MONTH_FULL_YEAR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DATE_CHOICE_DAY_MONTH_YEAR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DATE_CHOICE_DAY_MONTH_YEAR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DATE_CHOICE_DAY_SHORT_MONTH_FULL_YEAR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DATE_CHOICE_DAY_SHORT_MONTH_FULL_YEAR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DATE_CHOICE_NO_DATE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DATE_CHOICE_NO_DATE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DATE_CHOICE_ONLY_DIGITS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DATE_CHOICE_ONLY_DIGITS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_FULL_MONTH_FULL_YEAR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_FULL_MONTH_FULL_YEAR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_SHORT_MONTH_FULL_YEAR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_SHORT_MONTH_FULL_YEAR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_DIRECTLY_CONNECT_WITH {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_DIRECTLY_CONNECT_WITH", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_CALL_NUMBER {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_CALL_NUMBER", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_FUNCITON {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_FUNCITON", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_IMAGE_DISPLAY {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_IMAGE_DISPLAY", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_IMAGE_URL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_IMAGE_URL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_MEMO {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_MEMO", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_METEO {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_METEO", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_NUMBER {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_NUMBER", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_NUMBER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_NUMBER_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_PANEL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_SHOW_URL_IN_FRAME {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_SHOW_URL_IN_FRAME", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_SLIDER_COLOR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_SLIDER_COLOR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_SPEED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_SPEED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_SPEED_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_SPEED_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_EDIT_SUFFIX_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_EDIT_SUFFIX_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FIXED_VIEW {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FIXED_VIEW", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FIXED_VIEW_DESC_PART_1 {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FIXED_VIEW_DESC_PART_1", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FIXED_VIEW_DESC_PART_2 {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FIXED_VIEW_DESC_PART_2", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FLAT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FLAT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FONT_COLOR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FONT_COLOR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FONT_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FONT_TYPE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FRAME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FRAME_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_FUNCTION_PERMISSIONS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_FUNCTION_PERMISSIONS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_GRID {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_GRID", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_GRID_MOVE_MODE_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_GRID_MOVE_MODE_SIZE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_GRID_RESIZE_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_GRID_RESIZE_SIZE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_GUI_SETTINGS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_GUI_SETTINGS_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_HTML_CODE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_HTML_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_HTML_CODE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_HTML_CODE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_IMAGE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_IMAGE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_IMAGE_FROM_HOUSEBASE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_IMAGE_FROM_HOUSEBASE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_IMAGE_FROM_INTERNET {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_IMAGE_FROM_INTERNET", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_INPUT_OUTPUT_DISPLAY {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_INPUT_OUTPUT_DISPLAY", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_INPUT_OUTPUT_SETTINGS_FOR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_INPUT_OUTPUT_SETTINGS_FOR", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_IS_VISIBLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_IS_VISIBLE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_IS_VISIBLE_PC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_IS_VISIBLE_PC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_IS_VISIBLE_PDA {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_IS_VISIBLE_PDA", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_KEYPAD_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_KEYPAD_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_KEYPAD_PASSWORD_OR_NORMAL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_KEYPAD_PASSWORD_OR_NORMAL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_KEYPAD_PASSWORD_OR_NORMAL_CHOICE_NORMAL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_KEYPAD_PASSWORD_OR_NORMAL_CHOICE_NORMAL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_KEYPAD_PASSWORD_OR_NORMAL_CHOICE_PASSWORD {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_KEYPAD_PASSWORD_OR_NORMAL_CHOICE_PASSWORD", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_KEYS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_KEYS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MEDIA_MAX_ENTRIES {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MEDIA_MAX_ENTRIES", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MEDIA_MAX_ENTRIES_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MEDIA_MAX_ENTRIES_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_METEO {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_METEO", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MS_AFTER_CLICK {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MS_AFTER_CLICK", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_CONFIRM_DELETE_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_CONFIRM_DELETE_PANEL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_ERROR_BACKGROUND_EXISTS_ALREADY {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_ERROR_BACKGROUND_EXISTS_ALREADY", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_ERROR_DEFAULT_PANEL_CANNOT_BE_DELETED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_ERROR_DEFAULT_PANEL_CANNOT_BE_DELETED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_ERROR_DELETE_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_ERROR_DELETE_PANEL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_ERROR_PANEL_CANNOT_BE_DELETED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_ERROR_PANEL_CANNOT_BE_DELETED", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_ERROR_USE_SUPPORTED_IMAGE_FORMAT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_ERROR_USE_SUPPORTED_IMAGE_FORMAT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_MSG_WARNING_OVERWRITE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_MSG_WARNING_OVERWRITE", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ON_CLICK_CALL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ON_CLICK_CALL", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_ON_CLICK_LINK {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_ON_CLICK_LINK", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_OVERLAY {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_OVERLAY", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_PANEL_X_ADDITIONAL_LINKS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_ADDITIONAL_LINKS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_DAYS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_DAYS", resourceCulture);
            }
        }
        
        public static string CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_HOUR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_HOUR", resourceCulture);
            }
        }
    }
}
