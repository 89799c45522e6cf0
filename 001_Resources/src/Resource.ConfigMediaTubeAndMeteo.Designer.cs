namespace Resources {
    using System;
    
    
    public partial class Resource {
        
        public static string CONFIG_MEDIA_TUBE_CHOICE_VOLUME_UP {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_VOLUME_UP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Create new favourite-list ähnelt.
        /// </summary>
        public static string CONFIG_MEDIA_TUBE_CREATE_NEW_FAVORITE_LIST {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CREATE_NEW_FAVORITE_LIST", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Create new playlist ähnelt.
        /// </summary>
        public static string CONFIG_MEDIA_TUBE_CREATE_NEW_PLAYLIST {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CREATE_NEW_PLAYLIST", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Could not find an audio-zone with the id: &apos;0&apos; ähnelt.
        /// </summary>
        public static string CONFIG_MEDIA_TUBE_MSG_ERROR_AUDIO_ZONE_0_NOT_FOUND {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_MSG_ERROR_AUDIO_ZONE_0_NOT_FOUND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die An audio-zone with id &apos;0&apos; and name &apos;1&apos; already exists ähnelt.
        /// </summary>
        public static string CONFIG_MEDIA_TUBE_MSG_ERROR_AUDIO_ZONE_EXSISTS_ALREADY {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_MSG_ERROR_AUDIO_ZONE_EXSISTS_ALREADY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Error on creating a radiozone. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIA_TUBE_MSG_ERROR_CREATING_AUDIO_ZONE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_MSG_ERROR_CREATING_AUDIO_ZONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Announcement gain factor ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_ANNOUNCE_GAIN {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_ANNOUNCE_GAIN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die The announcement gain factor in the audio chain. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_ANNOUNCE_GAIN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_ANNOUNCE_GAIN_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die announcement ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_ANNOUNCE_TAB {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_ANNOUNCE_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Announcement settings ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_ANNOUNCE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_ANNOUNCE_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Voice message gain factor ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_ANNOUNCE_VOICE_GAIN {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_ANNOUNCE_VOICE_GAIN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die The multiplier of the amplification of the voice message ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_ANNOUNCE_VOICE_GAIN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_ANNOUNCE_VOICE_GAIN_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Channel. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_CHANNEL {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_CHANNEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die None ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_CHOICE_NONE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_CHOICE_NONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Delay ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_DELAY_ON_SHUTDOWN {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_DELAY_ON_SHUTDOWN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Number of milliseconds to wait befor sending the shutdown command ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_DELAY_ON_SHUTDOWN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_DELAY_ON_SHUTDOWN_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Create ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_EXTRENAL_SOURCES_BUTTON_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_EXTRENAL_SOURCES_BUTTON_CREATE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die New ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_EXTRENAL_SOURCES_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_EXTRENAL_SOURCES_NEW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die External sources ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_EXTRENAL_SOURCES_TAB {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_EXTRENAL_SOURCES_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Audio settings ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_GLOBAL_AUDIO_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_GLOBAL_AUDIO_SETTINGS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Selection of the program played upon start. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_GLOBAL_PROGRAM_ON_PLAY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_GLOBAL_PROGRAM_ON_PLAY_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Selection of the program played upon stop. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_GLOBAL_PROGRAM_ON_STOP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_GLOBAL_PROGRAM_ON_STOP_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die globals ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_GLOBAL_TAB {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_GLOBAL_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Is an announcement ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_IS_ANNOUNCE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_IS_ANNOUNCE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die If true then the zone is considered as an announcement zone ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_IS_ANNOUNCE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_IS_ANNOUNCE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Add new media store ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MEDIA_STORE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MEDIA_STORE_NEW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Media stores ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MEDIA_STORES {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MEDIA_STORES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Lists of the media store. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MEDIA_STORES_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MEDIA_STORES_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Mixer ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Audio Tube 1 ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_1 {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_1", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Audio Tube 2 ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_2 {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_2", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Audio Tube 3 ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_3 {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_3", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Audio Tube 4 ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_4 {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_4", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Audio Tube 5 ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_5 {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_5", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Audio Tube 6 ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_6 {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_6", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Configuration ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_BUTTON_CONFIGURATION {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_BUTTON_CONFIGURATION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die External Volume ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_EXTERNAL_VOLUME {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_EXTERNAL_VOLUME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Controllable by external software in % ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_EXTERNAL_VOLUME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_EXTERNAL_VOLUME_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die External Balance ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_EXTRENAL_BALANCE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_EXTRENAL_BALANCE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Controllable by external software ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_EXTRENAL_BALANCE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_EXTRENAL_BALANCE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die External tone ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_EXTRENAL_TONE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_EXTRENAL_TONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Controllable by external software in % ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_EXTRENAL_TONE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_EXTRENAL_TONE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Input ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_INPUT {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_INPUT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die On/off ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_ON_OFF {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_ON_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die It is on and off button in the listen in programm. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_ON_OFF_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_ON_OFF_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Signal path ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_SIGNAL_PATH {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_SIGNAL_PATH", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Controlling the input of the signal. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_MIXER_SIGNAL_PATH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_MIXER_SIGNAL_PATH_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die It is the output of the media stream ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_OUTPUT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_OUTPUT_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Output device ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_OUTPUT_DEVICE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_OUTPUT_DEVICE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Balance ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_BALANCE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_BALANCE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Base ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_BASE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_BASE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Middle ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_MIDDLE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_MIDDLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Program - Music ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Preselected music programs. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Program - On play ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_PLAY {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_PLAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Selection of the program played upon start ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_PLAY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_PLAY_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Program - Radio ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_RADIO {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_RADIO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Preselected radio stations ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_RADIO_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_RADIO_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Program - On stop ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_STOP {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_STOP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Selection of the program played upon stop ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_ON_STOP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_ON_STOP_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Program parameter ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_PARAMETER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_PARAMETER_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Treble ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_TREBLES {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_TREBLES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Program - Volume ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_PROGRAM_VOLUME {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_PROGRAM_VOLUME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Sub-zone ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_SUB_ZONE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_SUB_ZONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die This zone is a sub-zone and cannot be selected as main zone ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_SUB_ZONE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_SUB_ZONE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Resume radio streaming timeout (s) ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_TIMEOUT_RESUME_RADIO_STREAMING {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_TIMEOUT_RESUME_RADIO_STREAMING", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die The timeout to resume the radio streaming from file, in seconds, if the radio is not available for playback. ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_TIMEOUT_RESUME_RADIO_STREAMING_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_TIMEOUT_RESUME_RADIO_STREAMING_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Upload sounds ähnelt.
        /// </summary>
        public static string CONFIG_MEDIATUBE_UPLOAD_SOUNDS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIATUBE_UPLOAD_SOUNDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Memo ähnelt.
        /// </summary>
        public static string CONFIG_MEMO {
            get {
                return ResourceManager.GetString("CONFIG_MEMO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Delete ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_BUTTON_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_BUTTON_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Configuration ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_CONFIG {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_CONFIG", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die 
        /////Are you want to delete the set memo list?
        ///ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Memo ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_CREATE_MEMO {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_CREATE_MEMO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Create ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_CREATE_NEW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Memo with id &apos;{0}&apos; already exists ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_MSG_ERR_MEMO_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_MSG_ERR_MEMO_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die New memo ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_NEW_MEMO {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_NEW_MEMO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die value ähnelt.
        /// </summary>
        public static string CONFIG_MEMO_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_MEMO_VALUE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Message channels ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGE_ENTRY_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGE_ENTRY_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Add allowed local user ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_ADD_LOCAL_RECEPIENT {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_ADD_LOCAL_RECEPIENT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Add recipient ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_ADD_RECEPIENT {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_ADD_RECEPIENT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die User already exists in receiver list ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_ALERT_CANNOT_ADD {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_ALERT_CANNOT_ADD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Are you sure you want to delete this allowed receiver entry ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Delete recipient ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_DELETE_RECIPIENT {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_DELETE_RECIPIENT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Are you sure you want to delete this recipient list ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_DELETE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_DELETE_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Edit group ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_EDIT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Edit recipient ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_EDIT_RECIPIENT {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_EDIT_RECIPIENT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Edit recipient list ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_EDIT_RECIPIENT_POPUP {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_EDIT_RECIPIENT_POPUP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Are you sure, you want to delete the selected entry? ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_ENTRY_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_ENTRY_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die New entry ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_ENTRY_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_ENTRY_NEW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die New recipient ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_NEW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Enter a new phone number ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_NEW_RECIEVER {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_NEW_RECIEVER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die recipient ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_RECIPIENT {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_RECIPIENT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Local ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_TYPE_LOCAL {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_TYPE_LOCAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Mail ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_TYPE_MAIL {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_TYPE_MAIL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die SMS ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_GROUP_TYPE_SMS {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_GROUP_TYPE_SMS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Please choose a local channel for the receiver. ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGEING_MSG_CHOOSE_LOCAL_CHANNEL {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGEING_MSG_CHOOSE_LOCAL_CHANNEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Select the actions from alarm-information analysis that is to show the message-system ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_ACTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_ACTION_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Show on Alarm ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_ACTION_ON_ALARM {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_ACTION_ON_ALARM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Show on Alert ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_ACTION_ON_ALERT {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_ACTION_ON_ALERT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Show on Info ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_ACTION_ON_INFO {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_ACTION_ON_INFO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Show on Both ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_ACTION_ON_NOTIFICATION {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_ACTION_ON_NOTIFICATION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Show on SMS recieved ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_ACTION_ON_SMS_RECIEVED {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_ACTION_ON_SMS_RECIEVED", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Channel local hint ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_CHANNEL_LOCAL {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_CHANNEL_LOCAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Channel SMS hint ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_CHANNEL_SMS {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_CHANNEL_SMS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Local ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_TAB_LOCAL {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_TAB_LOCAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die SMS ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_TAB_SMS {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_TAB_SMS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Message system ähnelt.
        /// </summary>
        public static string CONFIG_MESSAGESYSTEM_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_MESSAGESYSTEM_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Measurements ähnelt.
        /// </summary>
        public static string CONFIG_MESSURMENTS {
            get {
                return ResourceManager.GetString("CONFIG_MESSURMENTS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Add new trigger ähnelt.
        /// </summary>
        public static string CONFIG_METEO_ADD_NEW_TRIGGER {
            get {
                return ResourceManager.GetString("CONFIG_METEO_ADD_NEW_TRIGGER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Average ähnelt.
        /// </summary>
        public static string CONFIG_METEO_AVR {
            get {
                return ResourceManager.GetString("CONFIG_METEO_AVR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Basic settings ähnelt.
        /// </summary>
        public static string CONFIG_METEO_BASIC_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_METEO_BASIC_SETTINGS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Block time ähnelt.
        /// </summary>
        public static string CONFIG_METEO_BLOCK_TIME {
            get {
                return ResourceManager.GetString("CONFIG_METEO_BLOCK_TIME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die This locks the measurement values for this period toward reset ähnelt.
        /// </summary>
        public static string CONFIG_METEO_BLOCK_TIME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_BLOCK_TIME_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Data ähnelt.
        /// </summary>
        public static string CONFIG_METEO_BUTTON_SHOW_DATA {
            get {
                return ResourceManager.GetString("CONFIG_METEO_BUTTON_SHOW_DATA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die TRIGGER PROGRAMMING ähnelt.
        /// </summary>
        public static string CONFIG_METEO_BUTTON_TRIGGER_PROGRAMMING {
            get {
                return ResourceManager.GetString("CONFIG_METEO_BUTTON_TRIGGER_PROGRAMMING", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Number max. 255 ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CHOICE_1BYTE_NUMBER {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CHOICE_1BYTE_NUMBER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Number max. 65535 ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CHOICE_2BYTE_NUMBER {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CHOICE_2BYTE_NUMBER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Number max. 4.3B ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CHOICE_4BYTE_NUMBER {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CHOICE_4BYTE_NUMBER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Binary input (physical) ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CHOICE_INPUT {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CHOICE_INPUT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Percentage 0.00..100.00% ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CHOICE_PERCENTAGE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CHOICE_PERCENTAGE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Up/down (virtual) ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CHOICE_UP_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CHOICE_UP_DOWN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Correction factor ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CORRECTION_FACTOR {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CORRECTION_FACTOR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Factor of the function value * Factor + Offset. ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CORRECTION_FACTOR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CORRECTION_FACTOR_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Correction offset ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CORRECTION_OFFSET {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CORRECTION_OFFSET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Offset to the function value * Factor + Offset. ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CORRECTION_OFFSET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CORRECTION_OFFSET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Correction rule ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CORRECTION_RULE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CORRECTION_RULE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Choosing the arithmetic function value * Factor + Offset. ähnelt.
        /// </summary>
        public static string CONFIG_METEO_CORRECTION_RULE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_CORRECTION_RULE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die This function allows you to filter the data points for the provision.Filter the Recording Column displayed are stored in the device.Filter the server column to the application server sent ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DATA_FILTER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DATA_FILTER_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Data storage format ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DATA_STORAGE_FORMAT {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DATA_STORAGE_FORMAT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Changing the config will delete all meteo-data. 
        ///
        ///Are you sure you want to change the config? ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DATA_STORAGE_FORMAT_MSG_CHANGE_CONFIRM {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DATA_STORAGE_FORMAT_MSG_CHANGE_CONFIRM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Version 1.0 ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DATA_STORAGE_FORMAT_V10_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DATA_STORAGE_FORMAT_V10_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Data type ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DATA_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DATA_TYPE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Delay time ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DELAY_TIME {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DELAY_TIME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die This allows the system to set the value is not recorded for this time span ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DELAY_TIME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DELAY_TIME_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Delete recordings ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DELETE_RECORDINGS {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DELETE_RECORDINGS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die In which time range is to be deleted in this data recording first ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DELETE_RECORDINGS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DELETE_RECORDINGS_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die This functions stores the measurements in form of bullet points to the selected property ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DESCRIPTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DESCRIPTION_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die After activation the calculated values are displayed automatically (But one speed value is allowed). ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DISPLAY_AUTOMATIC_VALUES_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DISPLAY_AUTOMATIC_VALUES_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Automatically display calculated values ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DISPLAY_AUTOMATIC_VALUES_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DISPLAY_AUTOMATIC_VALUES_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine Zeichenfolge, die Display data ähnelt.
        /// </summary>
        public static string CONFIG_METEO_DISPLAY_DATA {
            get {
                return ResourceManager.GetString("CONFIG_METEO_DISPLAY_DATA", resourceCulture);
            }
        }
    }
}
