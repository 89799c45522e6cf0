namespace Resources {
    /// <summary>
    ///   Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    /// </summary>
    // Diese Klasse wurde von der StronglyTypedResourceBuilder automatisch generiert
    // -Klasse über ein Tool wie ResGen oder Visual Studio automatisch generiert.
    // Um einen Member hinzuzufügen oder zu entfernen, bearbeiten Sie die .ResX-Datei und führen Sie dann ResGen
    // mit der /str-Option erneut aus, oder Sie erstellen Ihr VS-Projekt neu.
    public partial class Resource {
        
        public static string CONFIG_VISU_DISPLAY_BUTTON_INVISIBLE {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_BUTTON_INVISIBLE", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_BUTTON_VISIBLE {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_BUTTON_VISIBLE", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_IN_ATTENDSIM {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_IN_ATTENDSIM", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_IN_GROUPS {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_IN_GROUPS", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_IN_SCENES {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_IN_SCENES", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_MOBILE {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_MOBILE", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_MOBILE_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_MOBILE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_PHONE {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_PHONE", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_DISPLAY_PHONE_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_DISPLAY_PHONE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_GROUPING {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_GROUPING", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_GROUPING_ITEM_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_GROUPING_ITEM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_GROUPING_SMARTICON_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_GROUPING_SMARTICON_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_LOCKSMARTICON {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_LOCKSMARTICON", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_LOCKSMARTICON_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_LOCKSMARTICON_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_ONLY_SIMPLE_VIEW {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_ONLY_SIMPLE_VIEW", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_POSITION_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_POSITION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_POSITION_GROUP {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_POSITION_GROUP", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_POSITION_X {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_POSITION_X", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_POSITION_Y {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_POSITION_Y", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SETTINGS {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SETTINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SINGLE_CLICK_ACTION {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SINGLE_CLICK_ACTION", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SINGLE_CLICK_ACTION_DEFAULT_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SINGLE_CLICK_ACTION_DEFAULT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SINGLE_CLICK_ACTION_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SINGLE_CLICK_ACTION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SINGLE_CLICK_DEFAULT_ACTION {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SINGLE_CLICK_DEFAULT_ACTION", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SINGLE_CLICK_USE_DEFAULT_ACTION_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SINGLE_CLICK_USE_DEFAULT_ACTION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SIZE {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SIZE", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SIZE_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SIZE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SMART_ICON {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SMART_ICON", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SMART_ICON_INFO {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SMART_ICON_INFO", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_SORTING_INDEX {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_SORTING_INDEX", resourceCulture);
            }
        }
        
        public static string CONFIG_VISU_WIDTH {
            get
            {
                return ResourceManager.GetString("CONFIG_VISU_WIDTH", resourceCulture);
            }
        }
        
        public static string CONFIG_VISUALISATION_TAB {
            get
            {
                return ResourceManager.GetString("CONFIG_VISUALISATION_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_VOLUME {
            get
            {
                return ResourceManager.GetString("CONFIG_VOLUME", resourceCulture);
            }
        }
        
        public static string CONFIG_WAKEUP_MSG_ERROR_ALARM_CLOCK_CANNOT_BE_DELETED {
            get
            {
                return ResourceManager.GetString("CONFIG_WAKEUP_MSG_ERROR_ALARM_CLOCK_CANNOT_BE_DELETED", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WIND {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WIND", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WIND_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WIND_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDACTIVATED {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDACTIVATED", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDDELAYTIME {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDDELAYTIME", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDDELAYTIME_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDDELAYTIME_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDGUSTLIMIT {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDGUSTLIMIT", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDGUSTLIMIT_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDGUSTLIMIT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDLIMIT {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDLIMIT", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDLIMIT_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDLIMIT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDLOCKINGTIME {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDLOCKINGTIME", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDLOCKINGTIME_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDLOCKINGTIME_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDMETEOLINK {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDMETEOLINK", resourceCulture);
            }
        }
        
        public static string CONFIG_WEATHER_WINDSPEEDMETEOLINK_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WEATHER_WINDSPEEDMETEOLINK_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WEB {
            get
            {
                return ResourceManager.GetString("CONFIG_WEB", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_AKTIVE_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_AKTIVE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_AKTIVE_TITLE_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_AKTIVE_TITLE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_BUZZER_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_BUZZER_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DEVICE_COLD_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DEVICE_COLD_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DOOR_CLOSE_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DOOR_CLOSE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DOOR_OPEN_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DOOR_OPEN_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FAILURE_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FAILURE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FAILURE_TITLE_DESC {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FAILURE_TITLE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FINISH_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FINISH_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_ILLUMINATION_OFF_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_ILLUMINATION_OFF_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_ILLUMINATION_ON_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_ILLUMINATION_ON_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_PAUSE_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_PAUSE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_RESUME_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_RESUME_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_START_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_START_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_STOP_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_STOP_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WHITEWARE_PROGRAM_ACTION_ON_WATER_TANK_EMPTY_TITLE {
            get
            {
                return ResourceManager.GetString("CONFIG_WHITEWARE_PROGRAM_ACTION_ON_WATER_TANK_EMPTY_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_WIDTH {
            get
            {
                return ResourceManager.GetString("CONFIG_WIDTH", resourceCulture);
            }
        }
        
        public static string CONFIG_Z_INDEX {
            get
            {
                return ResourceManager.GetString("CONFIG_Z_INDEX", resourceCulture);
            }
        }
        
        public static string CONFIG_ZERO_CONFIG_BULK_INSERT_NEW_BUILDING_SECTION {
            get
            {
                return ResourceManager.GetString("CONFIG_ZERO_CONFIG_BULK_INSERT_NEW_BUILDING_SECTION", resourceCulture);
            }
        }
        
        public static string CONFIG_ZERO_CONFIG_BULK_MSG_SUCCESS_BUILDING_SECTION_CREATED {
            get
            {
                return ResourceManager.GetString("CONFIG_ZERO_CONFIG_BULK_MSG_SUCCESS_BUILDING_SECTION_CREATED", resourceCulture);
            }
        }
        
        public static string CONFIG_ZERO_CONFIG_CREATE_DEVICE {
            get
            {
                return ResourceManager.GetString("CONFIG_ZERO_CONFIG_CREATE_DEVICE", resourceCulture);
            }
        }
        
        public static string CONFIG_ZIP_FILE {
            get
            {
                return ResourceManager.GetString("CONFIG_ZIP_FILE", resourceCulture);
            }
        }
        
        public static string CONFIGURATION {
            get
            {
                return ResourceManager.GetString("CONFIGURATION", resourceCulture);
            }
        }
        
        public static string CONFIGURE {
            get
            {
                return ResourceManager.GetString("CONFIGURE", resourceCulture);
            }
        }
        
        public static string CONFING_SHARING_CONFIGURE {
            get
            {
                return ResourceManager.GetString("CONFING_SHARING_CONFIGURE", resourceCulture);
            }
        }
        
        public static string CONFING_SHARING_CONFIGURE_DESC {
            get
            {
                return ResourceManager.GetString("CONFING_SHARING_CONFIGURE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIRM_DELETE {
            get
            {
                return ResourceManager.GetString("CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIRM_UNDO_DELETE {
            get
            {
                return ResourceManager.GetString("CONFIRM_UNDO_DELETE", resourceCulture);
            }
        }
        
        public static string CONGIF_PROCESSOR_MSG_ERR_HOUSEBASEMANAGER_NOT_RUNNING {
            get
            {
                return ResourceManager.GetString("CONGIF_PROCESSOR_MSG_ERR_HOUSEBASEMANAGER_NOT_RUNNING", resourceCulture);
            }
        }
        
        public static string CONIFIG_PRESETS_PRESET {
            get
            {
                return ResourceManager.GetString("CONIFIG_PRESETS_PRESET", resourceCulture);
            }
        }
        
        public static string CONNECTION {
            get
            {
                return ResourceManager.GetString("CONNECTION", resourceCulture);
            }
        }
        
        public static string CONTENT {
            get
            {
                return ResourceManager.GetString("CONTENT", resourceCulture);
            }
        }
        
        public static string COPY {
            get
            {
                return ResourceManager.GetString("COPY", resourceCulture);
            }
        }
        
        public static string COPY_FROM {
            get
            {
                return ResourceManager.GetString("COPY_FROM", resourceCulture);
            }
        }
        
        public static string COUNTRY_AFGHANISTAN {
            get
            {
                return ResourceManager.GetString("COUNTRY_AFGHANISTAN", resourceCulture);
            }
        }
        
        public static string COUNTRY_ALBANIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ALBANIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ALGERIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ALGERIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_AMERICAN_SAMOA {
            get
            {
                return ResourceManager.GetString("COUNTRY_AMERICAN_SAMOA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ANDORRA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ANDORRA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ANGOLA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ANGOLA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ANGUILLA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ANGUILLA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ANTARTICA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ANTARTICA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ANTIGUA_AND_BARBUDA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ANTIGUA_AND_BARBUDA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ARGENTINA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ARGENTINA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ARMENIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ARMENIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ARUBA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ARUBA", resourceCulture);
            }
        }
        
        public static string COUNTRY_AUSTRALIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_AUSTRALIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_AUSTRIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_AUSTRIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_AZERBAIJAN {
            get
            {
                return ResourceManager.GetString("COUNTRY_AZERBAIJAN", resourceCulture);
            }
        }
        
        public static string COUNTRY_BAHRAIN {
            get
            {
                return ResourceManager.GetString("COUNTRY_BAHRAIN", resourceCulture);
            }
        }
        
        public static string COUNTRY_BANGLADESH {
            get
            {
                return ResourceManager.GetString("COUNTRY_BANGLADESH", resourceCulture);
            }
        }
        
        public static string COUNTRY_BARBADOS {
            get
            {
                return ResourceManager.GetString("COUNTRY_BARBADOS", resourceCulture);
            }
        }
        
        public static string COUNTRY_BARZIL {
            get
            {
                return ResourceManager.GetString("COUNTRY_BARZIL", resourceCulture);
            }
        }
        
        public static string COUNTRY_BELARUS {
            get
            {
                return ResourceManager.GetString("COUNTRY_BELARUS", resourceCulture);
            }
        }
        
        public static string COUNTRY_BELGIUM {
            get
            {
                return ResourceManager.GetString("COUNTRY_BELGIUM", resourceCulture);
            }
        }
        
        public static string COUNTRY_BELIZE {
            get
            {
                return ResourceManager.GetString("COUNTRY_BELIZE", resourceCulture);
            }
        }
        
        public static string COUNTRY_BENIN {
            get
            {
                return ResourceManager.GetString("COUNTRY_BENIN", resourceCulture);
            }
        }
        
        public static string COUNTRY_BERMUDA {
            get
            {
                return ResourceManager.GetString("COUNTRY_BERMUDA", resourceCulture);
            }
        }
        
        public static string COUNTRY_BHUTAN {
            get
            {
                return ResourceManager.GetString("COUNTRY_BHUTAN", resourceCulture);
            }
        }
        
        public static string COUNTRY_BOLIVIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_BOLIVIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_BOSNIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_BOSNIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_BOSNIA_AND_HERZEGOVINA {
            get
            {
                return ResourceManager.GetString("COUNTRY_BOSNIA_AND_HERZEGOVINA", resourceCulture);
            }
        }
        
        public static string COUNTRY_BOTSWANA {
            get
            {
                return ResourceManager.GetString("COUNTRY_BOTSWANA", resourceCulture);
            }
        }
        
        public static string COUNTRY_BOUVET_ISLAND {
            get
            {
                return ResourceManager.GetString("COUNTRY_BOUVET_ISLAND", resourceCulture);
            }
        }
        
        public static string COUNTRY_BRITISH_INDIAN_OCEAN_TERRITORY {
            get
            {
                return ResourceManager.GetString("COUNTRY_BRITISH_INDIAN_OCEAN_TERRITORY", resourceCulture);
            }
        }
        
        public static string COUNTRY_BRITISH_VIRGIN_ISLANDS {
            get
            {
                return ResourceManager.GetString("COUNTRY_BRITISH_VIRGIN_ISLANDS", resourceCulture);
            }
        }
        
        public static string COUNTRY_BRUNEI {
            get
            {
                return ResourceManager.GetString("COUNTRY_BRUNEI", resourceCulture);
            }
        }
        
        public static string COUNTRY_BULGARIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_BULGARIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_BURIKA_FASO {
            get
            {
                return ResourceManager.GetString("COUNTRY_BURIKA_FASO", resourceCulture);
            }
        }
        
        public static string COUNTRY_BURUNDI {
            get
            {
                return ResourceManager.GetString("COUNTRY_BURUNDI", resourceCulture);
            }
        }
        
        public static string COUNTRY_CAMBODIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_CAMBODIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_CAMEROON {
            get
            {
                return ResourceManager.GetString("COUNTRY_CAMEROON", resourceCulture);
            }
        }
        
        public static string COUNTRY_CANADA {
            get
            {
                return ResourceManager.GetString("COUNTRY_CANADA", resourceCulture);
            }
        }
        
        public static string COUNTRY_CAPE_VERDE {
            get
            {
                return ResourceManager.GetString("COUNTRY_CAPE_VERDE", resourceCulture);
            }
        }
        
        public static string COUNTRY_CAYMAN_ISLANDS {
            get
            {
                return ResourceManager.GetString("COUNTRY_CAYMAN_ISLANDS", resourceCulture);
            }
        }
        
        public static string COUNTRY_CENTRAL_AFRICAN_REPUBLIC {
            get
            {
                return ResourceManager.GetString("COUNTRY_CENTRAL_AFRICAN_REPUBLIC", resourceCulture);
            }
        }
        
        public static string COUNTRY_CHAD {
            get
            {
                return ResourceManager.GetString("COUNTRY_CHAD", resourceCulture);
            }
        }
        
        public static string COUNTRY_CHILE {
            get
            {
                return ResourceManager.GetString("COUNTRY_CHILE", resourceCulture);
            }
        }
        
        public static string COUNTRY_CHINA {
            get
            {
                return ResourceManager.GetString("COUNTRY_CHINA", resourceCulture);
            }
        }
        
        public static string COUNTRY_CHRISTMAS_ISLAND {
            get
            {
                return ResourceManager.GetString("COUNTRY_CHRISTMAS_ISLAND", resourceCulture);
            }
        }
        
        public static string COUNTRY_COLOMBIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_COLOMBIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_COMOROS {
            get
            {
                return ResourceManager.GetString("COUNTRY_COMOROS", resourceCulture);
            }
        }
        
        public static string COUNTRY_CONGO {
            get
            {
                return ResourceManager.GetString("COUNTRY_CONGO", resourceCulture);
            }
        }
        
        public static string COUNTRY_COOK_ISLANDS {
            get
            {
                return ResourceManager.GetString("COUNTRY_COOK_ISLANDS", resourceCulture);
            }
        }
        
        public static string COUNTRY_COSOS_KEELING_ISLANDS {
            get
            {
                return ResourceManager.GetString("COUNTRY_COSOS_KEELING_ISLANDS", resourceCulture);
            }
        }
        
        public static string COUNTRY_COSTA_RICA {
            get
            {
                return ResourceManager.GetString("COUNTRY_COSTA_RICA", resourceCulture);
            }
        }
        
        public static string COUNTRY_COTE_DVOIRE {
            get
            {
                return ResourceManager.GetString("COUNTRY_COTE_DVOIRE", resourceCulture);
            }
        }
        
        public static string COUNTRY_CROATIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_CROATIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_CUBA {
            get
            {
                return ResourceManager.GetString("COUNTRY_CUBA", resourceCulture);
            }
        }
        
        public static string COUNTRY_CYPRUS {
            get
            {
                return ResourceManager.GetString("COUNTRY_CYPRUS", resourceCulture);
            }
        }
        
        public static string COUNTRY_CZECH_REPUBLIC {
            get
            {
                return ResourceManager.GetString("COUNTRY_CZECH_REPUBLIC", resourceCulture);
            }
        }
        
        public static string COUNTRY_DEMOCRATIC_REPUBLIC_OF_THE_CONGO {
            get
            {
                return ResourceManager.GetString("COUNTRY_DEMOCRATIC_REPUBLIC_OF_THE_CONGO", resourceCulture);
            }
        }
        
        public static string COUNTRY_DENMARK {
            get
            {
                return ResourceManager.GetString("COUNTRY_DENMARK", resourceCulture);
            }
        }
        
        public static string COUNTRY_DJIBOUTI {
            get
            {
                return ResourceManager.GetString("COUNTRY_DJIBOUTI", resourceCulture);
            }
        }
        
        public static string COUNTRY_DOMINICA {
            get
            {
                return ResourceManager.GetString("COUNTRY_DOMINICA", resourceCulture);
            }
        }
        
        public static string COUNTRY_DOMINICAN_REPUBLIC {
            get
            {
                return ResourceManager.GetString("COUNTRY_DOMINICAN_REPUBLIC", resourceCulture);
            }
        }
        
        public static string COUNTRY_EAST_TIMOR {
            get
            {
                return ResourceManager.GetString("COUNTRY_EAST_TIMOR", resourceCulture);
            }
        }
        
        public static string COUNTRY_ECUADOR {
            get
            {
                return ResourceManager.GetString("COUNTRY_ECUADOR", resourceCulture);
            }
        }
        
        public static string COUNTRY_EGYPT {
            get
            {
                return ResourceManager.GetString("COUNTRY_EGYPT", resourceCulture);
            }
        }
        
        public static string COUNTRY_EL_SALVADOR {
            get
            {
                return ResourceManager.GetString("COUNTRY_EL_SALVADOR", resourceCulture);
            }
        }
        
        public static string COUNTRY_EQUATORIAL_GUINEA {
            get
            {
                return ResourceManager.GetString("COUNTRY_EQUATORIAL_GUINEA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ERITREA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ERITREA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ESTONIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ESTONIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_ETHIOPIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_ETHIOPIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_FAEROE_ISLANDS {
            get
            {
                return ResourceManager.GetString("COUNTRY_FAEROE_ISLANDS", resourceCulture);
            }
        }
        
        public static string COUNTRY_FALKLAND_ISLANDS {
            get
            {
                return ResourceManager.GetString("COUNTRY_FALKLAND_ISLANDS", resourceCulture);
            }
        }
        
        public static string COUNTRY_FAROE_ISLANDS {
            get
            {
                return ResourceManager.GetString("COUNTRY_FAROE_ISLANDS", resourceCulture);
            }
        }
        
        public static string COUNTRY_FIJI {
            get
            {
                return ResourceManager.GetString("COUNTRY_FIJI", resourceCulture);
            }
        }
        
        public static string COUNTRY_FINLAND {
            get
            {
                return ResourceManager.GetString("COUNTRY_FINLAND", resourceCulture);
            }
        }
        
        public static string COUNTRY_FORMER_YUGOSLAV_REPUBLIC_OF_MACEDONIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_FORMER_YUGOSLAV_REPUBLIC_OF_MACEDONIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_FRANCE {
            get
            {
                return ResourceManager.GetString("COUNTRY_FRANCE", resourceCulture);
            }
        }
        
        public static string COUNTRY_FRENCH_GUIANA {
            get
            {
                return ResourceManager.GetString("COUNTRY_FRENCH_GUIANA", resourceCulture);
            }
        }
        
        public static string COUNTRY_FRENCH_POLYNESIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_FRENCH_POLYNESIA", resourceCulture);
            }
        }
        
        public static string COUNTRY_FRENCH_SOUTHERN_TERRITORES {
            get
            {
                return ResourceManager.GetString("COUNTRY_FRENCH_SOUTHERN_TERRITORES", resourceCulture);
            }
        }
        
        public static string COUNTRY_GABON {
            get
            {
                return ResourceManager.GetString("COUNTRY_GABON", resourceCulture);
            }
        }
        
        public static string COUNTRY_GEORGIA {
            get
            {
                return ResourceManager.GetString("COUNTRY_GEORGIA", resourceCulture);
            }
        }
    }
}
