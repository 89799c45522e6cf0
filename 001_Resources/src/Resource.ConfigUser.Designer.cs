namespace Resources {
    
    
    /// <summary>
    ///   A strongly-typed resource class, for looking up localized strings, etc.
    /// </summary>
    public partial class Resource {
        
        /// <summary>
        ///   Returns the camera tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_CAMERA_TAB {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CAMERA_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the security level title as string
        /// </summary>
        public static string CONFIG_USER_LEVEL_CAMERA_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CAMERA_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string in the hint of the reset button 
        /// </summary>
        public static string CONFIG_USER_LEVEL_CONFIGURATION_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CONFIGURATION_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_CONFIGURATION_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CONFIGURATION_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string of the default rights
        /// </summary>
        public static string CONFIG_USER_LEVEL_DEFAULT_RIGHTS {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_DEFAULT_RIGHTS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the table header string for default rights 
        /// </summary>
        public static string CONFIG_USER_LEVEL_DEFAULT_RIGHTS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_DEFAULT_RIGHTS_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the devices tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_DEVICES {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_DEVICES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string in the hint of the reset button 
        /// </summary>
        public static string CONFIG_USER_LEVEL_ENERGY_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_ENERGY_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the security level title as string
        /// </summary>
        public static string CONFIG_USER_LEVEL_ENERGY_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_ENERGY_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string in the hint of the reset button 
        /// </summary>
        public static string CONFIG_USER_LEVEL_INFORMATION_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_INFORMATION_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the information tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_INFORMATION_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_INFORMATION_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the interfaces tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_INTERFACES {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_INTERFACES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the media mixers tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_MEDIA_MIXERS {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MEDIA_MIXERS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message in the assistant tab
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_ASSISTANT_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_ASSISTANT_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message in the audio tab
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_AUDIO_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_AUDIO_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message 
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_BUILDING_SECTIONL_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_BUILDING_SECTIONL_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message in the calendar tab
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_CALENDAR_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_CALENDAR_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message in the camera tab
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_CAMERA_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_CAMERA_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message 
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_CONFIGURATION_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_CONFIGURATION_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the general reset confirmation message
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_GENREAL_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_GENREAL_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message 
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_INFORMATION_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_INFORMATION_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message 
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_PANEL_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_PANEL_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message 
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_SPECIAL_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_SPECIAL_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the reset confirmation message in the video tab
        /// </summary>
        public static string CONFIG_USER_LEVEL_MSG_VIDEO_RESET {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_MSG_VIDEO_RESET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string of the other tab
        /// </summary>
        public static string CONFIG_USER_LEVEL_OTHER {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_OTHER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string in the hint of the reset button 
        /// </summary>
        public static string CONFIG_USER_LEVEL_PANEL_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_PANEL_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the panels security level title
        /// </summary>
        public static string CONFIG_USER_LEVEL_PANELS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_PANELS_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the special functions tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_SPECIAL_FUNCTIONS_TAB {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_SPECIAL_FUNCTIONS_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the special security level title
        /// </summary>
        public static string CONFIG_USER_LEVEL_SPECIAL_FUNCTIONS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_SPECIAL_FUNCTIONS_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string in the hint of the reset button 
        /// </summary>
        public static string CONFIG_USER_LEVEL_SPECIAL_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_SPECIAL_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the terminals tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TERMINALS {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TERMINALS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the title string of the security level naming dialog
        /// </summary>
        public static string CONFIG_USER_LEVEL_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the tab name of the security level dialog 
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the assistant tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_ASSISTANT {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_ASSISTANT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the audio tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_AUDIO {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_AUDIO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the name of building section
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_BUILDING_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_BUILDING_SECTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_CONFIGURATION {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_CONFIGURATION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the dashboard tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_DASHBOARD {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_DASHBOARD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the energy tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_ENERGY {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_ENERGY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the information tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_INFORMATION {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_INFORMATION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the panel tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_PANELS {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_PANELS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the video tab name
        /// </summary>
        public static string CONFIG_USER_LEVEL_TOP_LEVEL_VIDEO {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_TOP_LEVEL_VIDEO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string in the hint of the reset button 
        /// </summary>
        public static string CONFIG_USER_LEVEL_VIDEO_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_VIDEO_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the video security level title
        /// </summary>
        public static string CONFIG_USER_LEVEL_VIDEO_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_VIDEO_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for creation, modification and deleting of several elements
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the audio section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_AUDIO {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_AUDIO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string 
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_BUILDING_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_BUILDING_SECTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the calendar section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_CALENDAR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_CALENDAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the device control section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_DEVICE_CONTROLS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_DEVICE_CONTROLS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the devices section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_DEVICES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_DEVICES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the function section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_FUNCTIONS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_FUNCTIONS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the info panel section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_INFO_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_INFO_PANEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the interfaces section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_INTERFACES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_INTERFACES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the media mixers section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_MEDIA_MIXERS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_MEDIA_MIXERS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the operation phases for directors section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_OPERATION_PHASES_FOR_DIRECTOR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_OPERATION_PHASES_FOR_DIRECTOR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_PANEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the timer section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_TIMER {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_TIMER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the video section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_VIDEO {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_VIDEO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the creation of entries in the wake up functions section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADD_WAKE_UP {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADD_WAKE_UP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration group for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADDRESSES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADDRESSES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the toggle button for advanced setting 
        /// </summary>
        public static string CONFIG_USER_RIGHT_ADVANCED_SETTINGS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ADVANCED_SETTINGS_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit the sound of an alarm in the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_ALARM_TONE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_ALARM_TONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the building section right description string 
        /// </summary>
        public static string CONFIG_USER_RIGHT_BUILDING_SECTION_RIGHTS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_BUILDING_SECTION_RIGHTS_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the configuration of the wake up functions in the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_CFG_WAKE_UP {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_CFG_WAKE_UP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit the chain mode entries of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_CHAIN_MODE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_CHAIN_MODE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the description string of the chain mode rights
        /// </summary>
        public static string CONFIG_USER_RIGHT_CHAIN_MODE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_CHAIN_MODE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string
        /// </summary>
        public static string CONFIG_USER_RIGHT_CHANGE_SECURITY_LEVEL_PASSWORD {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_CHANGE_SECURITY_LEVEL_PASSWORD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the right to edit the users rights
        /// </summary>
        public static string CONFIG_USER_RIGHT_CHANGE_USER_RIGHT {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_CHANGE_USER_RIGHT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the description string of the edit the users rights
        /// </summary>
        public static string CONFIG_USER_RIGHT_CHANGE_USER_RIGHT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_CHANGE_USER_RIGHT_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description 
        /// </summary>
        public static string CONFIG_USER_RIGHT_CHANGE_VISI_LOCK_PASSWORD {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_CHANGE_VISI_LOCK_PASSWORD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the audio section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_AUDIO {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_AUDIO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description strings
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_BUILDING_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_BUILDING_SECTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the calendar section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_CALENDAR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_CALENDAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the device control section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_DEVICE_CONTROL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_DEVICE_CONTROL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the Device section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_DEVICES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_DEVICES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the function section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_FUNCTION {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_FUNCTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string 
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_GROUP {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_GROUP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the information panel section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_INFO_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_INFO_PANEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the interface section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_INTERFACE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_INTERFACE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the media mixer section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_MEDIA_MIXER {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_MEDIA_MIXER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the operation phases for directors section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_OPERATION_PHASES_FOR_DIRECTOR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_OPERATION_PHASES_FOR_DIRECTOR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_PANEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the terminal section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_TERMINAL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_TERMINAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the timer section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_TIMER {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_TIMER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the video section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_VIDEO {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_VIDEO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the deletion of entries in the wake up functions section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_DELETE_WAKE_UP {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_DELETE_WAKE_UP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for edit mode of several elements
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of general actors the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_ACTOR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_ACTOR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of general attend simulators in the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_ATTEND_SIM {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_ATTEND_SIM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the audio section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_AUDIO {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_AUDIO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the Building Section right description string 
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_BUILDING_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_BUILDING_SECTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the calendar section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_CALENDAR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_CALENDAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of the dashboard in the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_DASHBOARD {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_DASHBOARD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the device control section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_DEVICE_CONTROLS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_DEVICE_CONTROLS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the devices section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_DEVICES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_DEVICES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the energy section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_ENERGY {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_ENERGY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the function section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_FUNCTIONS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_FUNCTIONS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of groups
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_GROUP {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_GROUP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the identities section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_IDENTITIES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_IDENTITIES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the info panel section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_INFO_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_INFO_PANEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the Interfaces section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_INTERFACES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_INTERFACES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the media mixer section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_MEDIA_MIXERS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_MEDIA_MIXERS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the operation phases for directors section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_OPERATION_PHASES_FOR_DIRECTOR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_OPERATION_PHASES_FOR_DIRECTOR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_PANEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the playlists section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_PLAY_LISTS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_PLAY_LISTS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit the radio favorites of entries in the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_RADIO_FAVORITES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_RADIO_FAVORITES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of general sensors the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_SENSOR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_SENSOR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of the sharing right for the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_SHARING {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_SHARING", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the support section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_SUPPORT {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_SUPPORT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the system section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_SYSTEM {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_SYSTEM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the terminal section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_TERMINAL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_TERMINAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit the unknown terminal entries of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_UNKNOWN_TERMINAL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_UNKNOWN_TERMINAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of the users rights
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_USER_RIGHTS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_USER_RIGHTS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for the edit mode of entries in the video section of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_EDIT_VIDEO {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EDIT_VIDEO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string 
        /// </summary>
        public static string CONFIG_USER_RIGHT_EXPORT_MODE_FOR_DEVICES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_EXPORT_MODE_FOR_DEVICES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration group for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_GROUPS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_GROUPS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration group for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_HOUSESTATE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_HOUSESTATE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration group for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_IDENTITIES {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_IDENTITIES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the import of calendar functions 
        /// </summary>
        public static string CONFIG_USER_RIGHT_IMPORT_CALENDAR {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_IMPORT_CALENDAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_MANAGE_MUSIC {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_MANAGE_MUSIC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_MANAGE_RADIO_STATIONS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_MANAGE_RADIO_STATIONS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for managing the service store
        /// </summary>
        public static string CONFIG_USER_RIGHT_MANAGE_STORE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_MANAGE_STORE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the Desc for manage service store
        /// </summary>
        public static string CONFIG_USER_RIGHT_MANAGE_STORE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_MANAGE_STORE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for adding and removing messaging groups
        /// </summary>
        public static string CONFIG_USER_RIGHT_MESSAGING_GROUP_ADD_REMOVE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_MESSAGING_GROUP_ADD_REMOVE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for editing the entries of messaging groups
        /// </summary>
        public static string CONFIG_USER_RIGHT_MESSAGING_GROUP_ENTRY_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_MESSAGING_GROUP_ENTRY_EDIT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for showing messaging groups
        /// </summary>
        public static string CONFIG_USER_RIGHT_MESSAGING_GROUP_SHOW {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_MESSAGING_GROUP_SHOW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration group for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_OTHER {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_OTHER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the other Desc for Presence Simulation
        /// </summary>
        public static string CONFIG_USER_RIGHT_PRESENCE_SIMULATION {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PRESENCE_SIMULATION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for programming the wake up functions in the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_PRG_WAKE_UP {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PRG_WAKE_UP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the configuration group for the right
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAM {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the program the alarm zone group
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAM_ALARM_ZONE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAM_ALARM_ZONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string to program an identity
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAM_IDENTITY {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAM_IDENTITY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the program the scene group
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAM_SCENE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAM_SCENE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the program the status group
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAM_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAM_STATUS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string DESC for the program the timer group
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAM_TIMER {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAM_TIMER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description 
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAMMING_MODE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAMMING_MODE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the Building Section Desc for programming mode
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAMMING_MODE_BUILDING_SECTION {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAMMING_MODE_BUILDING_SECTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the right description string 
        /// </summary>
        public static string CONFIG_USER_RIGHT_PROGRAMMING_MODE_PANELS {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_PROGRAMMING_MODE_PANELS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string for scene entries of the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_SCENE {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_SCENE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Returns the string to select an unknown terminal in the configuration panel
        /// </summary>
        public static string CONFIG_USER_RIGHT_SELECT_UNKOWN_TERMINAL {
            get {
                return ResourceManager.GetString("CONFIG_USER_RIGHT_SELECT_UNKOWN_TERMINAL", resourceCulture);
            }
        }
    }
}
