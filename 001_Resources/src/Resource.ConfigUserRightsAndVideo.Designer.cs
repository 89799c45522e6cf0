namespace Resources
{
	public partial class Resource
	{
#pragma warning disable 1591
		public static string CONFIG_USER_RIGHT_SHOW {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ALARM_ZONES {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ALARM_ZONES", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_ADDRESS_BOOK {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_ADDRESS_BOOK", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_ALARM_CLOCK {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_ALARM_CLOCK", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_BUILDING_SECTION {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_BUILDING_SECTION", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_DISPLAY_TEMPLATE {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_DISPLAY_TEMPLATE", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_GROUP_SETTINGS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_GROUP_SETTINGS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_NOTIFICATIONS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_NOTIFICATIONS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_PERSONS_AND_KEYS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_PERSONS_AND_KEYS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_PRESENCE_SIMULATION {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_PRESENCE_SIMULATION", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_SCENES {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_SCENES", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_SECURITY_LEVEL {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_SECURITY_LEVEL", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_STASTISTICS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_STASTISTICS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ASSISTANT_USAGE_MESSUREMENT {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ASSISTANT_USAGE_MESSUREMENT", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_ATTEND_SIM {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_ATTEND_SIM", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_AUDIO {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_AUDIO", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_BUILDING_SECTION {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_BUILDING_SECTION", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CALENDAR {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CALENDAR", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CAMERAS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CAMERAS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_BUS_ADDRESSES {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_BUS_ADDRESSES", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_CLOUD {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_CLOUD", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_CONTROL_LOOPS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_CONTROL_LOOPS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_DIRECT_SCRIPT {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_DIRECT_SCRIPT", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_HOUSEBASE_BROWSER {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_HOUSEBASE_BROWSER", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_IMPORT_AND_EXPORT {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_IMPORT_AND_EXPORT", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_LISTS_AND_DOCUMENTS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_LISTS_AND_DOCUMENTS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_PROCESS_CONTROL {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_PROCESS_CONTROL", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_PROCESSES {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_PROCESSES", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_REPORT_SYSTEM {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_REPORT_SYSTEM", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_CONFIGURATION_TELEPHONE_SWITCHBORD {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_CONFIGURATION_TELEPHONE_SWITCHBORD", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_DEVICE_CONTROLS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_DEVICE_CONTROLS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_DEVICES {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_DEVICES", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_FUNCTIONS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_FUNCTIONS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_GROUP {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_GROUP", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_IDENTITY {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_IDENTITY", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_INFO_PANEL {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_INFO_PANEL", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_INTERFACES {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_INTERFACES", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_MEDIA_MIXERS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_MEDIA_MIXERS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_POPUPS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_POPUPS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_SCENE {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_SCENE", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_STATUS {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_STATUS", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_SUPPORT {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_SUPPORT", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_SYSTEM {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_SYSTEM", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_TIMER {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_TIMER", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_VIDEO {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_VIDEO", resourceCulture);
			}
		}
		
		public static string CONFIG_USER_RIGHT_SHOW_WAKE_UP {
			get {
				return ResourceManager.GetString("CONFIG_USER_RIGHT_SHOW_WAKE_UP", resourceCulture);
			}
		}
		
		public static string CONFIG_VALUE_MAX {
			get {
				return ResourceManager.GetString("CONFIG_VALUE_MAX", resourceCulture);
			}
		}
		
		public static string CONFIG_VALUE_MIN {
			get {
				return ResourceManager.GetString("CONFIG_VALUE_MIN", resourceCulture);
			}
		}
		
		public static string CONFIG_VALUE_STEP {
			get {
				return ResourceManager.GetString("CONFIG_VALUE_STEP", resourceCulture);
			}
		}
		
		public static string CONFIG_VALUE_UNIT {
			get {
				return ResourceManager.GetString("CONFIG_VALUE_UNIT", resourceCulture);
			}
		}
		
		public static string CONFIG_VALUES {
			get {
				return ResourceManager.GetString("CONFIG_VALUES", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_AUDIO_INPUT {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_AUDIO_INPUT", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_AUDIO_RECORDINGS {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_AUDIO_RECORDINGS", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_AUDIO_RECORDINGS_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_AUDIO_RECORDINGS_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_AUDIO_SETTINGS {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_AUDIO_SETTINGS", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_BUTTON_DISABLE_SOURCE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_BUTTON_DISABLE_SOURCE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_CAPABILITY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_CAPABILITY", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_CHANNEL_NUMBER {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_CHANNEL_NUMBER", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_CODEX {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_CODEX", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_CODEX_CHOICE_WMV {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_CODEX_CHOICE_WMV", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_CODEX_CHOICE_WMV_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_CODEX_CHOICE_WMV_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_CODEX_MPEG4_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_CODEX_MPEG4_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_DEVICE_NUMBER {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_DEVICE_NUMBER", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_DISPLAY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_DISPLAY", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_FRAMES_PER_SECOND {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_FRAMES_PER_SECOND", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_FRAMES_PER_SECOND_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_FRAMES_PER_SECOND_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_IMAGE_QUALITY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_IMAGE_QUALITY", resourceCulture);
			}
		}

		public static string CONFIG_VIDEO_IMAGE_QUALITY_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_IMAGE_QUALITY_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_IMAGES_PER_SECOND {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_IMAGES_PER_SECOND", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_INPUT {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_INPUT", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_INPUT_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_INPUT_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MAX_LENGHT {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MAX_LENGHT", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MAX_LENGHT_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MAX_LENGHT_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIRROR {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIRROR", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIRROR_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIRROR_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIRROR_HORIZONTAL {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIRROR_HORIZONTAL", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIRROR_VERTICAL {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIRROR_VERTICAL", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIXER_EXAMPLE_INTO_FILE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIXER_EXAMPLE_INTO_FILE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIXER_EXAMPLE_WRITES_THE_VALUE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIXER_EXAMPLE_WRITES THE_VALUE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIXER_MIXERS {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIXER_MIXERS", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MIXER_MIXERS_EXAMPLE_COMMAND {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MIXER_MIXERS_EXAMPLE_COMMAND", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_ACTIVATE_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_ACTIVATE_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_AMMOUNT_TRIGGER_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_AMMOUNT_TRIGGER_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_AMMOUNT_TRIGGERS {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_AMMOUNT_TRIGGERS", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_AREA_TO_TRACK {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_AREA_TO_TRACK", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_AREA_TO_TRACK_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_AREA_TO_TRACK_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_INTERVAL_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_INTERVAL_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_IS_ACTIVATED {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_IS_ACTIVATED", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_LOCK_DURATION {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_LOCK_DURATION", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_LOCK_DURATION_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_LOCK_DURATION_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_MAX_SESNSIBILITY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_MAX_SESNSIBILITY", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_MAX_SESNSIBILITY_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_MAX_SESNSIBILITY_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_MILISECOND {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_MILISECOND", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_MIN_SENSIBILTY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_MIN_SENSIBILTY", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_MIN_SENSIBILTY_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_MIN_SENSIBILTY_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_RESOLUTION_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_RESOLUTION_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_START_PROGRAM {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_START_PROGRAM", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_START_PROGRAM_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_START_PROGRAM_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_STOP_PROGRAM {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_STOP_PROGRAM", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_STOP_PROGRAM_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_STOP_PROGRAM_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MOTION_DETECTION_TAB {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MOTION_DETECTION_TAB", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MPEG4 {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MPEG4", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_ERR_ACCESS_DENIED {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_ERR_ACCESS_DENIED", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_ERR_CAMERA_DOES_NOT_EXIST {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_ERR_CAMERA_DOES_NOT_EXIST", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_ERR_CAMERA_IS_DEACTIVATED {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_ERR_CAMERA_IS_DEACTIVATED", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_ERR_CAMERA_IS_NOT_AVAILIBLE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_ERR_CAMERA_IS_NOT_AVAILIBLE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_ERR_NO_CONNECTION_TO_CAMERA {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_ERR_NO_CONNECTION_TO_CAMERA", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_ERR_PARAMETER_CAM_MISSING {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_ERR_PARAMETER_CAM_MISSING", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_ERR_VIDEO_SERVER_NOT_RUNNING {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_ERR_VIDEO_SERVER_NOT_RUNNING", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_MSG_SETTINGS_SAVED {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_MSG_SETTINGS_SAVED", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICS_PER_MINUTE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICS_PER_MINUTE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICS_PER_MINUTE_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICS_PER_MINUTE_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICTURE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICTURE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICTURE_LOG {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICTURE_LOG", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICTURE_LOG_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICTURE_LOG_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICTURE_OVERLAY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICTURE_OVERLAY", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICTURE_QUALITY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICTURE_QUALITY", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICTURE_QUALITY_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICTURE_QUALITY_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_PICTURE_SEND_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_PICTURE_SEND_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_LOG {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_LOG", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_LOG_COLUMN {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_LOG_COLUMN", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_LOG_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_LOG_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_LOG_ENTRIES {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_LOG_ENTRIES", resourceCulture);
			}
		}

		public static string CONFIG_VIDEO_RECORDING_OVERLAY {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_OVERLAY", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_PROGRAM {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_PROGRAM", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_PROGRAM_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_PROGRAM_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_SEND {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_SEND", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_SEND_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_SEND_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_TIMELAPSE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_TIMELAPSE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_DELETE {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_DELETE", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_DELETE_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_DELETE_DESC", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_RECORD {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_RECORD", resourceCulture);
			}
		}
		
		public static string CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_RECORD_DESC {
			get {
				return ResourceManager.GetString("CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_RECORD_DESC", resourceCulture);
			}
		}
	}
}
