/*
 * Exposes localized interface texts as static read-only string properties of the partial class
 * Resource, covering scene, security level, sharing, shutter, source and statistics configuration
 * keys. Every getter hands its own key literal and the shared resourceCulture to
 * ResourceManager.GetString and returns the result directly, adding no caching, formatting or
 * fallback of its own. The lookup runs on each read, so changing resourceCulture between two reads
 * makes the second read return text for the new culture. The properties share only ResourceManager
 * and resourceCulture, so they can be read in any order and in any number.
 */
namespace Resources {
    public partial class Resource {
        
        /// <summary>
        /// Static with only a getter, so callers need no Resource instance and cannot replace the
        /// text at runtime; new text has to come from the resource data the lookup reads.
        /// </summary>
        public static string CONFIG_SCENE_ADD {
            get {
                // The value from GetString is returned as is, so whatever the lookup yields,
                // including null or an empty string, reaches the caller unchanged; with a .NET
                // ResourceManager, a key absent from every culture it falls back through gives
                // null.
                return ResourceManager.GetString("CONFIG_SCENE_ADD", resourceCulture);
            }
        }
        
        /// <summary>
        /// Each key literal equals its property name character for character, here
        /// CONFIG_SCENE_ADD_NEW_ELEMENT_TO_SCENE; renaming only the property keeps the same entry,
        /// while editing only the literal makes the getter fetch a different entry.
        /// </summary>
        public static string CONFIG_SCENE_ADD_NEW_ELEMENT_TO_SCENE {
            get {
                // The culture is read from resourceCulture at call time rather than captured once,
                // which is what lets a culture switch take effect on the very next read.
                return ResourceManager.GetString("CONFIG_SCENE_ADD_NEW_ELEMENT_TO_SCENE", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_APPLY_CURRENT_VALUES {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_APPLY_CURRENT_VALUES", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SCENE_BTN_BRIGHTNESS_AND_COLOR and CONFIG_SCENE_BTN_BRIGHTNESS_ONLY are two
        /// separate entries, so a culture can supply one without the other and each is looked up on
        /// its own.
        /// </summary>
        public static string CONFIG_SCENE_BTN_BRIGHTNESS_AND_COLOR {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_BTN_BRIGHTNESS_AND_COLOR", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_BTN_BRIGHTNESS_ONLY {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_BTN_BRIGHTNESS_ONLY", resourceCulture);
            }
        }
        
        /// <summary>
        /// This literal is matched exactly as written, CONFIG_SCENE_DEAKTIVATE; changing any letter
        /// of it, in either the property or the string, points the getter at another entry.
        /// </summary>
        public static string CONFIG_SCENE_DEAKTIVATE {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DEAKTIVATE", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SCENE_DELETE is a prefix of CONFIG_SCENE_DELETE_SCENE, but GetString matches
        /// whole keys, so the shorter key never returns the longer key's text or the reverse.
        /// </summary>
        public static string CONFIG_SCENE_DELETE_SCENE {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DELETE_SCENE", resourceCulture);
            }
        }
        
        /// <summary>
        /// First of five CONFIG_SCENE_DIMMER_ keys, running BRIGHTNESS, COLOR, COLORBRIGHTNESS,
        /// COLORTEMPERATURE, COLORTEMPERATUREANDBRIGHTNESS; reading one of them triggers no lookup
        /// of the others.
        /// </summary>
        public static string CONFIG_SCENE_DIMMER_BRIGHTNESS {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DIMMER_BRIGHTNESS", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_DIMMER_COLOR {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DIMMER_COLOR", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_DIMMER_COLORBRIGHTNESS {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DIMMER_COLORBRIGHTNESS", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_DIMMER_COLORTEMPERATURE {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DIMMER_COLORTEMPERATURE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The longest of the dimmer keys; its length makes no difference to the lookup, which
        /// treats the whole literal as one key.
        /// </summary>
        public static string CONFIG_SCENE_DIMMER_COLORTEMPERATUREANDBRIGHTNESS {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_DIMMER_COLORTEMPERATUREANDBRIGHTNESS", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SCENE_EDIT is followed by three button-press keys, EXTRA_LONG, LONG and SHORT,
        /// which appear in that order because the entries are sorted by key, not by press duration.
        /// </summary>
        public static string CONFIG_SCENE_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_EDIT", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_EDIT_BUTTON_PRESS_EXTRA_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_EDIT_BUTTON_PRESS_EXTRA_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_EDIT_BUTTON_PRESS_LONG {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_EDIT_BUTTON_PRESS_LONG", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_EDIT_BUTTON_PRESS_SHORT {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_EDIT_BUTTON_PRESS_SHORT", resourceCulture);
            }
        }
        
        /// <summary>
        /// Returns message text only; nothing here checks a scene name or raises an error, so
        /// deciding when to show this text is up to the caller.
        /// </summary>
        public static string CONFIG_SCENE_MSG_ERR_PLEASE_INSERT_SCENE_NAME {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_MSG_ERR_PLEASE_INSERT_SCENE_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_NAME {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_POPUP_ADD_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_POPUP_ADD_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SCENE_PRG_OFF and CONFIG_SCENE_PRG_ON form one pair and CONFIG_SCENE_TURN_OFF and
        /// CONFIG_SCENE_TURN_ON another; all four are separate entries, so one pair's text never
        /// stands in for the other's.
        /// </summary>
        public static string CONFIG_SCENE_PRG_OFF {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_PRG_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_PRG_ON {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_PRG_ON", resourceCulture);
            }
        }
        
        /// <summary>
        /// The literal CONFIG_SCENE_RELAIS_STATUS is used as written; the lookup matches it only
        /// against an entry with exactly this spelling.
        /// </summary>
        public static string CONFIG_SCENE_RELAIS_STATUS {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_RELAIS_STATUS", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_SAVE {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_SAVE", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_SETTINGS", resourceCulture);
            }
        }
        
        /// <summary>
        /// Entries are laid out in key order with the underscore sorting ahead of letters, so
        /// CONFIG_SCENE_TURN_OFF precedes CONFIG_SCENE_TURN_ON and CONFIG_SETTING_INTERVAL precedes
        /// CONFIG_SETTINGS_FOR; where a property sits has no effect on its lookup.
        /// </summary>
        public static string CONFIG_SCENE_TURN_OFF {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_TURN_OFF", resourceCulture);
            }
        }
        
        public static string CONFIG_SCENE_TURN_ON {
            get {
                return ResourceManager.GetString("CONFIG_SCENE_TURN_ON", resourceCulture);
            }
        }
        
        /// <summary>
        /// This and the next key begin CONFIG_SCENES_, with an S before the underscore, so grouping
        /// or searching by the CONFIG_SCENE_ prefix passes over both of them.
        /// </summary>
        public static string CONFIG_SCENES_TOOLTOP_TREAT_AS_COLORLAMP {
            get {
                return ResourceManager.GetString("CONFIG_SCENES_TOOLTOP_TREAT_AS_COLORLAMP", resourceCulture);
            }
        }
        
        /// <summary>
        /// The literal's TOOLTOP segment is kept as written, and the property name carries the same
        /// spelling, so both have to change together if either is touched.
        /// </summary>
        public static string CONFIG_SCENES_TOOLTOP_TREAT_AS_DIMMER {
            get {
                return ResourceManager.GetString("CONFIG_SCENES_TOOLTOP_TREAT_AS_DIMMER", resourceCulture);
            }
        }
        
        /// <summary>
        /// Security level buttons run from CONFIG_SECURITY_BUTTON_LEVEL_0 to
        /// CONFIG_SECURITY_BUTTON_LEVEL_9 with no gap, and each level has a matching _TOOLTIP key,
        /// giving twenty properties in this group.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_0 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_0", resourceCulture);
            }
        }
        
        /// <summary>
        /// The tooltip key for a level is the label key with _TOOLTIP appended; for level 0 that
        /// gives CONFIG_SECURITY_BUTTON_LEVEL_0_TOOLTIP, looked up independently of the label.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_0_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_0_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Level 1 label; the single-digit suffix keeps sorted order equal to numeric order for 0
        /// through 9, so level 1 directly follows level 0 and its tooltip.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_1 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_1", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_1_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_1_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Worked example of the naming rule: for n = 2, the label is CONFIG_SECURITY_BUTTON_LEVEL_
        /// followed by 2, and the tooltip just below adds _TOOLTIP to that.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_2 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_2", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_2_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_2_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Level 3 label; each level is its own property, so choosing text from a level number
        /// means the caller maps that number to one of these ten getters.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_3 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_3", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_3_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_3_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// For n = 4 the label and tooltip are this property and the next; the two lookups are
        /// separate, so a culture may supply a label without a tooltip.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_4 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_4", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_4_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_4_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Level 5 label, following the same name-equals-key pattern as the other nine levels.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_5 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_5", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_5_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_5_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Level 6 label; like every getter here it performs a fresh GetString call on each read
        /// rather than holding the text.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_6 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_6", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_6_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_6_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Level 7 label; its tooltip sits directly below because _TOOLTIP sorts after the bare key
        /// and before the next digit.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_7 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_7", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_7_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_7_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Level 8 label; levels stop at 9, so only the single digits 0 to 9 appear in these keys.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_8 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_8", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_8_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_8_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_BUTTON_LEVEL_9 {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_9", resourceCulture);
            }
        }
        
