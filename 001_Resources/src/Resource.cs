/*
 * Serves localized text for configuration screens through static string properties, one per
 * resource key. Every getter makes exactly one call, ResourceManager.GetString with its own key
 * literal and the shared resourceCulture, and returns the result unchanged. Nothing is cached or
 * computed in these properties, so each read is a new lookup that reflects resourceCulture at that
 * moment. Reading the same property twice can therefore give different text if the culture changes
 * in between. The properties share only ResourceManager and resourceCulture, hold no state of
 * their own, and may be read in any order.
 */
namespace Resources {
    public partial class Resource {
        
        /// <summary>
        /// The literal passed to GetString matches the property name, but only the literal decides
        /// which entry is read. Renaming the property keeps the lookup as it is, while editing the
        /// literal sends this property to a different entry. The compiler checks the property name
        /// at each call site but never the literal, so a literal with no matching entry shows up
        /// only at run time.
        /// </summary>
        public static string CONFIG_ECOLOGY_EXPORT_FINGERPRINT {
            get {
                // A loop that reads this property ten times makes ten GetString calls. A caller
                // that shows the same text in several places and wants one language throughout can
                // read it once into a local, rather than relying on resourceCulture staying the
                // same between reads.
                return ResourceManager.GetString("CONFIG_ECOLOGY_EXPORT_FINGERPRINT", resourceCulture);
            }
        }
        
        /// <summary>
        /// This property is linked to CONFIG_ECOLOGY_EXPORT_FINGERPRINT by name only. It reads its
        /// own key ending in _DESC, and nothing here falls back from the description to the title
        /// or the other way, so an absent description never borrows the title text.
        /// </summary>
        public static string CONFIG_ECOLOGY_EXPORT_FINGERPRINT_DESC {
            get {
                // With the standard .NET ResourceManager, GetString returns null when neither the
                // requested culture nor any culture it falls back to has this key. The getter
                // passes that null on, so code that concatenates, measures or trims the text has
                // to allow for it.
                return ResourceManager.GetString("CONFIG_ECOLOGY_EXPORT_FINGERPRINT_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE and
        /// CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ are separate keys with separate getters.
        /// Their similar names create no link, and each returns only the entry stored under its own
        /// exact literal.
        /// </summary>
        public static string CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE", resourceCulture);
            }
        }
        
        /// <summary>
        /// With the .NET ResourceManager, lookup by key is case-sensitive unless IgnoreCase is set
        /// on the manager. The upper-case literal here must therefore match the stored key's case
        /// as well as its letters.
        /// </summary>
        public static string CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key has no _DESC counterpart among these properties, so a caller that shows a label
        /// with a description under it gets only one string for this entry.
        /// </summary>
        public static string CONFIG_ECOLOGY_HEAING_BIO_PRECENT {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_HEAING_BIO_PRECENT", resourceCulture);
            }
        }
        
