/*
 * Exposes a set of localized text entries as static read-only properties of the partial Resource
 * class. Each getter passes its own key literal and the shared resourceCulture field to
 * ResourceManager.GetString and returns the result directly. Nothing is cached or formatted in
 * these getters: every read performs a fresh lookup, so a new value in resourceCulture shows up on
 * the next read of any property. The getters share only ResourceManager and resourceCulture, which
 * they read but never assign. They do not depend on one another and can be read in any order.
 */
namespace Resources {
    public partial class Resource {
        
        /// <summary>
        /// Reads the entry named by the literal for the culture held in resourceCulture; when that
        /// field is null, GetString uses the calling thread's CurrentUICulture instead. If that
        /// culture has no entry for the key, lookup falls back through parent cultures to the
        /// neutral resources, for example de-CH, then de, then neutral. The getter returns null
        /// only when none of them has the key.
        /// </summary>
        public static string CONFIG_IS_LOCAL_FUNCTION_METEO_DESC {
            get {
                // The literal, not the property name, is the lookup key, and with the default
                // case-sensitive matching it must equal the entry name character for character.
                // Renaming the property therefore leaves lookups intact, while editing the literal
                // breaks them unless the resource entry is renamed to the same text.
                return ResourceManager.GetString("CONFIG_IS_LOCAL_FUNCTION_METEO_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// GetString hands back the stored text unchanged. A null result, returned when no resource
        /// set carries the key, passes straight to callers: string concatenation treats it as
        /// empty, but calling a method on it throws NullReferenceException.
        /// </summary>
        public static string CONFIG_ITEM_CHOOSEPIC {
            get {
                return ResourceManager.GetString("CONFIG_ITEM_CHOOSEPIC", resourceCulture);
            }
        }
        
        /// <summary>
        /// If no resource set can be located even for the neutral culture, GetString throws
        /// MissingManifestResourceException instead of returning null. A getter can therefore fail
        /// even though its key literal is correct.
        /// </summary>
        public static string CONFIG_ITEM_SETINGS {
            get {
                return ResourceManager.GetString("CONFIG_ITEM_SETINGS", resourceCulture);
            }
        }
        
        /// <summary>
        /// If the object stored under the key is not a string, GetString throws
        /// InvalidOperationException rather than converting it to text.
        /// </summary>
        public static string CONFIG_ITEM_TAB {
            get {
                return ResourceManager.GetString("CONFIG_ITEM_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        /// Keys are matched whole, never by prefix. This key is the leading part of the next one,
        /// yet a lookup here returns only the entry stored under exactly this text. The mixed-case
        /// letters in the literal also have to match the entry, because matching is case-sensitive.
        /// </summary>
        public static string CONFIG_KNX_CHOICE_KNXnet_IP {
            get {
                return ResourceManager.GetString("CONFIG_KNX_CHOICE_KNXnet_IP", resourceCulture);
            }
        }
        
        public static string CONFIG_KNX_CHOICE_KNXnet_IP_ROUTING {
            get {
                return ResourceManager.GetString("CONFIG_KNX_CHOICE_KNXnet_IP_ROUTING", resourceCulture);
            }
        }
        
        /// <summary>
        /// resourceCulture is a shared static field read once per call without any lock, so a read
        /// on one thread uses whatever value was last stored there, possibly by another thread.
        /// </summary>
        public static string CONFIG_LANGUAGE {
            get {
                return ResourceManager.GetString("CONFIG_LANGUAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_LAST {
            get {
                return ResourceManager.GetString("CONFIG_LAST", resourceCulture);
            }
        }
        
        /// <summary>
        /// Each of these list-action keys is looked up separately, and every read repeats the
        /// fallback search. After the first lookup for a culture, that search runs against resource
        /// sets that ResourceManager keeps cached.
        /// </summary>
        public static string CONFIG_LIST_COPY {
            get {
                return ResourceManager.GetString("CONFIG_LIST_COPY", resourceCulture);
            }
        }
        
        public static string CONFIG_LIST_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_LIST_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_LIST_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_LIST_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The two order entries differ only in their last word. When a getter is copied to add a
        /// similar key, both the property name and the literal must change; changing only the name
        /// gives a new property that returns the other entry's text.
        /// </summary>
        public static string CONFIG_LIST_ENTRY_MSG_ORDER_1_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_LIST_ENTRY_MSG_ORDER_1_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_LIST_ENTRY_MSG_ORDER_1_UP {
            get {
                return ResourceManager.GetString("CONFIG_LIST_ENTRY_MSG_ORDER_1_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_LIST_PLAYLISTS {
            get {
                return ResourceManager.GetString("CONFIG_LIST_PLAYLISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_LIST_RENAME {
            get {
                return ResourceManager.GetString("CONFIG_LIST_RENAME", resourceCulture);
            }
        }
        
        /// <summary>
        /// Position among the properties has no effect on lookup. The members are sorted with an
        /// underscore ahead of letters, which is why CONFIG_LIST_RENAME comes before this one; a
        /// new member can be placed by the same rule.
        /// </summary>
        public static string CONFIG_LISTS_AND_REPORT {
            get {
                return ResourceManager.GetString("CONFIG_LISTS_AND_REPORT", resourceCulture);
            }
        }
        
        /// <summary>
        /// A _DESC entry is a separate key from its base entry, and each goes through its own
        /// culture fallback. If a translation supplies one but not the other, the pair can come
        /// back in two languages, for example a translated label with a neutral-language
        /// description.
        /// </summary>
        public static string CONFIG_LISTS_AND_REPORT_SCALING_DESC {
            get {
                return ResourceManager.GetString("CONFIG_LISTS_AND_REPORT_SCALING_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_LOCAL_FUNCTION_ENABLED {
            get {
                return ResourceManager.GetString("CONFIG_LOCAL_FUNCTION_ENABLED", resourceCulture);
            }
        }
        
        public static string CONFIG_LOCAL_FUNCTION_ENABLED_DESC {
            get {
                return ResourceManager.GetString("CONFIG_LOCAL_FUNCTION_ENABLED_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG {
            get {
                return ResourceManager.GetString("CONFIG_LOG", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_COLUMN_COMMAND {
            get {
                return ResourceManager.GetString("CONFIG_LOG_COLUMN_COMMAND", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_COLUMN_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_LOG_COLUMN_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_COLUMN_DIRECTION {
            get {
                return ResourceManager.GetString("CONFIG_LOG_COLUMN_DIRECTION", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_INTERFACE_LOG {
            get {
                return ResourceManager.GetString("CONFIG_LOG_INTERFACE_LOG", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter does no formatting. Whatever the stored text contains, including any
        /// placeholders, is returned unchanged, so any value a caller wants inserted has to be
        /// added by the caller afterwards.
        /// </summary>
        public static string CONFIG_LOG_MSG_CONFIRM_DELETE_ALL_LOG_FILES {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_CONFIRM_DELETE_ALL_LOG_FILES", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_MSG_CONFIRM_DELETE_ALL_X_LOG_FILES {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_CONFIRM_DELETE_ALL_X_LOG_FILES", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_MSG_CONFIRM_DELETE_CURRENT_LOG_FILE {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_CONFIRM_DELETE_CURRENT_LOG_FILE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Each error-message getter only fetches text and raises nothing of its own. The only
        /// exceptions on this path come from GetString, when the resources cannot be located or the
        /// entry is not a string.
        /// </summary>
        public static string CONFIG_LOG_MSG_ERR_INVALID_ROW {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_ERR_INVALID_ROW", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_MSG_ERR_LINE_IGNORED {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_ERR_LINE_IGNORED", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_MSG_ERR_LOG_FOLDER_DOES_NOT_EXIST {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_ERR_LOG_FOLDER_DOES_NOT_EXIST", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_MSG_ERR_PROCESSING_ROW {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_ERR_PROCESSING_ROW", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_MSG_INFO_TOO_MANY_ENTRIES {
            get {
                return ResourceManager.GetString("CONFIG_LOG_MSG_INFO_TOO_MANY_ENTRIES", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_NO_LOG_DATA_FOUND {
            get {
                return ResourceManager.GetString("CONFIG_LOG_NO_LOG_DATA_FOUND", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_NUMBER_OF_ENTRIES {
            get {
                return ResourceManager.GetString("CONFIG_LOG_NUMBER_OF_ENTRIES", resourceCulture);
            }
        }
        
        public static string CONFIG_LOG_RECORDING_IN_PROGRESS {
            get {
                return ResourceManager.GetString("CONFIG_LOG_RECORDING_IN_PROGRESS", resourceCulture);
            }
        }
        
        /// <summary>
        /// The LOGANDRECORD keys form their own block after the LOG block because the sort places
        /// an underscore before the letter A. Their lookups work like all the others.
        /// </summary>
        public static string CONFIG_LOGANDRECORD_CONFIGURE_LOG_INSTANCES {
            get {
                return ResourceManager.GetString("CONFIG_LOGANDRECORD_CONFIGURE_LOG_INSTANCES", resourceCulture);
            }
        }
        
        public static string CONFIG_LOGANDRECORD_MSG_ERROR_INSERT_NAME {
            get {
                return ResourceManager.GetString("CONFIG_LOGANDRECORD_MSG_ERROR_INSERT_NAME", resourceCulture);
            }
        }
        
        /// <summary>
        /// This literal must stay identical to the entry name in the resources, letter for letter
        /// as written. Changing the spelling on only one side turns every read of this property
        /// into null.
        /// </summary>
        public static string CONFIG_LOGANDRECORD_MSG_ERROR_NAME_EXSISTS {
            get {
                return ResourceManager.GetString("CONFIG_LOGANDRECORD_MSG_ERROR_NAME_EXSISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_LOGANDRECORD_NEW_RECORD {
            get {
                return ResourceManager.GetString("CONFIG_LOGANDRECORD_NEW_RECORD", resourceCulture);
            }
        }
        
        public static string CONFIG_LOGANDRECORD_NEW_RECORD_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_LOGANDRECORD_NEW_RECORD_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_LONG_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_LONG_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_MAIL {
            get {
                return ResourceManager.GetString("CONFIG_MAIL", resourceCulture);
            }
        }
        
        /// <summary>
        /// Like every member here, this property can be read without creating a Resource instance.
        /// Nothing can assign it, because it has only a get accessor.
        /// </summary>
        public static string CONFIG_MAP_BUTTON_BACKGROUND_OPACITY {
            get {
                return ResourceManager.GetString("CONFIG_MAP_BUTTON_BACKGROUND_OPACITY", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_BUTTON_DONT_CHANGE_TRANSPARENCY_BACKGROUND {
            get {
                return ResourceManager.GetString("CONFIG_MAP_BUTTON_DONT_CHANGE_TRANSPARENCY_BACKGROUND", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_BUTTON_DONT_CHANGE_TRANSPARENCY_BACKGROUND_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_BUTTON_DONT_CHANGE_TRANSPARENCY_BACKGROUND_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_BUTTON_DONT_INVERT_BACKGROUND {
            get {
                return ResourceManager.GetString("CONFIG_MAP_BUTTON_DONT_INVERT_BACKGROUND", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_BUTTON_DONT_INVERT_BACKGROUND_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_BUTTON_DONT_INVERT_BACKGROUND_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_BUTTON_DONT_MIRROR_BACKGROUND {
            get {
                return ResourceManager.GetString("CONFIG_MAP_BUTTON_DONT_MIRROR_BACKGROUND", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_BUTTON_DONT_MIRROR_BACKGROUND_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_BUTTON_DONT_MIRROR_BACKGROUND_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The choice entries are independent strings. The getters neither group them nor return
        /// them as a set, so any list of choices is built by callers reading each property in turn.
        /// </summary>
        public static string CONFIG_MAP_CHOICE_BLUEPRINT_VIEW {
            get {
                return ResourceManager.GetString("CONFIG_MAP_CHOICE_BLUEPRINT_VIEW", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_CHOICE_DISABLE_ZOOM {
            get {
                return ResourceManager.GetString("CONFIG_MAP_CHOICE_DISABLE_ZOOM", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_CHOICE_FIT_HEIGHT {
            get {
                return ResourceManager.GetString("CONFIG_MAP_CHOICE_FIT_HEIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_CHOICE_FIT_WIDTH {
            get {
                return ResourceManager.GetString("CONFIG_MAP_CHOICE_FIT_WIDTH", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_CHOICE_FIT_WIDTH_HEIGHT {
            get {
                return ResourceManager.GetString("CONFIG_MAP_CHOICE_FIT_WIDTH_HEIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_CHOICE_SIMPLE_VIEW {
            get {
                return ResourceManager.GetString("CONFIG_MAP_CHOICE_SIMPLE_VIEW", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MAP_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_ADDRESS {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_ADDRESS", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_BACKGROUND_IMAGE {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_BACKGROUND_IMAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_IMAGESIZE {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_IMAGESIZE", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key and the five longer keys that begin with it are six distinct entries. A lookup
        /// for the shorter key never returns one of the longer ones, and a missing longer key
        /// yields null rather than this entry's text.
        /// </summary>
        public static string CONFIG_MAP_GOOGLE_ZOOM {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_ZOOM", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_ZOOM_BUILDINGS {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_ZOOM_BUILDINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_ZOOM_CITY {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_ZOOM_CITY", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_ZOOM_CONTINENT {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_ZOOM_CONTINENT", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_ZOOM_STREETS {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_ZOOM_STREETS", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_GOOGLE_ZOOM_WORLD {
            get {
                return ResourceManager.GetString("CONFIG_MAP_GOOGLE_ZOOM_WORLD", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_IGNORE_AREA_ON_MAP {
            get {
                return ResourceManager.GetString("CONFIG_MAP_IGNORE_AREA_ON_MAP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Both map error messages are fetched text only. Reading either one does not check whether
        /// any map exists or can be loaded.
        /// </summary>
        public static string CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_FOUND {
            get {
                return ResourceManager.GetString("CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_FOUND", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_LOADED {
            get {
                return ResourceManager.GetString("CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_LOADED", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_OFFSET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_OFFSET_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_OVERVIEW_IMAGE {
            get {
                return ResourceManager.GetString("CONFIG_MAP_OVERVIEW_IMAGE", resourceCulture);
            }
        }
        
        /// <summary>
        /// These overview-image entries look like the button entries above but are separate keys
        /// with separate translations. Editing the text of one pair in the resources does not
        /// change the other.
        /// </summary>
        public static string CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_CHANGE_TRANSPERENCY {
            get {
                return ResourceManager.GetString("CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_CHANGE_TRANSPERENCY", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_CHANGE_TRANSPERENCY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_CHANGE_TRANSPERENCY_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_INVERT {
            get {
                return ResourceManager.GetString("CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_INVERT", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_INVERT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_INVERT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_OVERVIEW_IMAGE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_OVERVIEW_IMAGE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// Five drag-and-drop entries share this leading key text. Each getter passes its full
        /// literal, and an absent longer key simply yields null instead of falling back to this
        /// shorter one.
        /// </summary>
        public static string CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP {
            get {
                return ResourceManager.GetString("CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_RELATION {
            get {
                return ResourceManager.GetString("CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_RELATION", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_RIGHT_CLICK {
            get {
                return ResourceManager.GetString("CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_RIGHT_CLICK", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_RIGHT_CLICK_ON_ELEMENT_OR_TILE {
            get {
                return ResourceManager.GetString("CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_RIGHT_CLICK_ON_ELEMENT_OR_TILE", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_SINGLE {
            get {
                return ResourceManager.GetString("CONFIG_MAP_TILE_CHANGE_DRAG_AND_DROP_SINGLE", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_UPLOAD_BACKGROUND_IMAGE {
            get {
                return ResourceManager.GetString("CONFIG_MAP_UPLOAD_BACKGROUND_IMAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_VIEW_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_VIEW_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key is not part of the group of six zoom keys above, even though its text overlaps
        /// theirs. It is looked up on its own, with its own fallback.
        /// </summary>
        public static string CONFIG_MAP_ZOOM {
            get {
                return ResourceManager.GetString("CONFIG_MAP_ZOOM", resourceCulture);
            }
        }
        
        public static string CONFIG_MAP_ZOOM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MAP_ZOOM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MAX_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_MAX_VALUE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Tooltip and description texts come from the same lookup as labels. Nothing in the getter
        /// marks an entry as a tooltip apart from its key literal.
        /// </summary>
        public static string CONFIG_MEDIA_BUTTON_ADITIONAL_FUNCTIONS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_BUTTON_ADITIONAL_FUNCTIONS_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_BUTTON_RESTART_MEDIA_SERVER_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_BUTTON_RESTART_MEDIA_SERVER_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_BUTTON_SAVE_PLAYLIST_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_BUTTON_SAVE_PLAYLIST_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_BUTTON_SHOW_AUDIO_ZONE_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_BUTTON_SHOW_AUDIO_ZONE_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_CREATE_NEW_DISTROBUTION {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_CREATE_NEW_DISTROBUTION", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_ALBUM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_ALBUM_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The double underscore is part of the key literal and must be kept. Collapsing it to a
        /// single underscore names a different key, and the lookup would return null unless the
        /// resources hold an entry under that name too.
        /// </summary>
        public static string CONFIG_MEDIA_ENTRY_ALL__IGNORE_SUB_GENRE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_ALL__IGNORE_SUB_GENRE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_ALL_LISTS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_ALL_LISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_ALL_PLAYLISTS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_ALL_PLAYLISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_ARTIST {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_ARTIST", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_ARTIST_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_ARTIST_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_CATEGORY {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_CATEGORY", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_CATEGORY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_CATEGORY_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_COUNTRY {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_COUNTRY", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_COUNTRY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_COUNTRY_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_HISTORY {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_HISTORY", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_HISTORY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_HISTORY_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_NAME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_NAME_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_RADIO_STATION {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_RADIO_STATION", resourceCulture);
            }
        }
        
        /// <summary>
        /// The singular and plural station entries are separate keys. No getter picks one by count,
        /// so callers decide which property to read for a given number.
        /// </summary>
        public static string CONFIG_MEDIA_ENTRY_RADIO_STATIONS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_RADIO_STATIONS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_RANDOM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_RANDOM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_RANDOM_RADIO_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_RANDOM_RADIO_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_TEXT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_TEXT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_TITEL_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_TITEL_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_VARIOUS_ARTISTS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_VARIOUS_ARTISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_YEAR {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_YEAR", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_ENTRY_YEAR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_ENTRY_YEAR_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_MIXER_MIXABLE_INPUTS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_MIXER_MIXABLE_INPUTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_MIXER_PROGRAM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_MIXER_PROGRAM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_MIXER_SELECTABLE_INPUTS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_MIXER_SELECTABLE_INPUTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_MIXER_TAB {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_MIXER_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        /// The three distribution messages below are plain lookups. Reading one creates, deletes or
        /// checks nothing; it only returns the entry's text in the current culture.
        /// </summary>
        public static string CONFIG_MEDIA_MSG_CONFIRM_DELETE_DISTROBUTION {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_MSG_CONFIRM_DELETE_DISTROBUTION", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_MSG_ERROR_CREATING_VIDEO_DISTROBUTION {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_MSG_ERROR_CREATING_VIDEO_DISTROBUTION", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_MSG_ERROR_DISTROBUTION_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_MSG_ERROR_DISTROBUTION_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        /// <summary>
        /// These store entries are text only. Reading them neither reads nor changes any scan or
        /// indexing setting, and their values come from the resources, not from stored
        /// configuration.
        /// </summary>
        public static string CONFIG_MEDIA_STORE_AUTO_SCAN {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_AUTO_SCAN", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_AUTO_SCAN_WAIT_TIME {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_AUTO_SCAN_WAIT_TIME", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_DAILY_INDEX_TIME {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_DAILY_INDEX_TIME", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_DAILY_INDEXING {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_DAILY_INDEXING", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_LAST_INDEXING {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_LAST_INDEXING", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_MAIN_INDEX {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_MAIN_INDEX", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_MSG_ERROR_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_MSG_ERROR_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_MSG_ERROR_FILE_NOT_FOUND {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_MSG_ERROR_FILE_NOT_FOUND", resourceCulture);
            }
        }
        
        /// <summary>
        /// A null from this getter means the key is absent from every culture in the fallback
        /// chain. It does not mean an insert failed; the getter knows nothing about inserts.
        /// </summary>
        public static string CONFIG_MEDIA_STORE_MSG_ERROR_INSERT_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_MSG_ERROR_INSERT_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_STORE_MSG_ERROR_INSERT_DIRECTORY {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_STORE_MSG_ERROR_INSERT_DIRECTORY", resourceCulture);
            }
        }
        
        /// <summary>
        /// The tube choice entries are independent keys with no index parameter. Reading the first
        /// favorite entry does not make the next or previous entries refer to it.
        /// </summary>
        public static string CONFIG_MEDIA_TUBE_CHOICE_RADIO_FAVORITE_1 {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_RADIO_FAVORITE_1", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_TUBE_CHOICE_RADIO_FAVORITE_NEXT {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_RADIO_FAVORITE_NEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_TUBE_CHOICE_RADIO_FAVORITE_PREVIOUS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_RADIO_FAVORITE_PREVIOUS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_TUBE_CHOICE_SONG_NEXT {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_SONG_NEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_TUBE_CHOICE_SONG_PREVIOUS {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_SONG_PREVIOUS", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_TUBE_CHOICE_VOLUME_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_VOLUME_DOWN", resourceCulture);
            }
        }
        
        /// <summary>
        /// The mute off and mute on entries are read one at a time. There is no parameter that
        /// selects between them, so a caller showing the current mute state must choose the
        /// property itself.
        /// </summary>
        public static string CONFIG_MEDIA_TUBE_CHOICE_VOLUME_MUTE_OFF {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_VOLUME_MUTE_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_MEDIA_TUBE_CHOICE_VOLUME_MUTE_ON {
            get {
                return ResourceManager.GetString("CONFIG_MEDIA_TUBE_CHOICE_VOLUME_MUTE_ON", resourceCulture);
            }
        }
    }
}