        /// <summary>
        /// Tooltip for the highest level, 9, closing the twenty-property security button group.
        /// </summary>
        public static string CONFIG_SECURITY_BUTTON_LEVEL_9_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_BUTTON_LEVEL_9_TOOLTIP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Returns text only; nothing here decides whether a choice can be selected, so that
        /// decision and the moment to show this text belong to the caller.
        /// </summary>
        public static string CONFIG_SECURITY_CHOICE_NOT_SELECTABLE {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_CHOICE_NOT_SELECTABLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SECURITY_LEVEL_PASSWORD_TITLE sorts before CONFIG_SECURITY_LEVEL_TITLE because P
        /// comes before T; the two are unrelated lookups despite the shared prefix.
        /// </summary>
        public static string CONFIG_SECURITY_LEVEL_PASSWORD_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_LEVEL_PASSWORD_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_LEVEL_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_LEVEL_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_LOCK_SCREEN {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_LOCK_SCREEN", resourceCulture);
            }
        }
        
        /// <summary>
        /// The two CONFIG_SECURITY_MSG_ERROR_ keys hold message text; no exception or error state
        /// is produced by reading them.
        /// </summary>
        public static string CONFIG_SECURITY_MSG_ERROR_CANNOT_LOCK_SCREEN {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_MSG_ERROR_CANNOT_LOCK_SCREEN", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_MSG_ERROR_SECURITY_LEVEL_CANNOT_BE_SET {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_MSG_ERROR_SECURITY_LEVEL_CANNOT_BE_SET", resourceCulture);
            }
        }
        
        /// <summary>
        /// Matched as written, CONFIG_SECURITY_MSG_SECUITY_LEVEL; the property name uses the same
        /// spelling, so a caller refers to it by this exact name.
        /// </summary>
        public static string CONFIG_SECURITY_MSG_SECUITY_LEVEL {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_MSG_SECUITY_LEVEL", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_PASSWORD_PROTECTED {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_PASSWORD_PROTECTED", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_SET_SECURITY_LEVEL {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_SET_SECURITY_LEVEL", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SECURITY_SET_SECURITY_LEVEL_TO extends CONFIG_SECURITY_SET_SECURITY_LEVEL by _TO
        /// but is a distinct entry; the longer key returns its own text, not the shorter one's.
        /// </summary>
        public static string CONFIG_SECURITY_SET_SECURITY_LEVEL_TO {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_SET_SECURITY_LEVEL_TO", resourceCulture);
            }
        }
        
        public static string CONFIG_SECURITY_SETTINGS {
            get {
                return ResourceManager.GetString("CONFIG_SECURITY_SETTINGS", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SETTING_INTERVAL uses the singular SETTING while the next key uses SETTINGS; each
        /// name is taken literally by the lookup, so the two cannot be swapped.
        /// </summary>
        public static string CONFIG_SETTING_INTERVAL {
            get {
                return ResourceManager.GetString("CONFIG_SETTING_INTERVAL", resourceCulture);
            }
        }
        
        public static string CONFIG_SETTINGS_FOR {
            get {
                return ResourceManager.GetString("CONFIG_SETTINGS_FOR", resourceCulture);
            }
        }
        
        /// <summary>
        /// Four CONFIG_SHARING_ALEXA_ keys follow, DESC, LINK, SUPPORTED and TITLE; each returns
        /// whatever text the resource data holds for it, with no processing here.
        /// </summary>
        public static string CONFIG_SHARING_ALEXA_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHARING_ALEXA_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter returns the stored text unchanged; nothing in this code opens, validates or
        /// parses the value.
        /// </summary>
        public static string CONFIG_SHARING_ALEXA_LINK {
            get {
                return ResourceManager.GetString("CONFIG_SHARING_ALEXA_LINK", resourceCulture);
            }
        }
        
        public static string CONFIG_SHARING_ALEXA_SUPPORTED {
            get {
                return ResourceManager.GetString("CONFIG_SHARING_ALEXA_SUPPORTED", resourceCulture);
            }
        }
        
        public static string CONFIG_SHARING_ALEXA_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SHARING_ALEXA_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SHARING_BUTTON_NO_SHARE sorts ahead of CONFIG_SHARING_BUTTON_SHARE because N
        /// precedes S; both are independent lookups.
        /// </summary>
        public static string CONFIG_SHARING_BUTTON_NO_SHARE {
            get {
                return ResourceManager.GetString("CONFIG_SHARING_BUTTON_NO_SHARE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHARING_BUTTON_SHARE {
            get {
                return ResourceManager.GetString("CONFIG_SHARING_BUTTON_SHARE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHARING_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SHARING_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Returns text only; no visibility is changed by reading this property.
        /// </summary>
        public static string CONFIG_SHOULD_HIDE {
            get {
                return ResourceManager.GetString("CONFIG_SHOULD_HIDE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The CONFIG_SHUTTER_BLINDS_ group pairs label keys with description keys: BLINDS, MANUAL,
        /// SWITCH_DIRECTION and TILTABLE each have a partner ending in a description suffix.
        /// </summary>
        public static string CONFIG_SHUTTER_BLINDS {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_BLINDS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_BLINDS_MANUAL {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_MANUAL", resourceCulture);
            }
        }
        
        /// <summary>
        /// The description key is the label key plus _DESC, here CONFIG_SHUTTER_BLINDS_MANUAL_DESC;
        /// the two are fetched separately, so one can exist in a culture without the other.
        /// </summary>
        public static string CONFIG_SHUTTER_BLINDS_MANUAL_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_MANUAL_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_BLINDS_TILTABLE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_TILTABLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The partner of CONFIG_SHUTTER_BLINDS_TILTABLE ends in _DESXC, and property name and
        /// literal agree on that spelling, so appending _DESC to the label key does not reach this
        /// entry.
        /// </summary>
        public static string CONFIG_SHUTTER_BLINDS_TILTABLE_DESXC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_TILTABLE_DESXC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_BLINDS_VISIBLE_IN_POPUP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_BLINDS_VISIBLE_IN_POPUP", resourceCulture);
            }
        }
        
        /// <summary>
        /// Nine CONFIG_SHUTTER_CHOICE_ keys follow: CLOSE, CLOSE_STOP, LAMPOS_CLOSE, LAMPOS_OPEN,
        /// MACRO_TILTDOWN_AND_DOWN, MACRO_TILTUP_AND_UP, OPEN, OPEN_CLOSE_STOP and OPEN_STOP, laid
        /// out in key order rather than grouped by action.
        /// </summary>
        public static string CONFIG_SHUTTER_CHOICE_CLOSE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_CLOSE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_CHOICE_CLOSE_STOP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_CLOSE_STOP", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_CHOICE_LAMPOS_CLOSE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_LAMPOS_CLOSE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_CHOICE_LAMPOS_OPEN {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_LAMPOS_OPEN", resourceCulture);
            }
        }
        
        /// <summary>
        /// The two MACRO_ keys sit between the LAMPOS_ keys and the OPEN keys purely by sort order;
        /// reading one triggers no lookup of the others.
        /// </summary>
        public static string CONFIG_SHUTTER_CHOICE_MACRO_TILTDOWN_AND_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_MACRO_TILTDOWN_AND_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_CHOICE_MACRO_TILTUP_AND_UP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_MACRO_TILTUP_AND_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_CHOICE_OPEN {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_OPEN", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SHUTTER_CHOICE_OPEN, CONFIG_SHUTTER_CHOICE_OPEN_CLOSE_STOP and
        /// CONFIG_SHUTTER_CHOICE_OPEN_STOP share a prefix but are matched as whole keys, so each
        /// returns only its own text.
        /// </summary>
        public static string CONFIG_SHUTTER_CHOICE_OPEN_CLOSE_STOP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_OPEN_CLOSE_STOP", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_CHOICE_OPEN_STOP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CHOICE_OPEN_STOP", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_CLOSE_POPUP_ON_CHANGE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_CLOSE_POPUP_ON_CHANGE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_DIRECTION {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_DIRECTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// Returns label text only; reading it shows or hides nothing.
        /// </summary>
        public static string CONFIG_SHUTTER_DOWN_TILT_VISIBLE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_DOWN_TILT_VISIBLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_HEIGHT {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_HEIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_HEIGHT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_HEIGHT_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SHUTTER_HEIGHT_VISIBLE_IN_POPUP sorts after CONFIG_SHUTTER_HEIGHT_DESC, since D
        /// comes before V; both belong with the CONFIG_SHUTTER_HEIGHT label.
        /// </summary>
        public static string CONFIG_SHUTTER_HEIGHT_VISIBLE_IN_POPUP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_HEIGHT_VISIBLE_IN_POPUP", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_PROGRAM_ACTION_ON_HEIGHT_CHANGE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_PROGRAM_ACTION_ON_HEIGHT_CHANGE_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Each PROGRAM_ACTION title has a _DESC partner formed by appending _DESC to the full
        /// title key, giving names that end in _TITLE_DESC.
        /// </summary>
        public static string CONFIG_SHUTTER_PROGRAM_ACTION_ON_HEIGHT_CHANGE_TITLE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_PROGRAM_ACTION_ON_HEIGHT_CHANGE_TITLE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_PROGRAM_ACTION_ON_LAMELLAS_CHANGE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_PROGRAM_ACTION_ON_LAMELLAS_CHANGE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_PROGRAM_ACTION_ON_LAMELLAS_CHANGE_TITLE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_PROGRAM_ACTION_ON_LAMELLAS_CHANGE_TITLE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SHUTTER_TAB, like every key here, returns text; any layout or tab behaviour lives
        /// outside this lookup.
        /// </summary>
        public static string CONFIG_SHUTTER_TAB {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        /// The CONFIG_SHUTTER_TIME group holds CONFIG_SHUTTER_TIME itself plus six label keys,
        /// BLINDS_DOWN, BLINDS_UP, COOLDOWN, DELAY, DOWN and UP, each followed by its _DESC
        /// partner, for thirteen properties.
        /// </summary>
        public static string CONFIG_SHUTTER_TIME {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_BLINDS_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_BLINDS_DOWN", resourceCulture);
            }
        }
        
        /// <summary>
        /// These getters return text only; no duration is read, parsed or converted here, so units
        /// or limits shown to users come entirely from the stored strings.
        /// </summary>
        public static string CONFIG_SHUTTER_TIME_BLINDS_DOWN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_BLINDS_DOWN_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_BLINDS_UP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_BLINDS_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_BLINDS_UP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_BLINDS_UP_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_COOLDOWN {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_COOLDOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_COOLDOWN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_COOLDOWN_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SHUTTER_TIME_DELAY and its description are separate lookups; for example, a
        /// culture lacking only the description still returns the label.
        /// </summary>
        public static string CONFIG_SHUTTER_TIME_DELAY {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_DELAY", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_DELAY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_DELAY_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_DOWN {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_DOWN", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_DOWN_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_DOWN_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SHUTTER_TIME_UP comes after CONFIG_SHUTTER_TIME_DOWN_DESC because D precedes U,
        /// which places the BLINDS_UP pair well above it.
        /// </summary>
        public static string CONFIG_SHUTTER_TIME_UP {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_UP", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TIME_UP_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TIME_UP_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Sort order puts CONFIG_SHUTTER_TYPE_DESC between AWNING and NONE, so position does not
        /// separate the description from the seven single-word keys AWNING, NONE, PROJECTORSCREEN,
        /// ROLLERBLIND, SHUTTER, SKYLIGHT and WINDOWS.
        /// </summary>
        public static string CONFIG_SHUTTER_TYPE_AWNING {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_AWNING", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TYPE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TYPE_NONE {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_NONE", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TYPE_PROJECTORSCREEN {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_PROJECTORSCREEN", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TYPE_ROLLERBLIND {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_ROLLERBLIND", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_SHUTTER_TYPE_SHUTTER repeats the word SHUTTER inside the key; it remains one
        /// whole key and is not confused with CONFIG_SHUTTER_TYPE during lookup.
        /// </summary>
        public static string CONFIG_SHUTTER_TYPE_SHUTTER {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_SHUTTER", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TYPE_SKYLIGHT {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_SKYLIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_SHUTTER_TYPE_WINDOWS {
            get {
                return ResourceManager.GetString("CONFIG_SHUTTER_TYPE_WINDOWS", resourceCulture);
            }
        }
        
        /// <summary>
        /// Four CONFIG_SOURCE keys follow: the bare key, CREATE_NEW, and two MSG_ERROR messages;
        /// reading the error texts raises nothing.
        /// </summary>
        public static string CONFIG_SOURCE {
            get {
                return ResourceManager.GetString("CONFIG_SOURCE", resourceCulture);
            }
        }
        
        public static string CONFIG_SOURCE_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_SOURCE_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_SOURCE_MSG_ERROR_CREATING_SOURCE {
            get {
                return ResourceManager.GetString("CONFIG_SOURCE_MSG_ERROR_CREATING_SOURCE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Returns message text only; no check for an existing source happens here.
        /// </summary>
        public static string CONFIG_SOURCE_MSG_ERROR_SOURCE_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_SOURCE_MSG_ERROR_SOURCE_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        /// <summary>
        /// The CONFIG_STATISTICS_ keys run to the end of this block; several come as label and
        /// _DESC pairs, such as BUTTON_DELETE_CSV with BUTTON_DELETE_CSV_DESC.
        /// </summary>
        public static string CONFIG_STATISTICS_BUTTON_DELETE_CSV {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_BUTTON_DELETE_CSV", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_BUTTON_DELETE_CSV_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_BUTTON_DELETE_CSV_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_COLUMN_HEAD {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_COLUMN_HEAD", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_COLUMN_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_COLUMN_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_STATISTICS_CREATE_NEW_CSV is the base of two longer keys, _PICKER and _VALUE; all
        /// three are independent entries that happen to sort together.
        /// </summary>
        public static string CONFIG_STATISTICS_CREATE_NEW_CSV {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_CSV", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CREATE_NEW_CSV_PICKER {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_CSV_PICKER", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CREATE_NEW_CSV_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_CSV_VALUE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The CREATE_NEW_ family continues with ELEMENT, ELEMENT_DESC, GRAPHIC, IMAGE and
        /// SELECT_OPTION, in key order; none depends on another being read first.
        /// </summary>
        public static string CONFIG_STATISTICS_CREATE_NEW_ELEMENT {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_ELEMENT", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CREATE_NEW_ELEMENT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_ELEMENT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CREATE_NEW_GRAPHIC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_GRAPHIC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CREATE_NEW_IMAGE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_IMAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CREATE_NEW_SELECT_OPTION {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CREATE_NEW_SELECT_OPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_STATISTICS_CSV sorts after every CREATE_NEW_ key because CS follows CR, and heads
        /// its own three longer CSV keys below.
        /// </summary>
        public static string CONFIG_STATISTICS_CSV {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CSV", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CSV_MSG_CONFIRM_DELETE_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CSV_MSG_CONFIRM_DELETE_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CSV_VALUE_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CSV_VALUE_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_CSV_VALUE_SUBTITLE {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_CSV_VALUE_SUBTITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// DESCRIPTION_DESC and FILENAME_DESC have no matching label key in this block; each is
        /// looked up on its own name alone.
        /// </summary>
        public static string CONFIG_STATISTICS_DESCRIPTION_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_DESCRIPTION_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_STATISTICS_FILENAME_DESC {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_FILENAME_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// Last property of the block; it follows the same single-lookup pattern, so adding a key
        /// means adding another getter whose literal equals its name.
        /// </summary>
        public static string CONFIG_STATISTICS_FTP_UPLOAD {
            get {
                return ResourceManager.GetString("CONFIG_STATISTICS_FTP_UPLOAD", resourceCulture);
            }
        }
    }
}