        /// <summary>
        /// The value label and its unit, CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ and the
        /// _JAZ_UNIT key below, come from two independent lookups. If resourceCulture changes
        /// between reading one and the other, label and unit can come back in different languages.
        /// </summary>
        public static string CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ", resourceCulture);
            }
        }
        
        public static string CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ_UNIT {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ_UNIT", resourceCulture);
            }
        }
        
        public static string CONFIG_ECOLOGY_HEATING_TEMPERATURE_FACTOR {
            get {
                // The .NET ResourceManager accepts a null culture, and GetString then uses the
                // current thread's CurrentUICulture. If resourceCulture is null, the text returned
                // here follows whichever thread reads the property.
                return ResourceManager.GetString("CONFIG_ECOLOGY_HEATING_TEMPERATURE_FACTOR", resourceCulture);
            }
        }
        
        public static string CONFIG_ECOLOGY_IMPORT_FINGERPRINT {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_IMPORT_FINGERPRINT", resourceCulture);
            }
        }
        
        /// <summary>
        /// No getter here does any formatting. If an entry such as this error text holds format
        /// placeholders, the caller must fill them, for example with string.Format, before display.
        /// </summary>
        public static string CONFIG_ECOLOGY_IMPORT_VALIDATION_ERROR {
            get {
                // When the manager can find no resource set at all, not even for the neutral
                // culture, the .NET GetString throws MissingManifestResourceException instead of
                // returning null. That exception passes out of this getter unhandled.
                return ResourceManager.GetString("CONFIG_ECOLOGY_IMPORT_VALIDATION_ERROR", resourceCulture);
            }
        }
        
        public static string CONFIG_ECOLOGY_SUMMARY_HEATING {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_SUMMARY_HEATING", resourceCulture);
            }
        }
        
        public static string CONFIG_ECOLOGY_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ECOLOGY_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_BIO_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_BIO_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The _ELECTICITY_GREEN and _ELECTICITY_NORMAL keys differ only in their last word and are
        /// looked up independently. Nothing here maps an option value to its label, so choosing
        /// which of the two to display is up to the caller.
        /// </summary>
        public static string CONFIG_ENERGY_FINGERPRINT_ELECTICITY_GREEN {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_ELECTICITY_GREEN", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_ELECTICITY_NORMAL {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_ELECTICITY_NORMAL", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST", resourceCulture);
            }
        }
        
        /// <summary>
        /// The ELECTRICITY_COST stem has three getters: the label, _DESC and _PLACEHOLDER. Each is
        /// fetched on its own, and none is combined with or substituted into another here.
        /// </summary>
        public static string CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST_PLACEHOLDER {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST_PLACEHOLDER", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_MIX {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_MIX", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_MIX_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_MIX_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_HEATING {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_HEATING", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_HEATING_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_HEATING_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_SIZE {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_SIZE", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_SIZE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_SIZE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_YEAR {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_YEAR", resourceCulture);
            }
        }
        
        public static string CONFIG_ENERGY_FINGERPRINT_YEAR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_ENERGY_FINGERPRINT_YEAR_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// Members follow key order with an underscore ranked ahead of letters. So
        /// CONFIG_ENERGY_FINGERPRINT_YEAR_DESC comes before CONFIG_ENERGYFLOW_TITLE, and
        /// CONFIG_GROUP_SHUTTER comes before CONFIG_GROUPS_MSG_ERROR_GROUP_ALREADY_EXISTS. A plain
        /// ordinal comparison would reverse both pairs, because 'F' and 'S' have lower codes than
        /// '_'. The order has no effect on lookup.
        /// </summary>
        public static string CONFIG_ENERGYFLOW_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_ENERGYFLOW_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_EXTERNAL_SOURCE_CONNECTED_WITH_TUBE and its _DESC partner are two lookups, and
        /// ON_SELECT and ON_UNSELECT below are paired the same way. SINGNAL_PATH and the six MIXER
        /// keys have no _DESC partner.
        /// </summary>
        public static string CONFIG_EXTERNAL_SOURCE_CONNECTED_WITH_TUBE {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_CONNECTED_WITH_TUBE", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_CONNECTED_WITH_TUBE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_CONNECTED_WITH_TUBE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The six MIXER keys appear in alphabetical order (FIVE, FOUR, ONE, SIX, THREE, TWO), not
        /// in counting order. The class offers one named property per key and no indexed access, so
        /// code that needs the label for mixer 3 has to map that number to
        /// CONFIG_EXTERNAL_SOURCE_MIXER_THREE itself.
        /// </summary>
        public static string CONFIG_EXTERNAL_SOURCE_MIXER_FIVE {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_MIXER_FIVE", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_MIXER_FOUR {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_MIXER_FOUR", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_MIXER_ONE {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_MIXER_ONE", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_MIXER_SIX {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_MIXER_SIX", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_MIXER_THREE {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_MIXER_THREE", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_MIXER_TWO {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_MIXER_TWO", resourceCulture);
            }
        }
        
        /// <summary>
        /// Select and unselect texts come from separate keys. Switching from one state to the other
        /// means reading a different property, not passing a flag to one getter.
        /// </summary>
        public static string CONFIG_EXTERNAL_SOURCE_ON_SELECT {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_ON_SELECT", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_ON_SELECT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_ON_SELECT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_ON_UNSELECT {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_ON_UNSELECT", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_ON_UNSELECT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_ON_UNSELECT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_EXTERNAL_SOURCE_SINGNAL_PATH {
            get {
                return ResourceManager.GetString("CONFIG_EXTERNAL_SOURCE_SINGNAL_PATH", resourceCulture);
            }
        }
        
        /// <summary>
        /// Short keys such as CONFIG_FAX, CONFIG_FILTER and CONFIG_FONT follow the same single-call
        /// pattern as the long ones. Their place between the EXTERNAL_SOURCE and FUNCTION keys
        /// comes from key order alone.
        /// </summary>
        public static string CONFIG_FAX {
            get {
                return ResourceManager.GetString("CONFIG_FAX", resourceCulture);
            }
        }
        
        public static string CONFIG_FILTER {
            get {
                return ResourceManager.GetString("CONFIG_FILTER", resourceCulture);
            }
        }
        
        public static string CONFIG_FONT {
            get {
                return ResourceManager.GetString("CONFIG_FONT", resourceCulture);
            }
        }
        
        public static string CONFIG_FORBIDDEN_MMIS {
            get {
                return ResourceManager.GetString("CONFIG_FORBIDDEN_MMIS", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_FUNCTION_CREATE_NEW_FUNCTION and CONFIG_FUNCTION_EDIT_FUNCTION_CREATE_NEW are two
        /// different keys. Using one where the other was meant still compiles and still returns a
        /// string, so the mix-up shows only as different text at run time.
        /// </summary>
        public static string CONFIG_FUNCTION_CREATE_NEW_FUNCTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_CREATE_NEW_FUNCTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_CHECKBOX {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_CHECKBOX", resourceCulture);
            }
        }
        
        /// <summary>
        /// Under CONFIG_FUNCTION_EDIT_FUNCTION, the CLOUDREMOTE, HTTP_ACCESS and REMOTE stems each
        /// have their own _CHECKBOX, _DESCRIPTION and _PASSWORD_DESCRIPTION keys. Each getter is
        /// bound to its own stem, so text for one kind of access is never drawn from another.
        /// </summary>
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_PASSWORD_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_PASSWORD_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS", resourceCulture);
            }
        }
        
        /// <summary>
        /// Only label text is returned. No address is read, checked or parsed in this getter.
        /// </summary>
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_ALLOWED_IP {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_ALLOWED_IP", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_ALLOWED_IP_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_ALLOWED_IP_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_CHECKBOX {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_CHECKBOX", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_NAME {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_NAME_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_NAME_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_PASSWORD_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_PASSWORD_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_URL_CALL {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_URL_CALL", resourceCulture);
            }
        }
        
        /// <summary>
        /// The four MSG_ERROR keys under CONFIG_FUNCTION_EDIT_FUNCTION (ACCESS_NAME_EMPTY,
        /// NAME_EMPTY, NAME_EXISTS and REMOTE_KEY_EMPTY) only supply message text. The checks that
        /// decide which message applies are not made in these getters.
        /// </summary>
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_ACCESS_NAME_EMPTY {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_ACCESS_NAME_EMPTY", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_NAME_EMPTY {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_NAME_EMPTY", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_NAME_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_NAME_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_REMOTE_KEY_EMPTY {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_REMOTE_KEY_EMPTY", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_NAME {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_DESCRIPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// The HTML_CODE stem has four keys: the label plus _DESCRIPTION, _HEIGHT and _WIDTH. The
        /// CONFIG_FUNCTION_EDIT_FUNCTION keys spell the description suffix _DESCRIPTION, while the
        /// ECOLOGY, ENERGY, EXTERNAL_SOURCE, CONFIG_FUNCTION_PROFILE and IDENTETIES keys use _DESC.
        /// A partner key's suffix therefore cannot be carried over from one group to another.
        /// </summary>
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_DESCRIPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// The _HEIGHT and _WIDTH keys return strings, not numbers, and nothing here converts an
        /// entry into a size.
        /// </summary>
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_HEIGHT {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_HEIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_WIDTH {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_WIDTH", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_PROGRAM_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_PROGRAM_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_CHECKBOX {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_CHECKBOX", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_KEY {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_KEY", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_KEY_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_KEY_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_PASSWORD_DESCRIPTION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_PASSWORD_DESCRIPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// The two RETURN_VALUE keys, SIMPLE_TEXT and XML, give one text per choice.
        /// CONFIG_FUNCTION_RETURN_TYPE further down is a separate key, and none of the three is
        /// derived from another.
        /// </summary>
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_RETURN_VALUE_SIMPLE_TEXT {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_RETURN_VALUE_SIMPLE_TEXT", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_RETURN_VALUE_XML {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_RETURN_VALUE_XML", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_FUNCTION_VALIDATION {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_FUNCTION_VALIDATION", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_EDIT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_EDIT_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_MSG_CHANGES_REQUIRE_RESTART {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_MSG_CHANGES_REQUIRE_RESTART", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_MSG_ERROR_NOT_FOUND {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_MSG_ERROR_NOT_FOUND", resourceCulture);
            }
        }
        
        /// <summary>
        /// Five CONFIG_FUNCTION_PROFILE keys have a _DESC partner: ATTEND_SIM, ENERGY_SAVING,
        /// MAIN_SWITCH, OFF_AWAY and OFF_BED. Four stand alone: GROUP, ROOM, TAB and TITLE. Code
        /// that shows a description for every profile entry will find none for those four among
        /// these properties.
        /// </summary>
        public static string CONFIG_FUNCTION_PROFILE_ATTEND_SIM {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_ATTEND_SIM", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_ATTEND_SIM_DESC {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_ATTEND_SIM_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_ENERGY_SAVING {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_ENERGY_SAVING", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_ENERGY_SAVING_DESC {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_ENERGY_SAVING_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_GROUP {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_GROUP", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_MAIN_SWITCH {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_MAIN_SWITCH", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_MAIN_SWITCH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_MAIN_SWITCH_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_OFF_AWAY {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_OFF_AWAY", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_OFF_AWAY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_OFF_AWAY_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_OFF_BED {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_OFF_BED", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_OFF_BED_DESC {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_OFF_BED_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_ROOM {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_ROOM", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_TAB {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_PROFILE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_PROFILE_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_RETURN_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_RETURN_TYPE", resourceCulture);
            }
        }
        
        public static string CONFIG_FUNCTION_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_FUNCTION_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// As with every member here, the return type is string. BOOL in the key does not make this
        /// getter return or parse a Boolean.
        /// </summary>
        public static string CONFIG_GOTO_ADVANCED_SETTINGS_BOOL {
            get {
                return ResourceManager.GetString("CONFIG_GOTO_ADVANCED_SETTINGS_BOOL", resourceCulture);
            }
        }
        
        public static string CONFIG_GRAFIC_OBJECTS {
            get {
                return ResourceManager.GetString("CONFIG_GRAFIC_OBJECTS", resourceCulture);
            }
        }
        
        public static string CONFIG_GROUP_AUDIO_ZONES {
            get {
                return ResourceManager.GetString("CONFIG_GROUP_AUDIO_ZONES", resourceCulture);
            }
        }
        
        public static string CONFIG_GROUP_DIMMER {
            get {
                return ResourceManager.GetString("CONFIG_GROUP_DIMMER", resourceCulture);
            }
        }
        
        public static string CONFIG_GROUP_EDIT {
            get {
                return ResourceManager.GetString("CONFIG_GROUP_EDIT", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_GROUP_EDIT_0 is a key of its own, not an index applied to CONFIG_GROUP_EDIT. The
        /// getter builds no key from a number and passes its fixed literal like all the others.
        /// </summary>
        public static string CONFIG_GROUP_EDIT_0 {
            get {
                return ResourceManager.GetString("CONFIG_GROUP_EDIT_0", resourceCulture);
            }
        }
        
        public static string CONFIG_GROUP_RELAIS {
            get {
                return ResourceManager.GetString("CONFIG_GROUP_RELAIS", resourceCulture);
            }
        }
        
        public static string CONFIG_GROUP_SHUTTER {
            get {
                return ResourceManager.GetString("CONFIG_GROUP_SHUTTER", resourceCulture);
            }
        }
        
        public static string CONFIG_GROUPS_MSG_ERROR_GROUP_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_GROUPS_MSG_ERROR_GROUP_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_GROUPS_REFERENCE_FOR_GROUP {
            get {
                return ResourceManager.GetString("CONFIG_GROUPS_REFERENCE_FOR_GROUP", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_HEIGHT is resolved separately from
        /// CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_HEIGHT. The two entries may hold the
        /// same text, yet changing one has no effect on what the other returns.
        /// </summary>
        public static string CONFIG_HEIGHT {
            get {
                return ResourceManager.GetString("CONFIG_HEIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_HOTLINE {
            get {
                return ResourceManager.GetString("CONFIG_HOTLINE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Among the IADISPLAY keys, OUTPUTS has _BUTTON_CREATE, _NEW and _TAB, INPUTS has only
        /// _BUTTON_CREATE and _NEW, and PANELS has only _NEW. Each is a distinct lookup, and none
        /// is built from another.
        /// </summary>
        public static string CONFIG_IADISPLAY_INPUTS_BUTTON_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_INPUTS_BUTTON_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_IADISPLAY_INPUTS_NEW {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_INPUTS_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_IADISPLAY_OUTPUTS_BUTTON_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_OUTPUTS_BUTTON_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_IADISPLAY_OUTPUTS_NEW {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_OUTPUTS_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_IADISPLAY_OUTPUTS_TAB {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_OUTPUTS_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_IADISPLAY_PANELS_NEW {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_PANELS_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_IADISPLAY_SCREENSAVER_TAB {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_SCREENSAVER_TAB", resourceCulture);
            }
        }
        
        public static string CONFIG_IADISPLAY_TAB {
            get {
                return ResourceManager.GetString("CONFIG_IADISPLAY_TAB", resourceCulture);
            }
        }
        
        /// <summary>
        /// Keys from here to CONFIG_IDENTETIES_TITLE use the IDENTETIES stem, and those after it
        /// use IDENTITIES. Both are kept exactly as written, and each getter passes its exact
        /// literal, so a caller must pick the property by its full name rather than by a shared
        /// stem.
        /// </summary>
        public static string CONFIG_IDENTETIES {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTETIES_ACTIVE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_ACTIVE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTETIES_ACTIVE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_ACTIVE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTETIES_BUTTON_NEW_IDENTITY {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_BUTTON_NEW_IDENTITY", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTETIES_CATEGORY_VALUE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_CATEGORY_VALUE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_IDENTETIES_MSG_CANNOT_BE_EMPTY and CONFIG_IDENTETIES_READER_MSG_NO_READER only
        /// supply text. The emptiness or reader check that leads to showing them is not performed
        /// by these getters.
        /// </summary>
        public static string CONFIG_IDENTETIES_MSG_CANNOT_BE_EMPTY {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_MSG_CANNOT_BE_EMPTY", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTETIES_NEW_IDENTITY {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_NEW_IDENTITY", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTETIES_READER_MSG_NO_READER {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_READER_MSG_NO_READER", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTETIES_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTETIES_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITIES_CATEGORIES {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_CATEGORIES", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITIES_CATEGORIES_MANAGE {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_CATEGORIES_MANAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITIES_CATEGORY {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_CATEGORY", resourceCulture);
            }
        }
        
        public static string CONFIG_IDENTITIES_CATEGORY_DESC {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_CATEGORY_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The category keys are CONFIG_IDENTITIES_CATEGORY, _CATEGORY_DESC and _CATEGORY_NAME,
        /// plus CONFIG_IDENTETIES_CATEGORY_VALUE_DESC under the other stem. Like every getter here,
        /// this one returns whatever GetString yields for its literal, without checking it.
        /// </summary>
        public static string CONFIG_IDENTITIES_CATEGORY_NAME {
            get {
                return ResourceManager.GetString("CONFIG_IDENTITIES_CATEGORY_NAME", resourceCulture);
            }
        }
    }
}
