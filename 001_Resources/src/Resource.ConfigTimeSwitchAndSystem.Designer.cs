namespace Resources {
    
    
    /// <summary>
    ///   Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    /// </summary>
    // Diese Klasse wurde von der StronglyTypedResourceBuilder automatisch generiert
    // -Klasse über ein Tool wie ResGen oder Visual Studio automatisch generiert.
    // Um Änderungen hinzuzufügen oder zu entfernen, bearbeiten Sie die .ResX-Datei und führen Sie dann ResGen
    // mit der /str-Option erneut aus, oder Sie erstellen Ihr VS-Projekt neu.
    public partial class Resource {
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Na klar  ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Beim Drücken ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_PRESS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_PRESS_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Beim Loslassen ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_RELEASE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_RELEASE_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Rechtsklick ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_RIGHTCLICK_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_RIGHTCLICK_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei kurzem Loslassen ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SHORT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SHORT_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe unten-links ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTOLEFT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTOLEFT_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe unten-rechts ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTORIGHT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTORIGHT_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe links-unten ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOBOTTOM_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOBOTTOM_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe links-oben ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOTOP_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOTOP_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe rechts-unten ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOBOTTOM_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOBOTTOM_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe rechts-oben ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOTOP_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOTOP_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe oben-links ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTOLEFT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTOLEFT_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Swipe oben-rechts ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTORIGHT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTORIGHT_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bei Verknüpfung ausführen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_PROGRAM_ACTION_ON_SWITCH_PRESSED_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_PROGRAM_ACTION_ON_SWITCH_PRESSED_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Minimale Verzögerung beim Loslassen des Knopfs, bevor der Wechselvorgang abgeschlossen ist (verhindern ungewollten Wechsels bei ungenauem Loslassen) ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_SENSIBILITY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_SENSIBILITY_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Sensibilität der Bewegungserkennung ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_SENSIBILITY_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_SENSIBILITY_TEXT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Sofortig auf AN oder AUS ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_SWITCH_MODE_IMMEDIATELY {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_SWITCH_MODE_IMMEDIATELY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Wechsel nach Loslassen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_SWITCH_MODE_WHEN_RELEASE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_SWITCH_MODE_WHEN_RELEASE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Touch-Modus ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_TOUCH_MODE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_TOUCH_MODE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Kombiniert ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_TOUCH_MODE_CHOICE_COMBO_MODE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_TOUCH_MODE_CHOICE_COMBO_MODE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Normal ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_TOUCH_MODE_CHOICE_NORMAL {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_TOUCH_MODE_CHOICE_NORMAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Touch-Modus ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_TOUCH_MODE_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_TOUCH_MODE_TEXT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Legt fest in welchem Modus die Steuerung des Oblerio-Schalters durch die Oblerio-Settings (Settings6/7) erfolgen soll:
        ///
        ///Direkt = Schalter wird direkt den jeweiligen Zuständen in den Settings (z. Bsp. An, Ab, Dimmwert) entsprechend gesetzt. (Klassiche Dose)
        ///Wipp = Schalter wird mit dem jeweiligen Settings-Farben (z. Bsp. An=Weiss, Ab=Rot, Dimm=Gelb) ausgesendet. (Klassischer Wipp-Schalter).
        ///
        ///Wird dieser Schalter nicht gesetzt, erfolgt die Steuerung in der Reihenfolge anhand der Hardware-Konstanten(Gruppen &gt; Gerätenamen enthält &quot; - &quot;),dann Direkt, dann Wipp ähnelt.
        /// [Rest der Zeichenfolge wurde abgeschnitten]&quot;; ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_OBLERIO_SWITCH_MODE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_OBLERIO_SWITCH_MODE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Oblerio-Schalter-Modus ähnelt.
        /// </summary>
        public static string CONFIG_SWITCH_OBLERIO_SWITCH_MODE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCH_OBLERIO_SWITCH_MODE_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Telefonzentrale ähnelt.
        /// </summary>
        public static string CONFIG_SWITCHBOARD_TAB {
            get {
                return ResourceManager.GetString("CONFIG_SWITCHBOARD_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Telefonzentrale ähnelt.
        /// </summary>
        public static string CONFIG_SWITCHBOARD_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SWITCHBOARD_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Web-Seite ähnelt.
        /// </summary>
        public static string CONFIG_SWITCHBOARD_URL {
            get {
                return ResourceManager.GetString("CONFIG_SWITCHBOARD_URL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die im neuen Fenster öffnen ähnelt.
        /// </summary>
        public static string CONFIG_SWITCHBOARD_URL_NEW_WINDOW {
            get {
                return ResourceManager.GetString("CONFIG_SWITCHBOARD_URL_NEW_WINDOW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die auf externen Seiten das Popup zur Anzeige der Telefonzentrale-Weboberfläche in einem neuen Fenster öffnen  ähnelt.
        /// </summary>
        public static string CONFIG_SWITCHBOARD_URL_NEW_WINDOW_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SWITCHBOARD_URL_NEW_WINDOW_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Adresse des Gebäudes  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_ADDRESS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_ADDRESS_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Lizenz prüfen  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_BUTTON_CHECK_LICENSE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_BUTTON_CHECK_LICENSE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Einstellungen übernehmen ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_BUTTON_SAVE_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_BUTTON_SAVE_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die WGS 84 ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_COORDINATES_AFTER_WGS84 {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_COORDINATES_AFTER_WGS84", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Test Lizenz aktivieren  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_DEBUG_LICENSE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_DEBUG_LICENSE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Test Lizenz Schlüssel:  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_DEBUG_LICENSE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_DEBUG_LICENSE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Test Lizenz Schlüssel  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_DEBUG_LICENSE_KEY {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_DEBUG_LICENSE_KEY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die DNS 1 ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_DNS_1 {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_DNS_1", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die DNS 2 ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_DNS_2 {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_DNS_2", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Installierte .NET-Vsersion  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_DOT_NET_VERSION {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_DOT_NET_VERSION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Email-Adresse: ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_EMAIL_ADDRESS {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_EMAIL_ADDRESS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Hardware-Fingerabdruck ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_HARDWARE_FINGERPRINT {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_HARDWARE_FINGERPRINT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Positionsdaten für den GPS-Empfänger  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_LOCATION_MAP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_LOCATION_MAP_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Debug-Infos Rightsmanager und Auswertung in dieses Log ausgeben ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_LOGDEBUGINFO_SUBTITLE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_LOGDEBUGINFO_SUBTITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Debuginfos ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_LOGDEBUGINFO_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_LOGDEBUGINFO_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Wollen Sie die Änderungen übernehmen? Ihr Browser wird sich mit neuer URL und geänderter IP-Konfiguration neu starten.  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_MSG_CONFIRM_NETWORK_CHANGES {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_MSG_CONFIRM_NETWORK_CHANGES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Version kann nicht bestimmt werden ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_MSG_ERROR_EVALUATING_SYSTEM_VERION {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_MSG_ERROR_EVALUATING_SYSTEM_VERION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Fehler bei Initialisierung der Netzwerkadapter ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_MSG_ERROR_INITIALIZING_NETWORK_ADAPTER {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_MSG_ERROR_INITIALIZING_NETWORK_ADAPTER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeit Erkennbar, aber Fehler beim Zugriff auf die RTC. ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_MSG_ERROR_READING_TIME {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_MSG_ERROR_READING_TIME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Fehler beim Setzen der neuen Zeit  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_MSG_ERROR_SETTING_TIME {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_MSG_ERROR_SETTING_TIME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Kein Zugriff auf RTC Modul aufgrund fehlender Rechte ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_MSG_ERROR_TIME_NOT_SET_DUE_TO_RIGHTS {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_MSG_ERROR_TIME_NOT_SET_DUE_TO_RIGHTS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeit gesetzt  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_MSG_TIME_SUCCESSFULY_SET {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_MSG_TIME_SUCCESSFULY_SET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Name des Systems ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_NAME {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_NAME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Name eines Systems für einen Gerätenamen im Falle des Austauschs, z. Bsp. DE_Empfang-Touch1  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_NAME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_NAME_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Breitengrad: ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_POSITION_LATITUDE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_POSITION_LATITUDE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Wird vom Kartenmodul der ZentraleApp als Kartenanzeige-Mittelpunkt verwendet  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_POSITION_LATITUDE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_POSITION_LATITUDE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Längengrad: ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_POSITION_LONGITUDE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_POSITION_LONGITUDE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Wird vom Kartenmodul  der ZentraleApp als Kartenanzeige-Mittelpunkt verwendet  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_POSITION_LONGITUDE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_POSITION_LONGITUDE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Postleitzahl  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_POSTAL_CODE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_POSTAL_CODE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zur Anzeige von aktuellem Wetter und Wetter-Vorhersage  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_POSTAL_CODE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_POSTAL_CODE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die 9999  ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_POSTAL_CODE_EXAMPLE {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_POSTAL_CODE_EXAMPLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Produktionsstand: ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_PRG {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_PRG", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Server Informationen ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_SEVER_INFORMATION {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_SEVER_INFORMATION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Version: ähnelt.
        /// </summary>
        public static string CONFIG_SYSTEM_VERSION {
            get {
                return ResourceManager.GetString("CONFIG_SYSTEM_VERSION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Audiozonen ähnelt.
        /// </summary>
        public static string CONFIG_TAB_AUDIO_ZONE {
            get {
                return ResourceManager.GetString("CONFIG_TAB_AUDIO_ZONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Einstellungen ähnelt.
        /// </summary>
        public static string CONFIG_TAB_EMPTY {
            get {
                return ResourceManager.GetString("CONFIG_TAB_EMPTY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die General ähnelt.
        /// </summary>
        public static string CONFIG_TAB_GENERAL {
            get {
                return ResourceManager.GetString("CONFIG_TAB_GENERAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die System ähnelt.
        /// </summary>
        public static string CONFIG_TAB_GENRAL_INFORMATION {
            get {
                return ResourceManager.GetString("CONFIG_TAB_GENRAL_INFORMATION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Netzwerk ähnelt.
        /// </summary>
        public static string CONFIG_TAB_NETWORK {
            get {
                return ResourceManager.GetString("CONFIG_TAB_NETWORK", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Netzwerk Konfiguration und Status ähnelt.
        /// </summary>
        public static string CONFIG_TAB_NETWORK_DESC {
            get {
                return ResourceManager.GetString("CONFIG_TAB_NETWORK_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die New ähnelt.
        /// </summary>
        public static string CONFIG_TAB_NEW {
            get {
                return ResourceManager.GetString("CONFIG_TAB_NEW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Telefonie ähnelt.
        /// </summary>
        public static string CONFIG_TEL {
            get {
                return ResourceManager.GetString("CONFIG_TEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Telefonzentrale ähnelt.
        /// </summary>
        public static string CONFIG_TELEPHONY_CENTRAL {
            get {
                return ResourceManager.GetString("CONFIG_TELEPHONY_CENTRAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Aktuell ist keine Telefonzentrale konfiguriert. ähnelt.
        /// </summary>
        public static string CONFIG_TELEPHONY_MSG_CURRENTLY_NO_SWITCHBOARD_CONFIGURED {
            get {
                return ResourceManager.GetString("CONFIG_TELEPHONY_MSG_CURRENTLY_NO_SWITCHBOARD_CONFIGURED", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Telefonzentrale über URL werwalten ähnelt.
        /// </summary>
        public static string CONFIG_TELEPHONY_PBX_MANAGER_BUTTON_OPEN_URL {
            get {
                return ResourceManager.GetString("CONFIG_TELEPHONY_PBX_MANAGER_BUTTON_OPEN_URL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Aus ähnelt.
        /// </summary>
        public static string CONFIG_TEST_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TEST_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die An ähnelt.
        /// </summary>
        public static string CONFIG_TEST_ON {
            get {
                return ResourceManager.GetString("CONFIG_TEST_ON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Text ähnelt.
        /// </summary>
        public static string CONFIG_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_TEXT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Textgr ähnelt.
        /// </summary>
        public static string CONFIG_TEXT_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_TEXT_SIZE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die TimeSwitch ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die gültig von ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_ACTIVE_DATES {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_ACTIVE_DATES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die aktive Tage ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_ACTIVE_DAYS {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_ACTIVE_DAYS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Weckrufdienst ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_ALARM {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_ALARM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Gerät ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_AUDIO_DEVICE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_AUDIO_DEVICE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die gesprochener Text ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_AUDIO_SPOKEN_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_AUDIO_SPOKEN_TEXT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeitschaltuhr  ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CALENDAR_ACTIVE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CALENDAR_ACTIVE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeitschaltuhr (immer aktiv) ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CALENDAR_ACTIVE_ALWAYS {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CALENDAR_ACTIVE_ALWAYS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeitschaltuhr (inaktiv) ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CALENDAR_INACTIVE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CALENDAR_INACTIVE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Gruppe ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CHOICE_GROUP {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CHOICE_GROUP", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Kein Eintrag ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CHOICE_NO_ENTRY {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CHOICE_NO_ENTRY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Dimmer einzeln ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CHOICE_SINGLE_DIMMER {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CHOICE_SINGLE_DIMMER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Relais einzeln ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CHOICE_SINGLE_RELAIS {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CHOICE_SINGLE_RELAIS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Jalousie einzeln ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CHOICE_SINSGLE_SHUTTER {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CHOICE_SINSGLE_SHUTTER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Tonspur ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CHOICE_TUNE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CHOICE_TUNE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Wollen Sie den Eintrag löschen? ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Wollen Sie alle Zeiteinträge löschen? ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_CONFIRM_DELETE_ALL_TIME_ENTRIES {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_CONFIRM_DELETE_ALL_TIME_ENTRIES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die ab ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_DATE_FROM {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_DATE_FROM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die bis ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_DATE_TO {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_DATE_TO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Gültigkeitsdaten unbekannt ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_DATE_UNKNOWN {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_DATE_UNKNOWN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Dimmer-Wert ÖFFNEN ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_DIMMER_VALUE_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_DIMMER_VALUE_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Dimmer-Wert SCHLIESSEN ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_DIMMER_VALUE_ON {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_DIMMER_VALUE_ON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeiteintrag bearbeiten ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_EDIT_TIME {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_EDIT_TIME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeitschaltuhr-Eintrag bearbeiten ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_EDIT_TIMESWITCH {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_EDIT_TIMESWITCH", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Erlaubt das Setzen von einmaligen oder immer wiederkehrenden Zeitaktionen: Ausschalten, einschalten, Dimmwert für Beleuchtung. Öffnen, schliessen und Items für Zwischenstellungen für Jallousien. ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_INDEX_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_INDEX_DESCRIPTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Zeitschaltuhr einrichten → ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_INDEX_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_INDEX_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Fehler beim Löschen ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_MSG_ERR_CANNOT_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_MSG_ERR_CANNOT_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Neuer Eintrag ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_NEW {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_NEW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Keine periodische Ausführung geplant ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_NEXT_TIME_UNKNOWN {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_NEXT_TIME_UNKNOWN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Programm-ausschalten ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_PROGRAM_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_PROGRAM_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Programm AN ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_PROGRAM_ON {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_PROGRAM_ON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Szene ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_SCENE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_SCENE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Lamellwert ÖFFNEN ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_SHUTTER_VALUE_BLINDS_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_SHUTTER_VALUE_BLINDS_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Lamellwert SCHLIESSEN ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_SHUTTER_VALUE_BLINDS_ON {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_SHUTTER_VALUE_BLINDS_ON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Höhenwert ÖFFNEN ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_SHUTTER_VALUE_HEIGH_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_SHUTTER_VALUE_HEIGH_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Höhenwert SCHLIESSEN ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_SHUTTER_VALUE_HEIGH_ON {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_SHUTTER_VALUE_HEIGH_ON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Sprachansage ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_SPEECH {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_SPEECH", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Schaltzeiten ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIME_MODE {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIME_MODE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Ausschaltzeit ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIME_MODE_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIME_MODE_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Einschaltzeit ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIME_MODE_ON {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIME_MODE_ON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Ein- und  Ausschaltzeit ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIME_MODE_ON_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIME_MODE_ON_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Einschaltzeit ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIME_ON {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIME_ON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die anzuschaltende Geräte ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIMES {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIMES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die anzuschaltende Geräte ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIMES_OFF {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIMES_OFF", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die TimeSwitch ähnelt.
        /// </summary>
        public static string CONFIG_TIMESWITCH_TIMESWITCH_ENTRY {
            get {
                return ResourceManager.GetString("CONFIG_TIMESWITCH_TIMESWITCH_ENTRY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Einmaliger Fingerabdruckleser ähnelt.
        /// </summary>
        public static string CONFIG_TOKEN_OPTION_FINGER_ONE_TIME {
            get {
                return ResourceManager.GetString("CONFIG_TOKEN_OPTION_FINGER_ONE_TIME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Dreimaliger Fingerabdruckleser ähnelt.
        /// </summary>
        public static string CONFIG_TOKEN_OPTION_FINGER_THREE_TIME {
            get {
                return ResourceManager.GetString("CONFIG_TOKEN_OPTION_FINGER_THREE_TIME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die RFID Leser ähnelt.
        /// </summary>
        public static string CONFIG_TOKEN_OPTION_RFID {
            get {
                return ResourceManager.GetString("CONFIG_TOKEN_OPTION_RFID", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Ort ähnelt.
        /// </summary>
        public static string CONFIG_TOWN {
            get {
                return ResourceManager.GetString("CONFIG_TOWN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Sekunde ähnelt.
        /// </summary>
        public static string CONFIG_UNIT_SECOND {
            get {
                return ResourceManager.GetString("CONFIG_UNIT_SECOND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Sekunden ähnelt.
        /// </summary>
        public static string CONFIG_UNIT_SECONDS {
            get {
                return ResourceManager.GetString("CONFIG_UNIT_SECONDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Kaufen ähnelt.
        /// </summary>
        public static string CONFIG_UNLICENED_BUTTON_BUY_NOW {
            get {
                return ResourceManager.GetString("CONFIG_UNLICENED_BUTTON_BUY_NOW", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Kaufen ähnelt.
        /// </summary>
        public static string CONFIG_UNLICENED_BUTTON_BUY_NOW_SERVER {
            get {
                return ResourceManager.GetString("CONFIG_UNLICENED_BUTTON_BUY_NOW_SERVER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die ANZEIGE ALARMZEIT BEARBEITEN oder EINGABE ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_ALARM_CLOCK {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_ALARM_CLOCK", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Nach dem RESET und fehlender Zuweisung wird immer die ASSISTANCE als Ausgabe angezeigt. Typischerweise nutzbar als Tischrechner-Ersatz oder für Zugriff auf 1-Wire-, RS485-, LAN- oder Oblerio-Module-Meldungen, die Sie an diese Adresse senden können. ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_ASSISTANT_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_ASSISTANT_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die ANZEIGE ASSISTANT oder EINGABE ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_ASSISTANT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_ASSISTANT_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Nach RESET und keiner Berechtigung werden die Seiten direkt nach der Startseite angezeigt. ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_AUDIO_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_AUDIO_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die ANZEIGE AUDIO oder EINGABE ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_AUDIO_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_AUDIO_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die EINGABE BUILDING SECTION ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_BUILDING_SECTION_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_BUILDING_SECTION_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Bleibt ohne Berechtigung immer inaktiv ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_CALENDAR_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CALENDAR_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die 4 ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_CALENDAR_TAB {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CALENDAR_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die ANZEIGE  KALENDARTAB oder EINGABE ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_CALENDAR_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CALENDAR_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   Sucht eine lokalisierte Zeichenfolge, die Nach RESET bleibt Kameratab ohne Berechtigung inaktiv ähnelt.
        /// </summary>
        public static string CONFIG_USER_LEVEL_CAMERA_RIGHTS_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_USER_LEVEL_CAMERA_RIGHTS_RESET_DESC", resourceCulture);
            }
        }
    }
}
