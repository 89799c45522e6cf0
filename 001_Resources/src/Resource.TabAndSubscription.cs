/*
 * Exposes read-only static string properties on the partial Resource class, each of which looks up
 * one localized text by a fixed key. Each lookup goes through the class's ResourceManager, with
 * resourceCulture passed as the culture. No property keeps its result, so every read repeats the
 * lookup. The text returned therefore depends on the resource data and on the resourceCulture
 * value at the moment of the read. The properties share only those two members and need no order
 * of calls; any of them may be read at any time and in any sequence.
 */
namespace Resources {
    /// <summary>
    ///   A strongly-typed resource class, for looking up localized strings, etc.
    /// </summary>
    // Diese Klasse wurde von der StronglyTypedResourceBuilder automatisch generiert
    // -Klasse über ein Tool wie ResGen oder Visual Studio automatisch generiert.
    // Um einen Member hinzuzufügen oder zu entfernen, bearbeiten Sie die .ResX-Datei und führen Sie dann ResGen
    // mit der Option /str erneut aus, oder Sie erstellen Ihr VS-Projekt neu.
    public partial class Resource {
        
        /// <summary>
        /// Every getter below follows the same pattern: it passes a string literal equal to the
        /// property name as the lookup key. The literal, not the C# identifier, must match an entry
        /// in the resource data. Renaming the property alone breaks its callers but not the lookup,
        /// while editing the literal alone makes the lookup miss.
        /// </summary>
        public static string SUBSCRIPTION_DESC_SCNES {
            get {
                // A null resourceCulture makes the standard resource manager use the current
                // thread's UI culture. A missing entry falls back through parent cultures to the
                // neutral resources. If no level holds the key, GetString returns null instead of
                // throwing, so a missing key shows up only at runtime as a null string.
                return ResourceManager.GetString("SUBSCRIPTION_DESC_SCNES", resourceCulture);
            }
        }
        
