namespace Resources {
    using System;
    
    
    public partial class Resource {
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Autoriser l&apos;affichage de la console jusqu&apos;à une consommation maximale de {0} % du processeur 
        ///.
        /// </summary>
        public static string CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_MAX_CPU {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_MAX_CPU", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Autoriser l&apos;affichage de la console jusqu&apos;à une consommation mémoire maximale de {0} MB .
        /// </summary>
        public static string CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_MAX_MEMORY {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_MAX_MEMORY", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Autoriser l&apos;affichage de la console le :.
        /// </summary>
        public static string CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_O_CLOCK {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_O_CLOCK", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Panel X settings.
        /// </summary>
        public static string CONFIG_PANEL_PANEL_X_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PANEL_X_SETTINGS", resourceCulture);
            }
        }
        
		public static string CONFIG_PANEL_PDA {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PDA", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Preload content.
        /// </summary>
        public static string CONFIG_PANEL_PRELOAD_CONTENT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PRELOAD_CONTENT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Blueprints.
        /// </summary>
        public static string CONFIG_PANEL_PRELOAD_CONTENT_CHOICE_BLUEPRINTS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PRELOAD_CONTENT_CHOICE_BLUEPRINTS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Chose the content to preload.
        /// </summary>
        public static string CONFIG_PANEL_PRELOAD_CONTENT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PRELOAD_CONTENT_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Pressed.
        /// </summary>
        public static string CONFIG_PANEL_PRESSED {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_PRESSED", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Refresh.
        /// </summary>
        public static string CONFIG_PANEL_REFRESH {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_REFRESH", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à This time.
        /// </summary>
        public static string CONFIG_PANEL_REFRESH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_REFRESH_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Second.
        /// </summary>
        public static string CONFIG_PANEL_REFRESH_SECOND_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_REFRESH_SECOND_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Scrollable.
        /// </summary>
        public static string CONFIG_PANEL_SCROLLABLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SCROLLABLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Scrollbar color.
        /// </summary>
        public static string CONFIG_PANEL_SCROLLBAR_COLOR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SCROLLBAR_COLOR", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Scrolling with arrow buttons.
        /// </summary>
        public static string CONFIG_PANEL_SCROLLING_WITH_BUTTONS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SCROLLING_WITH_BUTTONS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Check if you want to scroll the panel content with up and down arrow buttons.
        /// </summary>
        public static string CONFIG_PANEL_SCROLLING_WITH_BUTTONS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SCROLLING_WITH_BUTTONS_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à You are currently logged in as .
        /// </summary>
        public static string CONFIG_PANEL_SECURITY_LEVEL_CURRENT {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SECURITY_LEVEL_CURRENT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à This panel is readonly from level .
        /// </summary>
        public static string CONFIG_PANEL_SECURITY_LEVEL_FROM {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SECURITY_LEVEL_FROM", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à to level .
        /// </summary>
        public static string CONFIG_PANEL_SECURITY_LEVEL_TO {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SECURITY_LEVEL_TO", resourceCulture);
            }
        }
        
		public static string CONFIG_PANEL_SEE_IMAGE_ABOVE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SEE_IMAGE_ABOVE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Settings.
        /// </summary>
        public static string CONFIG_PANEL_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SETTINGS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Settings for .
        /// </summary>
        public static string CONFIG_PANEL_SETTINGS_FOR {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SETTINGS_FOR", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à sidepanel.
        /// </summary>
        public static string CONFIG_PANEL_SIDEPANEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SIDEPANEL", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Set this panel resize max to.
        /// </summary>
        public static string CONFIG_PANEL_SIDEPANEL_MAX_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SIDEPANEL_MAX_SIZE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Set this panel resize min to.
        /// </summary>
        public static string CONFIG_PANEL_SIDEPANEL_MIN_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SIDEPANEL_MIN_SIZE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Size.
        /// </summary>
        public static string CONFIG_PANEL_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SIZE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Set the inary state of the switch.
        /// </summary>
        public static string CONFIG_PANEL_SLIDER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SLIDER_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Switch to profi mode for more options.
        /// </summary>
        public static string CONFIG_PANEL_SWITCH_TO_PROFI_FOR_MORE_OPTIONS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_SWITCH_TO_PROFI_FOR_MORE_OPTIONS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Terminal settings for .
        /// </summary>
        public static string CONFIG_PANEL_TERMINAL_SETTINGS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TERMINAL_SETTINGS_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Enter here the text to display.
        /// </summary>
        public static string CONFIG_PANEL_TEXT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TEXT_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Text style.
        /// </summary>
        public static string CONFIG_PANEL_TEXT_STYLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TEXT_STYLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à No time.
        /// </summary>
        public static string CONFIG_PANEL_TIME_CHOICE_NO_TIME {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TIME_CHOICE_NO_TIME", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à &quot;Time with seconds&quot;  (Not recommanded).
        /// </summary>
        public static string CONFIG_PANEL_TIME_CHOICE_TIME_WITH_SECONDS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TIME_CHOICE_TIME_WITH_SECONDS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Time w/o seconds.
        /// </summary>
        public static string CONFIG_PANEL_TIME_CHOICE_TIME_WITHOUT_SECONDS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TIME_CHOICE_TIME_WITHOUT_SECONDS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Panel title.
        /// </summary>
        public static string CONFIG_PANEL_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Single click.
        /// </summary>
        public static string CONFIG_PANEL_TOPO_SINGLE_CLICK {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TOPO_SINGLE_CLICK", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Check to click with one button. Uncheck to switch to zoom mode with left and right button &lt;br /&gt;Useful for page containing a single topo.
        /// </summary>
        public static string CONFIG_PANEL_TOPO_SINGLE_CLICK_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TOPO_SINGLE_CLICK_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Zoom mode.
        /// </summary>
        public static string CONFIG_PANEL_TOPO_ZOOM_MODE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TOPO_ZOOM_MODE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Uncheck so left and right button zoom in and out without displaying the zoom slider.
        /// </summary>
        public static string CONFIG_PANEL_TOPO_ZOOM_MODE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TOPO_ZOOM_MODE_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Touch.
        /// </summary>
        public static string CONFIG_PANEL_TOUCH {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TOUCH", resourceCulture);
            }
        }
        
		public static string CONFIG_PANEL_TOUCH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TOUCH_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Touch panel.
        /// </summary>
        public static string CONFIG_PANEL_TOUCH_IS_TOUCH_PANEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TOUCH_IS_TOUCH_PANEL", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Set the translucency value from 0 % (invisible) to 100 % (opaque).
        /// </summary>
        public static string CONFIG_PANEL_TRANSPARENCY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TRANSPARENCY_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Button.
        /// </summary>
        public static string CONFIG_PANEL_TYPE_BUTTON {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TYPE_BUTTON", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Set the keypad as a button: it will call or set the slider and / or switch above.
        /// </summary>
        public static string CONFIG_PANEL_TYPE_BUTTON_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TYPE_BUTTON_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Frame.
        /// </summary>
        public static string CONFIG_PANEL_TYPE_FRAME {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TYPE_FRAME", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Keypad.
        /// </summary>
        public static string CONFIG_PANEL_TYPE_KEYPAD {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TYPE_KEYPAD", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Label.
        /// </summary>
        public static string CONFIG_PANEL_TYPE_LABEL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TYPE_LABEL", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Set the panel as a label only: it will display the current text for the switch and / or slider above.
        /// </summary>
        public static string CONFIG_PANEL_TYPE_LABEL_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TYPE_LABEL_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Video.
        /// </summary>
        public static string CONFIG_PANEL_TYPE_VIDEO {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_TYPE_VIDEO", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Update Delay.
        /// </summary>
        public static string CONFIG_PANEL_UPDATE_DELAY {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_UPDATE_DELAY", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Average update time.
        /// </summary>
        public static string CONFIG_PANEL_UPDATE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_UPDATE_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à URL.
        /// </summary>
        public static string CONFIG_PANEL_URL {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_URL", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Use static image instead of meteo.
        /// </summary>
        public static string CONFIG_PANEL_USE_IMAGE_INSTEAD_OF_METEO {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_USE_IMAGE_INSTEAD_OF_METEO", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Use meteo instead of static image.
        /// </summary>
        public static string CONFIG_PANEL_USE_METEO_INSTEAD_OF_IMAGE {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_USE_METEO_INSTEAD_OF_IMAGE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Check this option to show a preview window.
        /// </summary>
        public static string CONFIG_PANEL_VIDEO_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_VIDEO_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Voip phone settings.
        /// </summary>
        public static string CONFIG_PANEL_VOIP_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_VOIP_SETTINGS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Tel number (must be unique for each phone).
        /// </summary>
        public static string CONFIG_PANEL_VOIP_TEL_NUMBER {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_VOIP_TEL_NUMBER", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Web.
        /// </summary>
        public static string CONFIG_PANEL_WEB {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_WEB", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à  with parameter.
        /// </summary>
        public static string CONFIG_PANEL_WITH_PARAMETER {
            get {
                return ResourceManager.GetString("CONFIG_PANEL_WITH_PARAMETER", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Change password.
        /// </summary>
        public static string CONFIG_PASSWORD_CHANGE {
            get {
                return ResourceManager.GetString("CONFIG_PASSWORD_CHANGE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Password.
        /// </summary>
        public static string CONFIG_PASSWORD_TAB {
            get {
                return ResourceManager.GetString("CONFIG_PASSWORD_TAB", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Password settings.
        /// </summary>
        public static string CONFIG_PASSWORD_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PASSWORD_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Wait time (seconds) after failed login.
        /// </summary>
        public static string CONFIG_PASSWORD_VISI_LOCK_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PASSWORD_VISI_LOCK_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Visitor block.
        /// </summary>
        public static string CONFIG_PASSWORD_VISI_LOCK_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PASSWORD_VISI_LOCK_TITLE", resourceCulture);
            }
        }
        
		public static string CONFIG_PIXEL {
            get {
                return ResourceManager.GetString("CONFIG_PIXEL", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Positions.
        /// </summary>
        public static string CONFIG_POSITION_SETINGS {
            get {
                return ResourceManager.GetString("CONFIG_POSITION_SETINGS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Position.
        /// </summary>
        public static string CONFIG_POSITION_TAB {
            get {
                return ResourceManager.GetString("CONFIG_POSITION_TAB", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à PRESETS.
        /// </summary>
        public static string CONFIG_PRESETS {
            get {
                return ResourceManager.GetString("CONFIG_PRESETS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à &lt;font face=&quot;Arial Black&quot; color=&quot;#ff0000&quot;&gt;Create a new preset&lt;/font&gt; with the + icon above and name it in the first column on the right.
        /// </summary>
        public static string CONFIG_PRESETS_CREATE_NEW_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PRESETS_CREATE_NEW_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à No preset and not enough rights to create one.
        /// </summary>
        public static string CONFIG_PRESETS_MSG_ERROR_NO_PRESETS_AND_NO_RIGHTS {
            get {
                return ResourceManager.GetString("CONFIG_PRESETS_MSG_ERROR_NO_PRESETS_AND_NO_RIGHTS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Preset cannot be created\nYou have not sufficient rights or\nThe you preset name already exists.
        /// </summary>
        public static string CONFIG_PRESETS_MSG_ERROR_PRESET_CANNOT_BE_CREATED {
            get {
                return ResourceManager.GetString("CONFIG_PRESETS_MSG_ERROR_PRESET_CANNOT_BE_CREATED", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à No preset for .
        /// </summary>
        public static string CONFIG_PRESETS_NO_PRESETS {
            get {
                return ResourceManager.GetString("CONFIG_PRESETS_NO_PRESETS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à F1 when pressed?.
        /// </summary>
        public static string CONFIG_PRESSED_F1 {
            get {
                return ResourceManager.GetString("CONFIG_PRESSED_F1", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à F2 when pressed?.
        /// </summary>
        public static string CONFIG_PRESSED_F2 {
            get {
                return ResourceManager.GetString("CONFIG_PRESSED_F2", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à F3 when pressed?.
        /// </summary>
        public static string CONFIG_PRESSED_F3 {
            get {
                return ResourceManager.GetString("CONFIG_PRESSED_F3", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à F4 when pressed?.
        /// </summary>
        public static string CONFIG_PRESSED_F4 {
            get {
                return ResourceManager.GetString("CONFIG_PRESSED_F4", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Mute when pressed?.
        /// </summary>
        public static string CONFIG_PRESSED_MUTE {
            get {
                return ResourceManager.GetString("CONFIG_PRESSED_MUTE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à OFF when pressed?.
        /// </summary>
        public static string CONFIG_PRESSED_OFF {
            get {
                return ResourceManager.GetString("CONFIG_PRESSED_OFF", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à ON when pressed?.
        /// </summary>
        public static string CONFIG_PRESSED_ON {
            get {
                return ResourceManager.GetString("CONFIG_PRESSED_ON", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when keypad has performed.
        /// </summary>
        public static string CONFIG_PRG_DEFAULT {
            get {
                return ResourceManager.GetString("CONFIG_PRG_DEFAULT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when F1 has performed.
        /// </summary>
        public static string CONFIG_PRG_F1 {
            get {
                return ResourceManager.GetString("CONFIG_PRG_F1", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when F2 has performed.
        /// </summary>
        public static string CONFIG_PRG_F2 {
            get {
                return ResourceManager.GetString("CONFIG_PRG_F2", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when F3 has performed.
        /// </summary>
        public static string CONFIG_PRG_F3 {
            get {
                return ResourceManager.GetString("CONFIG_PRG_F3", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when F4 has performed.
        /// </summary>
        public static string CONFIG_PRG_F4 {
            get {
                return ResourceManager.GetString("CONFIG_PRG_F4", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when MUTE has performed.
        /// </summary>
        public static string CONFIG_PRG_MUTE {
            get {
                return ResourceManager.GetString("CONFIG_PRG_MUTE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when OFF has performed.
        /// </summary>
        public static string CONFIG_PRG_OFF {
            get {
                return ResourceManager.GetString("CONFIG_PRG_OFF", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when ON has performed.
        /// </summary>
        public static string CONFIG_PRG_ON {
            get {
                return ResourceManager.GetString("CONFIG_PRG_ON", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when VOLUME DOWN has performed.
        /// </summary>
        public static string CONFIG_PRG_VOLUME_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_PRG_VOLUME_DOWN", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Action when VOLUME UP has performed.
        /// </summary>
        public static string CONFIG_PRG_VOLUME_UP {
            get {
                return ResourceManager.GetString("CONFIG_PRG_VOLUME_UP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Process.
        /// </summary>
        public static string CONFIG_PROCESS {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à New process.
        /// </summary>
        public static string CONFIG_PROCESS_BUTTON_NEW_PROCESS {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_BUTTON_NEW_PROCESS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à To reboot panel x, reboot the server with the settings above.
        /// </summary>
        public static string CONFIG_PROCESS_CONTROL_PROCESS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CONTROL_PROCESS_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Permenent changes cannot be processed unless you reboot the server below.\nPanels are still working with the old configuration but\nreloading this process and restating the server below is required\nto take account the new parameters.
        /// </summary>
        public static string CONFIG_PROCESS_CONTROL_PROCESS_MSG_CONFIRM_REBOOT {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CONTROL_PROCESS_MSG_CONFIRM_REBOOT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Uncheck this to use an external process watchdog (docker, systemd, etc.).
        /// </summary>
        public static string CONFIG_PROCESS_CONTROL_PROCESS_SERVER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CONTROL_PROCESS_SERVER_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Reboot x server (windows or linux).
        /// </summary>
        public static string CONFIG_PROCESS_CONTROL_SERVER_REBOOT {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CONTROL_SERVER_REBOOT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Control.
        /// </summary>
        public static string CONFIG_PROCESS_CONTROL_TAB {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CONTROL_TAB", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Control Process.
        /// </summary>
        public static string CONFIG_PROCESS_CONTROL_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CONTROL_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à  is up since .
        /// </summary>
        public static string CONFIG_PROCESS_CONTROL_UPTIME {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CONTROL_UPTIME", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Current.
        /// </summary>
        public static string CONFIG_PROCESS_CURRENT_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_CURRENT_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Process is..
        /// </summary>
        public static string CONFIG_PROCESS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Entry Or In process.
        /// </summary>
        public static string CONFIG_PROCESS_ENTRY_OR_IN_PROGRESS {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_ENTRY_OR_IN_PROGRESS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Exit or Off.
        /// </summary>
        public static string CONFIG_PROCESS_EXIT_OR_OFF {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_EXIT_OR_OFF", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Last Execution.
        /// </summary>
        public static string CONFIG_PROCESS_LAST_RUN {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_LAST_RUN", resourceCulture);
            }
        }
        
		public static string CONFIG_PROCESS_MAIN_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_MAIN_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Process name  &apos;NEW_PROCESS_NEW_PROCESS&apos; already exists or invalid.
        /// </summary>
        public static string CONFIG_PROCESS_MSG_ERRO_PROCESS_NAME_DUPLICATE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_MSG_ERRO_PROCESS_NAME_DUPLICATE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à No entry step defined.
        /// </summary>
        public static string CONFIG_PROCESS_MSG_ERROR_NO_ENTRY_STEP_DEFINED {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_MSG_ERROR_NO_ENTRY_STEP_DEFINED", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à No exit step defined.
        /// </summary>
        public static string CONFIG_PROCESS_MSG_ERROR_NO_EXIT_STEP_DEFINED {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_MSG_ERROR_NO_EXIT_STEP_DEFINED", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Process &apos;NEW_PROCESS_NEW_PROCESS&apos; already exists or invalid.
        /// </summary>
        public static string CONFIG_PROCESS_MSG_ERROR_PROCESS_DUPLKICATE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_MSG_ERROR_PROCESS_DUPLKICATE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à New process.
        /// </summary>
        public static string CONFIG_PROCESS_NEW_PROCESS {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_NEW_PROCESS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à New process.
        /// </summary>
        public static string CONFIG_PROCESS_POPUP_NEW_PROCESS {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_POPUP_NEW_PROCESS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Existing step.
        /// </summary>
        public static string CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_CHOICE_EXISTING_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_CHOICE_EXISTING_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à New step.
        /// </summary>
        public static string CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_CHOICE_NEW_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_CHOICE_NEW_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Timeout.
        /// </summary>
        public static string CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_TIMEOUT {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_TIMEOUT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Add a step.
        /// </summary>
        public static string CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_POPUP_NEW_PROCESS_STEP_TITLE", resourceCulture);
            }
        }
        
		public static string CONFIG_PROCESS_SETTINGS_BUTTON_CREATE_NEW_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_BUTTON_CREATE_NEW_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à New step.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à New step is the last step of the sequence. Check this box to have it linked to the exit step.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_ADD_END {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_ADD_END", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Step name.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_NAME {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_NAME", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Next step.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_NEXT {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_NEXT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Previous step.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_PREVIOUS_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_PREVIOUS_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à New step.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Delete.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_DELETE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Click here to delete this process.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_DELETE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_DELETE_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à This description is write in uitag &quot;description&quot;.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_DESCRIPTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_DESCRIPTION_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Entry step.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_ENTRY_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_ENTRY_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Step when process is in progress.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_ENTRY_STEP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_ENTRY_STEP_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Exit step.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_EXIT_STEP {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_EXIT_STEP", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Step when process is over.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_EXIT_STEP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_EXIT_STEP_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Confirm you want to remove process &apos;PROCESS_NAME&apos;.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Process.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_PROCESS_TAB {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_PROCESS_TAB", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Scan.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_SCAN_RATE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_SCAN_RATE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Scanning rate in milliseconds. (q fore querry only when in process).
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_SCAN_RATE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_SCAN_RATE_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Process settings.
        /// </summary>
        public static string CONFIG_PROCESS_SETTINGS_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_SETTINGS_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Delete step.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_DELETE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_DELETE_TITLE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Click here to delete this step.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_DELETE_TITLE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_DELETE_TITLE_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à  Next  .
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_CHOICE_NEXT {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_CHOICE_NEXT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à  Previous  .
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_CHOICE_PREVIOUS {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_CHOICE_PREVIOUS", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à  Start  .
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_CHOICE_START {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_CHOICE_START", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à This &apos;description&apos; is a step explanation.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_DESCRIPTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_DESCRIPTION_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Entry PRG.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_ENTRY_PRG {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_ENTRY_PRG", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Code to execute when step is entered.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_ENTRY_PRG_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_ENTRY_PRG_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Exit PRG.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_EXIT_PRG {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_EXIT_PRG", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Code to execute when step is quitted.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_EXIT_PRG_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_EXIT_PRG_DESC", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Confirm you want to remove step &apos;NEW_PROCESS_NEW_STEP&apos;.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Step to go.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_STEP_NEXT {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_STEP_NEXT", resourceCulture);
            }
        }
        
		/// <summary>
        ///   Recherche une chaîne localisée semblable à Next step if execution is timeout.
        /// </summary>
        public static string CONFIG_PROCESS_STEP_SETTINGS_STEP_NEXT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_PROCESS_STEP_SETTINGS_STEP_NEXT_DESC", resourceCulture);
            }
        }
    }
}