        /// <summary>
        /// The key is matched exactly as written. Resource lookup is case-sensitive unless the
        /// manager's IgnoreCase is turned on, so this literal must stay identical, character for
        /// character, to the stored entry.
        /// </summary>
        public static string SUBSCRIPTION_DESC_STASTISTICS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_STASTISTICS", resourceCulture);
            }
        }

        public static string SUBSCRIPTION_DESC_STATUS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_STATUS", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key is distinct from TAB_ASSISTANT_SUB_SUNSWITCH further down. The two properties
        /// read different entries that may hold different texts, so editing one entry leaves the
        /// other unchanged.
        /// </summary>
        public static string SUBSCRIPTION_DESC_SUNSWITCH {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_SUNSWITCH", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_SYSTEM {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_SYSTEM", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_TIMESWITCH {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_TIMESWITCH", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_DESC_USER_RIGHTS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_DESC_USER_RIGHTS", resourceCulture);
            }
        }

        /// <summary>
        /// FREE_TRIAL_DESC_1 and FREE_TRIAL_DESC_2 are two independent lookups. Nothing in this
        /// class joins them, so a caller that shows both chooses their order and any separator.
        /// </summary>
        public static string SUBSCRIPTION_FREE_TRIAL_DESC_1 {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_FREE_TRIAL_DESC_1", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_FREE_TRIAL_DESC_2 {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_FREE_TRIAL_DESC_2", resourceCulture);
            }
        }
        
        /// <summary>
        /// Returns the stored text unchanged. No trimming, casing or formatting is applied here or
        /// in any other getter of this class.
        /// </summary>
        public static string SUBSCRIPTION_FREE_TRIAL_START_NOW {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_FREE_TRIAL_START_NOW", resourceCulture);
            }
        }

        /// <summary>
        /// Nothing here caches the result, so every read repeats the lookup. A caller that needs
        /// the same text many times in a loop can keep the returned string in a local.
        /// </summary>
        public static string SUBSCRIPTION_FUNCTION_LIMITED_TO_PREMIUM {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_FUNCTION_LIMITED_TO_PREMIUM", resourceCulture);
            }
        }

        public static string SUBSCRIPTION_ALTAVIO_CLOUD_PREMIUM {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_ALTAVIO_CLOUD_PREMIUM", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter takes no arguments, so any value that must appear inside this text has to be
        /// combined with it by the caller after the lookup.
        /// </summary>
        public static string SUBSCRIPTION_INSERT_ADDRESS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_INSERT_ADDRESS", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_MEMBER_NOW {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_MEMBER_NOW", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_PREMIUM_TITLE {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_PREMIUM_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The property is static and get-only, so it cannot be assigned. Changing what it returns
        /// means changing the resource entry, not this code.
        /// </summary>
        public static string SUBSCRIPTION_PROFIT_NOW {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_PROFIT_NOW", resourceCulture);
            }
        }
        public static string SUBSCRIPTION_REQUIRED_FOR_PRG {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_REQUIRED_FOR_PRG", resourceCulture);
            }
        }
        public static string SUBSCRIPTION_START_NOW {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_START_NOW", resourceCulture);
            }
        }
        
        /// <summary>
        /// SUBSCRIBE_NOW and SUBSCRIBE_NOW_SHORT are separate entries, and the short form is not
        /// derived from the long one. A culture lacking either entry falls back for that key alone,
        /// so the two may end up in different languages.
        /// </summary>
        public static string SUBSCRIPTION_SUBSCRIBE_NOW {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_SUBSCRIBE_NOW", resourceCulture);
            }
        }
        /// <summary>
        /// A separate lookup of its own; reading it never reads SUBSCRIPTION_SUBSCRIBE_NOW.
        /// </summary>
        public static string SUBSCRIPTION_SUBSCRIBE_NOW_SHORT {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_SUBSCRIBE_NOW_SHORT", resourceCulture);
            }
        }

        public static string SUBSCRIPTION_SUSPENDED_NOT_PAID {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_SUSPENDED_NOT_PAID", resourceCulture);
            }
        }
        public static string SUBSCRIPTION_SYNC_INVALID {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_SYNC_INVALID", resourceCulture);
            }
        }
        public static string SUBSCRIPTION_THANK_YOU {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_THANK_YOU", resourceCulture);
            }
        }
        /// <summary>
        /// SUBSCRIPTION_TOS and the three numbered parts are four independent keys. No getter reads
        /// another, so a culture may define the whole text, the parts, or both, and nothing here
        /// checks them against each other.
        /// </summary>
        public static string SUBSCRIPTION_TOS {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_TOS", resourceCulture);
            }
        }
        /// <summary>
        /// One of the numbered parts. It is returned on its own, and any joining with the other
        /// parts is left to the caller.
        /// </summary>
        public static string SUBSCRIPTION_TOS_PART1 {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_TOS_PART1", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_TOS_PART2 {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_TOS_PART2", resourceCulture);
            }
        }
        /// <summary>
        /// The last numbered part. Its lookup succeeds or falls back independently of PART1 and
        /// PART2.
        /// </summary>
        public static string SUBSCRIPTION_TOS_PART3 {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_TOS_PART3", resourceCulture);
            }
        }
        
        public static string SUBSCRIPTION_WE_WILL_GET_IN_TOUCH {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_WE_WILL_GET_IN_TOUCH", resourceCulture);
            }
        }

        public static string SUBSCRIPTION_YOU_MUST_ACCEPT {
            get {
                return ResourceManager.GetString("SUBSCRIPTION_YOU_MUST_ACCEPT", resourceCulture);
            }
        }
        
        /// <summary>
        /// From SUCCESS onward the keys drop the SUBSCRIPTION_ prefix. The getter shape stays the
        /// same: one literal key, one GetString call, the current resourceCulture.
        /// </summary>
        public static string SUCCESS {
            get {
                return ResourceManager.GetString("SUCCESS", resourceCulture);
            }
        }
        
        /// <summary>
        /// SUFFIX is returned as plain text. This class appends it to nothing, so where it is added
        /// is decided by callers.
        /// </summary>
        public static string SUFFIX {
            get {
                return ResourceManager.GetString("SUFFIX", resourceCulture);
            }
        }
        
        public static string SUN {
            get {
                return ResourceManager.GetString("SUN", resourceCulture);
            }
        }
        
        public static string SUPPORT_EMAIL_TO_SUPPORT {
            get {
                return ResourceManager.GetString("SUPPORT_EMAIL_TO_SUPPORT", resourceCulture);
            }
        }

        public static string SURNAME {
            get {
                return ResourceManager.GetString("SURNAME", resourceCulture);
            }
        }
        
        /// <summary>
        /// The key is fixed, but the returned text varies with the culture. Code that must
        /// recognise a choice should therefore compare keys or other identifiers, not this
        /// localized text.
        /// </summary>
        public static string SWITZERLAND {
            get {
                return ResourceManager.GetString("SWITZERLAND", resourceCulture);
            }
        }
        
        /// <summary>
        /// SYMBOL and the SYMBOL_* keys below share a prefix only in their names. The resource
        /// manager treats each one as an unrelated entry.
        /// </summary>
        public static string SYMBOL {
            get {
                return ResourceManager.GetString("SYMBOL", resourceCulture);
            }
        }
        
        public static string SYMBOL_COLOR {
            get {
                return ResourceManager.GetString("SYMBOL_COLOR", resourceCulture);
            }
        }
        
        public static string SYMBOL_COLOR_SETTING_DESC {
            get {
                return ResourceManager.GetString("SYMBOL_COLOR_SETTING_DESC", resourceCulture);
            }
        }
        
        public static string SYMBOL_CREATE {
            get {
                return ResourceManager.GetString("SYMBOL_CREATE", resourceCulture);
            }
        }
        
        public static string SYMBOL_DELETE {
            get {
                return ResourceManager.GetString("SYMBOL_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        /// SYMBOL_DELETE_CONFIRM is a separate entry from SYMBOL_DELETE. Reading one never triggers
        /// a lookup of the other, and either may be missing without affecting the other.
        /// </summary>
        public static string SYMBOL_DELETE_CONFIRM {
            get {
                return ResourceManager.GetString("SYMBOL_DELETE_CONFIRM", resourceCulture);
            }
        }
        
        public static string SYMBOL_SETTINGS {
            get {
                return ResourceManager.GetString("SYMBOL_SETTINGS", resourceCulture);
            }
        }
        
        public static string SYMBOL_SETTINGS_CHOOSER_DESC {
            get {
                return ResourceManager.GetString("SYMBOL_SETTINGS_CHOOSER_DESC", resourceCulture);
            }
        }
        
        public static string SYMBOL_VISIBILITY {
            get {
                return ResourceManager.GetString("SYMBOL_VISIBILITY", resourceCulture);
            }
        }
        
        public static string SYMBOL_VISIBILITY_DESC {
            get {
                return ResourceManager.GetString("SYMBOL_VISIBILITY_DESC", resourceCulture);
            }
        }

        /// <summary>
        /// SYSTEM, SUBSCRIPTION_DESC_SYSTEM and TAB_ASSISTANT_SUB_SYSTEM are three keys with three
        /// possibly different texts. Changing one entry does not change the others.
        /// </summary>
        public static string SYSTEM {
            get {
                return ResourceManager.GetString("SYSTEM", resourceCulture);
            }
        }
        
        public static string SYSTEM_CONFIGURATION {
            get {
                return ResourceManager.GetString("SYSTEM_CONFIGURATION", resourceCulture);
            }
        }
        
        public static string SYSTEM_LOCKED {
            get {
                return ResourceManager.GetString("SYSTEM_LOCKED", resourceCulture);
            }
        }
        
        public static string SYSTEM_OVERALL {
            get {
                return ResourceManager.GetString("SYSTEM_OVERALL", resourceCulture);
            }
        }
        
        /// <summary>
        /// TAB_ASSISTANT begins the longest run of keys that share a prefix. Their position in the
        /// source has no effect on lookup, so new properties can be placed anywhere in the class.
        /// </summary>
        public static string TAB_ASSISTANT {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT", resourceCulture);
            }
        }
        
        /// <summary>
        /// Each TAB_ASSISTANT_SUB_* getter returns one entry. Nothing here links a sub key to
        /// TAB_ASSISTANT, so the parent-child relation exists only in the names.
        /// </summary>
        public static string TAB_ASSISTANT_SUB_ADDRESSLIST {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_ADDRESSLIST", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_ALARM_ZONES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_ALARM_ZONES", resourceCulture);
            }
        }

        public static string TAB_ASSISTANT_SUB_ALARMCLOCK {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_ALARMCLOCK", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_BROWSERVERSION {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_BROWSERVERSION", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_BUS_ADRESSES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_BUS_ADRESSES", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_CALENDER {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_CALENDER", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_CLOUD {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_CLOUD", resourceCulture);
            }
        }
        
        /// <summary>
        /// The literal must keep exactly the spelling used in the resource data. Changing the
        /// spelling in the literal alone would make GetString miss the entry, and the property
        /// would return null or fallback text.
        /// </summary>
        public static string TAB_ASSISTANT_SUB_CONSUMTION_MESSUREMENTS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_CONSUMTION_MESSUREMENTS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_CONTROL_LOOPS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_CONTROL_LOOPS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_COOKIES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_COOKIES", resourceCulture);
            }
        }

        public static string TAB_ASSISTANT_SUB_DEVICES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_DEVICES", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_DIRECT_SCRIPT {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_DIRECT_SCRIPT", resourceCulture);
            }
        }

        public static string TAB_ASSISTANT_SUB_DISPLAY {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_DISPLAY", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_ECOLOGY {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_ECOLOGY", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_GROUP {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_GROUP", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_HOUSESTATE {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_HOUSESTATE", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_IMPORT_UND_EXPORT {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_IMPORT_UND_EXPORT", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_INTERFACES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_INTERFACES", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_LISTS_AND_DOCUMENTS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_LISTS_AND_DOCUMENTS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_MEDIA_MIXERS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_MEDIA_MIXERS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_MESSAGE_SYSTEM {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_MESSAGE_SYSTEM", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_MESSAGES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_MESSAGES", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_PERSONS_KEYS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_PERSONS_KEYS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_PRESENCE_SIMULATION {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_PRESENCE_SIMULATION", resourceCulture);
            }
        }

        public static string TAB_ASSISTANT_SUB_PROCESSCONTROL {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_PROCESSCONTROL", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_PROCESSES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_PROCESSES", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_SCENES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_SCENES", resourceCulture);
            }
        }
        
        /// <summary>
        /// As with every key here, the literal is matched as written. Any change to it must be made
        /// in the resource data at the same time.
        /// </summary>
        public static string TAB_ASSISTANT_SUB_SECUIRITYLEVEL {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_SECUIRITYLEVEL", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_SETTINGS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_SETTINGS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_SHARING {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_SHARING", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_STASTISTICS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_STASTISTICS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_SUNSWITCH {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_SUNSWITCH", resourceCulture);
            }
        }

        public static string TAB_ASSISTANT_SUB_SUPPORT {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_SUPPORT", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_SYSTEM {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_SYSTEM", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_TELEFON_CENTRAL {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_TELEFON_CENTRAL", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_TERMINAL_DEVICES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_TERMINAL_DEVICES", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_USER_RIGHTS {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_USER_RIGHTS", resourceCulture);
            }
        }
        
        public static string TAB_ASSISTANT_SUB_VIEWTEMPLATES {
            get {
                return ResourceManager.GetString("TAB_ASSISTANT_SUB_VIEWTEMPLATES", resourceCulture);
            }
        }
        
        /// <summary>
        /// TAB_DASHBOARD, TAB_ENERGY and TAB_MAP stand outside the assistant group but use the same
        /// single-lookup getter.
        /// </summary>
        public static string TAB_DASHBOARD {
            get {
                return ResourceManager.GetString("TAB_DASHBOARD", resourceCulture);
            }
        }
        
        public static string TAB_ENERGY {
            get {
                return ResourceManager.GetString("TAB_ENERGY", resourceCulture);
            }
        }
        
        public static string TAB_MAP {
            get {
                return ResourceManager.GetString("TAB_MAP", resourceCulture);
            }
        }

        public static string TEMPLATE {
            get {
                return ResourceManager.GetString("TEMPLATE", resourceCulture);
            }
        }
        
        public static string TERMINAL {
            get {
                return ResourceManager.GetString("TERMINAL", resourceCulture);
            }
        }
        
        public static string TIME {
            get {
                return ResourceManager.GetString("TIME", resourceCulture);
            }
        }
        
        /// <summary>
        /// The TIMESPAN_* properties return labels only. No TimeSpan or duration is computed or
        /// attached, so code that needs the actual interval must keep it next to the chosen label.
        /// </summary>
        public static string TIMESPAN_DAYS_FOUR {
            get {
                return ResourceManager.GetString("TIMESPAN_DAYS_FOUR", resourceCulture);
            }
        }
        
        public static string TIMESPAN_DAYS_ONE {
            get {
                return ResourceManager.GetString("TIMESPAN_DAYS_ONE", resourceCulture);
            }
        }
        
        public static string TIMESPAN_DAYS_THREE {
            get {
                return ResourceManager.GetString("TIMESPAN_DAYS_THREE", resourceCulture);
            }
        }
        
        public static string TIMESPAN_DAYS_TWO {
            get {
                return ResourceManager.GetString("TIMESPAN_DAYS_TWO", resourceCulture);
            }
        }

        /// <summary>
        /// Hour labels exist for one, two, four, six, eight and twelve hours. A label for three
        /// hours, for example, has no key here and would need a new resource entry and a matching
        /// property.
        /// </summary>
        public static string TIMESPAN_HOUR_EIGHT {
            get {
                return ResourceManager.GetString("TIMESPAN_HOUR_EIGHT", resourceCulture);
            }
        }
        
        public static string TIMESPAN_HOUR_FOUR {
            get {
                return ResourceManager.GetString("TIMESPAN_HOUR_FOUR", resourceCulture);
            }
        }
        
        public static string TIMESPAN_HOUR_ONE {
            get {
                return ResourceManager.GetString("TIMESPAN_HOUR_ONE", resourceCulture);
            }
        }
        
        public static string TIMESPAN_HOUR_SIX {
            get {
                return ResourceManager.GetString("TIMESPAN_HOUR_SIX", resourceCulture);
            }
        }
        
        public static string TIMESPAN_HOUR_TWELVE {
            get {
                return ResourceManager.GetString("TIMESPAN_HOUR_TWELVE", resourceCulture);
            }
        }
        
        public static string TIMESPAN_HOUR_TWO {
            get {
                return ResourceManager.GetString("TIMESPAN_HOUR_TWO", resourceCulture);
            }
        }
        
        /// <summary>
        /// Months have keys for one and three only. Weeks and years have keys for one only, and
        /// days for one through four.
        /// </summary>
        public static string TIMESPAN_MONTHS_ONE {
            get {
                return ResourceManager.GetString("TIMESPAN_MONTHS_ONE", resourceCulture);
            }
        }
        
        public static string TIMESPAN_MONTHS_THREE {
            get {
                return ResourceManager.GetString("TIMESPAN_MONTHS_THREE", resourceCulture);
            }
        }
        
        /// <summary>
        /// TIMESPAN_NOW is a fixed label with no count in its key.
        /// </summary>
        public static string TIMESPAN_NOW {
            get {
                return ResourceManager.GetString("TIMESPAN_NOW", resourceCulture);
            }
        }
        
        public static string TIMESPAN_WEEKS_ONE {
            get {
                return ResourceManager.GetString("TIMESPAN_WEEKS_ONE", resourceCulture);
            }
        }
        
        public static string TIMESPAN_YEARS_ONE {
            get {
                return ResourceManager.GetString("TIMESPAN_YEARS_ONE", resourceCulture);
            }
        }

        public static string TITLE {
            get {
                return ResourceManager.GetString("TITLE", resourceCulture);
            }
        }
        
        public static string TO {
            get {
                return ResourceManager.GetString("TO", resourceCulture);
            }
        }
        
        public static string TOGGLE_ALL {
            get {
                return ResourceManager.GetString("TOGGLE_ALL", resourceCulture);
            }
        }

        public static string TOTAL {
            get {
                return ResourceManager.GetString("TOTAL", resourceCulture);
            }
        }

        public static string TOWN {
            get {
                return ResourceManager.GetString("TOWN", resourceCulture);
            }
        }
        
        public static string TRANSPARENCY {
            get {
                return ResourceManager.GetString("TRANSPARENCY", resourceCulture);
            }
        }
        
        public static string TREBLE {
            get {
                return ResourceManager.GetString("TREBLE", resourceCulture);
            }
        }
        
        public static string TURN_OFF {
            get {
                return ResourceManager.GetString("TURN_OFF", resourceCulture);
            }
        }
        
        public static string TURN_ON {
            get {
                return ResourceManager.GetString("TURN_ON", resourceCulture);
            }
        }
        
        public static string TYPE {
            get {
                return ResourceManager.GetString("TYPE", resourceCulture);
            }
        }

        /// <summary>
        /// Returns text only. Whether anything is licensed is not checked in this getter or
        /// anywhere else in this class.
        /// </summary>
        public static string UNLICENSED_VERSION {
            get {
                return ResourceManager.GetString("UNLICENSED_VERSION", resourceCulture);
            }
        }      
  
        public static string UP {
            get {
                return ResourceManager.GetString("UP", resourceCulture);
            }
        }

        public static string UPDATE {
            get {
                return ResourceManager.GetString("UPDATE", resourceCulture);
            }
        }
        
        public static string UPDATED {
            get {
                return ResourceManager.GetString("UPDATED", resourceCulture);
            }
        }
        
        public static string UPLOAD {
            get {
                return ResourceManager.GetString("UPLOAD", resourceCulture);
            }
        }
        
        public static string UPLOAD_IMAGE {
            get {
                return ResourceManager.GetString("UPLOAD_IMAGE", resourceCulture);
            }
        }

        /// <summary>
        /// The returned value is whatever label text is stored under this key for the culture. No
        /// address is built or validated here.
        /// </summary>
        public static string URL {
            get {
                return ResourceManager.GetString("URL", resourceCulture);
            }
        }
        
        public static string USER_RIGHT_MANAGE {
            get {
                return ResourceManager.GetString("USER_RIGHT_MANAGE", resourceCulture);
            }
        }

        public static string USERNAME {
            get {
                return ResourceManager.GetString("USERNAME", resourceCulture);
            }
        }

        public static string VALIDATION {
            get {
                return ResourceManager.GetString("VALIDATION", resourceCulture);
            }
        }
        
        public static string VALUE {
            get {
                return ResourceManager.GetString("VALUE", resourceCulture);
            }
        }
        
        public static string VERSION {
            get {
                return ResourceManager.GetString("VERSION", resourceCulture);
            }
        }
        
        public static string VERTICAL {
            get {
                return ResourceManager.GetString("VERTICAL", resourceCulture);
            }
        }
        
        public static string VIDEO {
            get {
                return ResourceManager.GetString("VIDEO", resourceCulture);
            }
        }

        public static string VIEW {
            get {
                return ResourceManager.GetString("VIEW", resourceCulture);
            }
        }
        
        public static string VISI_VERSION {
            get {
                return ResourceManager.GetString("VISI_VERSION", resourceCulture);
            }
        }
        
        /// <summary>
        /// An error message key is only handed back as a string. The getter raises nothing and logs
        /// nothing.
        /// </summary>
        public static string VISI2HELPER_MSG_ERROR_INIT {
            get {
                return ResourceManager.GetString("VISI2HELPER_MSG_ERROR_INIT", resourceCulture);
            }
        }
        
        public static string VOLUME {
            get {
                return ResourceManager.GetString("VOLUME", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key sits among the V and W keys, but its position has no effect on lookup. It is
        /// found through its own literal like every other key.
        /// </summary>
        public static string OBLERIO {
            get {
                return ResourceManager.GetString("OBLERIO", resourceCulture);
            }
        }
        
        /// <summary>
        /// Even a long key is a single literal matched whole. No prefix or partial match is
        /// attempted, so every character counts.
        /// </summary>
        public static string WARNING_CURRENT_PROGRAM_CAN_ONLY_BE_EDITED_ON_PC {
            get {
                return ResourceManager.GetString("WARNING_CURRENT_PROGRAM_CAN_ONLY_BE_EDITED_ON_PC", resourceCulture);
            }
        }
        
        public static string WEATHER {
            get {
                return ResourceManager.GetString("WEATHER", resourceCulture);
            }
        }
        
        public static string WEATHER_DATA {
            get {
                return ResourceManager.GetString("WEATHER_DATA", resourceCulture);
            }
        }
        
        public static string WEATHER_SETTINGS {
            get {
                return ResourceManager.GetString("WEATHER_SETTINGS", resourceCulture);
            }
        }

        /// <summary>
        /// WERT and VALUE are separate keys. Each is looked up on its own, and either may be
        /// missing for a culture without affecting the other.
        /// </summary>
        public static string WERT {
            get {
                return ResourceManager.GetString("WERT", resourceCulture);
            }
        }

        public static string WIDTH {
            get {
                return ResourceManager.GetString("WIDTH", resourceCulture);
            }
        }
        
        /// <summary>
        /// The ZERO_CONFIG_* keys from here to the end follow the same pattern. This label carries
        /// no count, so any number shown with it is added by the caller.
        /// </summary>
        public static string ZERO_CONFIG_BUTTON_ADD_MULTIPLE {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_BUTTON_ADD_MULTIPLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// ALTAVIO appears in this key and in SUBSCRIPTION_ALTAVIO_CLOUD_PREMIUM. Each literal
        /// must be kept as written.
        /// </summary>
        public static string ZERO_CONFIG_ALTAVIO_DEVICE_NUMBER {
            get {
                // Uses the same resourceCulture as every other property, so its text switches
                // language together with the rest.
                return ResourceManager.GetString("ZERO_CONFIG_ALTAVIO_DEVICE_NUMBER", resourceCulture);
            }
        }
        
        public static string ZERO_CONFIG_ALTAVIO_DEVICE_NUMBER_DESC {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_ALTAVIO_DEVICE_NUMBER_DESC", resourceCulture);
            }
        }

        public static string ZERO_CONFIG_MSG_ERROR_DEVICE_NEEDS_DESCRIPTION {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_MSG_ERROR_DEVICE_NEEDS_DESCRIPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// The two INSER_* error keys differ only by INVALID_OR_USED versus VALID. Each is a
        /// separate full entry, and this class does not decide which one applies to a given input.
        /// </summary>
        public static string ZERO_CONFIG_MSG_ERROR_INSER_INVALID_OR_USED_DEVICE_NUMBER {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_MSG_ERROR_INSER_INVALID_OR_USED_DEVICE_NUMBER", resourceCulture);
            }
        }
        
        public static string ZERO_CONFIG_MSG_ERROR_INSER_VALID_DEVICE_NUMBER {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_MSG_ERROR_INSER_VALID_DEVICE_NUMBER", resourceCulture);
            }
        }

        /// <summary>
        /// This key and ZERO_CONFIG_MSG_ERROR_DEVICE_NEEDS_DESCRIPTION are distinct entries. No
        /// description is validated in these getters.
        /// </summary>
        public static string ZERO_CONFIG_MSG_ERROR_NO_DESCRIPTION {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_MSG_ERROR_NO_DESCRIPTION", resourceCulture);
            }
        }
        
        public static string ZERO_CONFIG_MSG_SUCCESS_DEVICE_CREATED {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_MSG_SUCCESS_DEVICE_CREATED", resourceCulture);
            }
        }
        
        /// <summary>
        /// ZERO_CONFIG_NEW_DEVICES and ZERO_CONFIG_NEW_DEVICES_NO are independent lookups. The
        /// second is not produced by modifying the first.
        /// </summary>
        public static string ZERO_CONFIG_NEW_DEVICES {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_NEW_DEVICES", resourceCulture);
            }
        }
        
        public static string ZERO_CONFIG_NEW_DEVICES_NO {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_NEW_DEVICES_NO", resourceCulture);
            }
        }
        
        /// <summary>
        /// The text is returned as stored, with no count substituted. If the entry holds a format
        /// placeholder, the caller must supply the number after this lookup, for example with
        /// string.Format, and the argument count must match the placeholders or formatting throws.
        /// </summary>
        public static string ZERO_CONFIG_SUCCESS_X_DEVICES_CREATED {
            get {
                return ResourceManager.GetString("ZERO_CONFIG_SUCCESS_X_DEVICES_CREATED", resourceCulture);
            }
        }
    }
}
