/*
 * Exposes localized text as static read-only string properties, under key prefixes such as
 * CONFIG_METEO_, CONFIG_METER_, CONFIG_METERING_, CONFIG_MSG_ and CONFIG_MUSIC_. Each getter
 * passes its own name, written as a string literal, together with the shared resourceCulture value
 * to ResourceManager.GetString, and returns whatever that call gives back, unchanged. Nothing is
 * cached, so each read does a new lookup and uses the value resourceCulture holds at that moment.
 * The getters only read those two members and never assign them. The properties are laid out in
 * key order, with an underscore sorting before letters.
 */
namespace Resources
{
    public partial class Resource {
        
        /// <summary>
        /// Every getter here has this shape: the key literal repeats the property name character
        /// for character, and that literal is the only link to the stored entry. Renaming the
        /// property does not change the literal, so the lookup keeps finding its entry. Editing the
        /// literal alone points the property at a different entry, or at none.
        /// </summary>
        public static string CONFIG_METEO_DISPLAY_UPDATE_INTERVAL {
            get {
                // resourceCulture is read on every call rather than captured once. If it is
                // reassigned between two reads of this property, the second read can return text
                // for the new culture, while a caller still holding the first result keeps showing
                // the old text.
                return ResourceManager.GetString("CONFIG_METEO_DISPLAY_UPDATE_INTERVAL", resourceCulture);
            }
        }
        
        /// <summary>
        /// The _DESC variant is a separate lookup with its own key and is not derived from the
        /// label above it. Either entry can exist without the other, and changing the text of one
        /// leaves the other unchanged.
        /// </summary>
        public static string CONFIG_METEO_DISPLAY_UPDATE_INTERVAL_DESC {
            get {
                // This getter uses the same resourceCulture as the label getter above. The two
                // texts therefore come out in one language only as long as that value does not
                // change between the two reads.
                return ResourceManager.GetString("CONFIG_METEO_DISPLAY_UPDATE_INTERVAL_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter returns whatever the lookup gives for CONFIG_METEO_MAX. No trimming,
        /// formatting or fallback text is applied here, so a caller sees the stored entry exactly
        /// as it is.
        /// </summary>
        public static string CONFIG_METEO_MAX {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MAX", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_MAX_VALUE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MAX_VALUE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// Because the lookup is by name, this literal and its stored entry must carry the same
        /// letters. A change of spelling has to be made in both places together, or the property
        /// stops reaching its text.
        /// </summary>
        public static string CONFIG_METEO_MESSUREMENTS {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MESSUREMENTS", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key comes before CONFIG_METEO_MIN_VALUE_DESC because the ordering puts a key ahead
        /// of any longer key it prefixes. New keys that extend an existing one go directly after
        /// it.
        /// </summary>
        public static string CONFIG_METEO_MIN {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MIN", resourceCulture);
            }
        }
        
        /// <summary>
        /// This description mirrors CONFIG_METEO_MAX_VALUE_DESC only in shape. The two share no
        /// text through code, so any parallel wording between them has to be kept in the stored
        /// entries themselves.
        /// </summary>
        public static string CONFIG_METEO_MIN_VALUE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MIN_VALUE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// Message texts under CONFIG_METEO_MSG_ are fetched the same way as the labels. If a
        /// stored text contains placeholders, the caller has to fill them, because this getter
        /// hands back the raw string.
        /// </summary>
        public static string CONFIG_METEO_MSG_CHANGE_CONFIRM {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MSG_CHANGE_CONFIRM", resourceCulture);
            }
        }
        
        /// <summary>
        /// The _ERROR entry that follows is looked up on its own. A caller that shows this
        /// confirmation and then the failure text makes two separate lookups, each using
        /// resourceCulture as it stands at that moment.
        /// </summary>
        public static string CONFIG_METEO_MSG_DELETE_ALL_RECORDINGS {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MSG_DELETE_ALL_RECORDINGS", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_MSG_DELETE_ALL_RECORDINGS_ERROR {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MSG_DELETE_ALL_RECORDINGS_ERROR", resourceCulture);
            }
        }
        
        /// <summary>
        /// The three CONFIG_METEO_MSG_ERR_ keys run CREATE_TRIGGER, METEO_NOT_FOUND,
        /// TRIGGER_DELETE, ordered by the letter after ERR_ (C, M, T). A new error key belongs at
        /// the position its own letters give.
        /// </summary>
        public static string CONFIG_METEO_MSG_ERR_CREATE_TRIGGER {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MSG_ERR_CREATE_TRIGGER", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter takes no argument, so this text cannot name the missing item by itself. Any
        /// specific detail has to be added by the caller around the returned string.
        /// </summary>
        public static string CONFIG_METEO_MSG_ERR_METEO_NOT_FOUND {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MSG_ERR_METEO_NOT_FOUND", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_MSG_ERR_TRIGGER_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_MSG_ERR_TRIGGER_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        /// Even a short key like this one goes through the full GetString call on every read. A
        /// caller that reads it inside a loop repeats the lookup each time, because nothing here
        /// stores the result.
        /// </summary>
        public static string CONFIG_METEO_NOW {
            get {
                return ResourceManager.GetString("CONFIG_METEO_NOW", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter touches only its own key. It never checks whether a matching label entry is
        /// present, so a description can be shown without one.
        /// </summary>
        public static string CONFIG_METEO_NUMBER_FORMAT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_NUMBER_FORMAT_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// Here the _DESC key comes before the _TITLE key because D sorts before T. The two are
        /// read separately, so a screen that pairs them makes one lookup per string.
        /// </summary>
        public static string CONFIG_METEO_PROGRAM_ACTION_ON_RECIEVE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_PROGRAM_ACTION_ON_RECIEVE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_PROGRAM_ACTION_ON_RECIEVE_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_PROGRAM_ACTION_ON_RECIEVE_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The four timeout keys run ON_TIMEOUT_DESC, ON_TIMEOUT_RESET_DESC,
        /// ON_TIMEOUT_RESET_TITLE, ON_TIMEOUT_TITLE. After ON_TIMEOUT_ the letters D, R, R, T
        /// decide the order, and the two RESET entries are then split by DESC before TITLE.
        /// </summary>
        public static string CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_RESET_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_RESET_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_RESET_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_RESET_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key, its _DESC entry and its _VISIBLE entry are three unrelated lookups as far as
        /// this code goes. No getter combines them or checks one against another.
        /// </summary>
        public static string CONFIG_METEO_SENDER_TIMEOUT {
            get {
                return ResourceManager.GetString("CONFIG_METEO_SENDER_TIMEOUT", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_SENDER_TIMEOUT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_SENDER_TIMEOUT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_SENDER_TIMEOUT_VISIBLE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_SENDER_TIMEOUT_VISIBLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter returns text only and takes no value. Any number displayed with this label is
        /// supplied by the caller.
        /// </summary>
        public static string CONFIG_METEO_THRESHOLD_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_THRESHOLD_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TITLE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TITLE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TRIGGER_DEFINE_TRIGGER {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_DEFINE_TRIGGER", resourceCulture);
            }
        }
        
        /// <summary>
        /// The delete label and its confirmation text are separate keys. A dialog that needs both
        /// reads two properties and so makes two lookups.
        /// </summary>
        public static string CONFIG_METEO_TRIGGER_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TRIGGER_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        /// <summary>
        /// This literal must match its entry letter for letter. It is spelled differently from
        /// CONFIG_METEO_MESSUREMENTS, so a search on one shared stem will not find both.
        /// </summary>
        public static string CONFIG_METEO_TRIGGER_NO_MESSURMENT_DATA {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_NO_MESSURMENT_DATA", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_METEO_TRIGGER_PRG and CONFIG_METEO_TRIGGER_RULE_PRG, each with a _DESC entry,
        /// make four separate keys. The PRG pair sorts first because P precedes R.
        /// </summary>
        public static string CONFIG_METEO_TRIGGER_PRG {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_PRG", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TRIGGER_PRG_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_PRG_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TRIGGER_RULE_PRG {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_RULE_PRG", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TRIGGER_RULE_PRG_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_RULE_PRG_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key sorts after RULE_PRG_DESC and before VALUE_TYPE because, after
        /// CONFIG_METEO_TRIGGER_, T falls between R and V.
        /// </summary>
        public static string CONFIG_METEO_TRIGGER_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_TITLE", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_METEO_TRIGGER_VALUE_TYPE and the CONFIG_METEO_VALUE_TYPE_CHOICE_ keys share a
        /// name segment but no code. This label is looked up under its own name, and none of the
        /// choice getters depend on it.
        /// </summary>
        public static string CONFIG_METEO_TRIGGER_VALUE_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_VALUE_TYPE", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_TRIGGER_VALUE_TYPE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGER_VALUE_TYPE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key comes after every CONFIG_METEO_TRIGGER_ key. For example,
        /// CONFIG_METEO_TRIGGER_VALUE_TYPE_DESC precedes CONFIG_METEO_TRIGGERS because the
        /// underscore after TRIGGER is ordered before the letter S.
        /// </summary>
        public static string CONFIG_METEO_TRIGGERS {
            get {
                return ResourceManager.GetString("CONFIG_METEO_TRIGGERS", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_METEO_UNIT_DESC sorts before CONFIG_METEO_UNIT_TYPE because D comes before T.
        /// CONFIG_METEO_UNIT_TYPE_DESC then follows its shorter prefix, and each of the three is
        /// fetched on its own.
        /// </summary>
        public static string CONFIG_METEO_UNIT_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_UNIT_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_UNIT_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_UNIT_TYPE", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_UNIT_TYPE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METEO_UNIT_TYPE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The eleven CONFIG_METEO_VALUE_TYPE_CHOICE_ getters, from DIRECTION to VOLT, each return
        /// one choice label. This code gives them no order other than key order and no link to any
        /// value they might stand for, so a list built from them gets its order and meaning from
        /// the caller.
        /// </summary>
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_DIRECTION {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_DIRECTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key sorts directly before _HUMIDITY because it is a prefix of it. Like the other
        /// choices, it is a plain key lookup with nothing added.
        /// </summary>
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_H {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_H", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_HUMIDITY {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_HUMIDITY", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_LUMOSITY {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_LUMOSITY", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_POWER {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_POWER", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_PRESSURE {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_PRESSURE", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_RAIN {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_RAIN", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_SETPOINT {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_SETPOINT", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_SPEED {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_SPEED", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_UV {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_UV", resourceCulture);
            }
        }
        
        public static string CONFIG_METEO_VALUE_TYPE_CHOICE_VOLT {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUE_TYPE_CHOICE_VOLT", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key closes the CONFIG_METEO_ block and comes after every
        /// CONFIG_METEO_VALUE_TYPE_CHOICE_ key, by the same underscore-before-letter rule that
        /// places TRIGGERS after the TRIGGER_ keys.
        /// </summary>
        public static string CONFIG_METEO_VALUES {
            get {
                return ResourceManager.GetString("CONFIG_METEO_VALUES", resourceCulture);
            }
        }
        
        /// <summary>
        /// The CONFIG_METER_ keys follow the CONFIG_METEO_ block because, at the fifth letter, R
        /// follows O. They precede the CONFIG_METERING_ keys because the underscore after METER
        /// sorts before I.
        /// </summary>
        public static string CONFIG_METER_ADDRESS_CONSUMPTION {
            get {
                return ResourceManager.GetString("CONFIG_METER_ADDRESS_CONSUMPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// Consumption and production variants are separate keys throughout this block. Changing
        /// one side's wording needs an edit to that side's own entry, because no getter here
        /// derives one from the other.
        /// </summary>
        public static string CONFIG_METER_ADDRESS_PRODUCTION {
            get {
                return ResourceManager.GetString("CONFIG_METER_ADDRESS_PRODUCTION", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_ADJUSTED_RULE_CONSUMPTION {
            get {
                return ResourceManager.GetString("CONFIG_METER_ADJUSTED_RULE_CONSUMPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key sits between the CONSUMPTION and PRODUCTION rule keys purely by key order. Its
        /// getter takes no argument, so it returns the same text whichever rule it is shown next
        /// to.
        /// </summary>
        public static string CONFIG_METER_ADJUSTED_RULE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METER_ADJUSTED_RULE_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_ADJUSTED_RULE_PRODUCTION {
            get {
                return ResourceManager.GetString("CONFIG_METER_ADJUSTED_RULE_PRODUCTION", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_CONFIGURE {
            get {
                return ResourceManager.GetString("CONFIG_METER_CONFIGURE", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_INTERFACE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METER_INTERFACE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The unit appears only in the key's text. The getter returns a label and performs no
        /// conversion, so any seconds value entered against it has to be parsed and checked by the
        /// caller.
        /// </summary>
        public static string CONFIG_METER_READ_INTERVAL_IN_SECONDS {
            get {
                return ResourceManager.GetString("CONFIG_METER_READ_INTERVAL_IN_SECONDS", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_READ_INTERVAL_IN_SECONDS_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METER_READ_INTERVAL_IN_SECONDS_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_TRIGGER_CONSUMPTION {
            get {
                return ResourceManager.GetString("CONFIG_METER_TRIGGER_CONSUMPTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// The POPUP_MAX key sorts before POPUP_MIN because A precedes I. Both return wording only,
        /// so which limit a popup enforces is not decided here.
        /// </summary>
        public static string CONFIG_METER_TRIGGER_CONSUMPTION_POPUP_MAX {
            get {
                return ResourceManager.GetString("CONFIG_METER_TRIGGER_CONSUMPTION_POPUP_MAX", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_TRIGGER_CONSUMPTION_POPUP_MIN {
            get {
                return ResourceManager.GetString("CONFIG_METER_TRIGGER_CONSUMPTION_POPUP_MIN", resourceCulture);
            }
        }
        
        /// <summary>
        /// This single popup title sits between the consumption and production groups by key order,
        /// since the O of POPUP precedes the R of PRODUCTION. It takes no argument, so its text is
        /// the same for both groups.
        /// </summary>
        public static string CONFIG_METER_TRIGGER_POPUP_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METER_TRIGGER_POPUP_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_TRIGGER_PRODUCTION {
            get {
                return ResourceManager.GetString("CONFIG_METER_TRIGGER_PRODUCTION", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_TRIGGER_PRODUCTION_POPUP_MAX {
            get {
                return ResourceManager.GetString("CONFIG_METER_TRIGGER_PRODUCTION_POPUP_MAX", resourceCulture);
            }
        }
        
        public static string CONFIG_METER_TRIGGER_PRODUCTION_POPUP_MIN {
            get {
                return ResourceManager.GetString("CONFIG_METER_TRIGGER_PRODUCTION_POPUP_MIN", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_ADD_DATA_MSG_CHOOSE_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_METERING_ADD_DATA_MSG_CHOOSE_TYPE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The diagram choices come back as display text only, with no index or code value
        /// attached. Code that matches a selection should not compare against these strings,
        /// because they change with resourceCulture.
        /// </summary>
        public static string CONFIG_METERING_CHOICE_AREA_DIAGRAM {
            get {
                return ResourceManager.GetString("CONFIG_METERING_CHOICE_AREA_DIAGRAM", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_CHOICE_BAR_DIAGRAM {
            get {
                return ResourceManager.GetString("CONFIG_METERING_CHOICE_BAR_DIAGRAM", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_CHOOSE_DIAGRAM_TYPE {
            get {
                return ResourceManager.GetString("CONFIG_METERING_CHOOSE_DIAGRAM_TYPE", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_CHOOSE_DIAGRAM_TYPE_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METERING_CHOOSE_DIAGRAM_TYPE_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_METERING_CONSUMPTION is a different key from CONFIG_METER_TRIGGER_CONSUMPTION and
        /// CONFIG_METER_ADDRESS_CONSUMPTION. Each getter is bound to one literal, so texts that
        /// happen to read alike are still stored and changed one by one.
        /// </summary>
        public static string CONFIG_METERING_CONSUMPTION {
            get {
                return ResourceManager.GetString("CONFIG_METERING_CONSUMPTION", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_CREATE_NEW_METER {
            get {
                return ResourceManager.GetString("CONFIG_METERING_CREATE_NEW_METER", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_CREATE_NEW_METER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_METERING_CREATE_NEW_METER_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The names ELECTRICITY, GAS, HEATING and WATER are interleaved with other
        /// CONFIG_METERING_ keys such as METER, NET and TITLE purely by key order. Nothing here
        /// groups them, so reading them as one list means naming each property.
        /// </summary>
        public static string CONFIG_METERING_ELECTRICITY {
            get {
                return ResourceManager.GetString("CONFIG_METERING_ELECTRICITY", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_GAS {
            get {
                return ResourceManager.GetString("CONFIG_METERING_GAS", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_HEATING {
            get {
                return ResourceManager.GetString("CONFIG_METERING_HEATING", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_METER {
            get {
                return ResourceManager.GetString("CONFIG_METERING_METER", resourceCulture);
            }
        }
        
        /// <summary>
        /// The getter takes no argument, so this text cannot name the meter that already exists.
        /// Any specific detail has to be added by the caller.
        /// </summary>
        public static string CONFIG_METERING_MSG_ERR_METER_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_METERING_MSG_ERR_METER_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_NET {
            get {
                return ResourceManager.GetString("CONFIG_METERING_NET", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_PRODUCTION {
            get {
                return ResourceManager.GetString("CONFIG_METERING_PRODUCTION", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_TITLE {
            get {
                return ResourceManager.GetString("CONFIG_METERING_TITLE", resourceCulture);
            }
        }
        
        public static string CONFIG_METERING_WATER {
            get {
                return ResourceManager.GetString("CONFIG_METERING_WATER", resourceCulture);
            }
        }
        
        public static string CONFIG_MIN_HEIGHT {
            get {
                return ResourceManager.GetString("CONFIG_MIN_HEIGHT", resourceCulture);
            }
        }
        
        public static string CONFIG_MIN_VALUE {
            get {
                return ResourceManager.GetString("CONFIG_MIN_VALUE", resourceCulture);
            }
        }
        
        public static string CONFIG_MIN_WIDTH {
            get {
                return ResourceManager.GetString("CONFIG_MIN_WIDTH", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_MIXER_BUTTON_CREATE_NEW and CONFIG_MIXER_CREATE_NEW differ only by the BUTTON_
        /// segment. A caller that picks the wrong one gets a different entry with no error raised,
        /// because each lookup stands on its own.
        /// </summary>
        public static string CONFIG_MIXER_BUTTON_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MIXER_BUTTON_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_MIXER_BUTTON_EDIT_TOOLTIP {
            get {
                return ResourceManager.GetString("CONFIG_MIXER_BUTTON_EDIT_TOOLTIP", resourceCulture);
            }
        }
        
        public static string CONFIG_MIXER_CONFIGURATION {
            get {
                return ResourceManager.GetString("CONFIG_MIXER_CONFIGURATION", resourceCulture);
            }
        }
        
        public static string CONFIG_MIXER_CREATE_NEW {
            get {
                return ResourceManager.GetString("CONFIG_MIXER_CREATE_NEW", resourceCulture);
            }
        }
        
        public static string CONFIG_MIXER_PATH_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MIXER_PATH_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        /// The text is returned unchanged. If it spans several lines, those breaks come from the
        /// stored entry, because the getter adds none.
        /// </summary>
        public static string CONFIG_MMI_ONE_PER_LINE {
            get {
                return ResourceManager.GetString("CONFIG_MMI_ONE_PER_LINE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_CONFIRM_DELETE_INFO {
            get {
                return ResourceManager.GetString("CONFIG_MSG_CONFIRM_DELETE_INFO", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_CONFIRM_RENAME {
            get {
                return ResourceManager.GetString("CONFIG_MSG_CONFIRM_RENAME", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_COPY_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MSG_COPY_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_DATA_SUCCESSFULLY_SAVED {
            get {
                return ResourceManager.GetString("CONFIG_MSG_DATA_SUCCESSFULLY_SAVED", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_DIRECTORY_SUCCESSFULLY_DUPLICATED {
            get {
                return ResourceManager.GetString("CONFIG_MSG_DIRECTORY_SUCCESSFULLY_DUPLICATED", resourceCulture);
            }
        }
        
        /// <summary>
        /// Error texts under CONFIG_MSG_ERR_ and CONFIG_MSG_ERROR_ form two runs that meet here.
        /// The ERR_ keys come first because the underscore after ERR sorts before O, so a new key's
        /// position depends on which of the two stems it uses.
        /// </summary>
        public static string CONFIG_MSG_ERR_NO_CONNECTION {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERR_NO_CONNECTION", resourceCulture);
            }
        }
        
        /// <summary>
        /// No limit is part of this getter, which returns only wording. Whatever bound leads to
        /// this message is not known here.
        /// </summary>
        public static string CONFIG_MSG_ERR_NUMBER_TOO_LARGE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERR_NUMBER_TOO_LARGE", resourceCulture);
            }
        }
        
        /// <summary>
        /// The success counterpart, CONFIG_MSG_SUCCESS_SCRIPT_OK, sits much further down under S.
        /// The two are not linked in code, so a screen that shows a script result picks between the
        /// two properties itself.
        /// </summary>
        public static string CONFIG_MSG_ERR_SCRIPT_ERROR {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERR_SCRIPT_ERROR", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_CANNOT_DUPLICATE_DIRECTORY {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_CANNOT_DUPLICATE_DIRECTORY", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_DIRECTORY_CANNOT_BE_RENAMED {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_DIRECTORY_CANNOT_BE_RENAMED", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_FILE_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_FILE_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_FORMAT_ERROR_IMAGE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_FORMAT_ERROR_IMAGE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_FORMAT_ERROR_XML {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_FORMAT_ERROR_XML", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_INFOPANEL_EXISTS_ALREADY {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_INFOPANEL_EXISTS_ALREADY", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_INSERT_NAME {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_INSERT_NAME", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_NO_NAME_CHANGE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_NO_NAME_CHANGE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_ON_CREATE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_ON_CREATE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_PARAMETER_PATH_MISSING_FROM_URL {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_PARAMETER_PATH_MISSING_FROM_URL", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_ERROR_SYMBOL_INVALID {
            get {
                return ResourceManager.GetString("CONFIG_MSG_ERROR_SYMBOL_INVALID", resourceCulture);
            }
        }
        
        /// <summary>
        /// The digit is part of the literal and sorts before letters, which places this key ahead
        /// of the CONFIG_MSG_INFO_PANEL_NO_ keys. The getter does no substitution on the returned
        /// text.
        /// </summary>
        public static string CONFIG_MSG_INFO_PANEL_0_CANNOT_BE_REACHED {
            get {
                return ResourceManager.GetString("CONFIG_MSG_INFO_PANEL_0_CANNOT_BE_REACHED", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_INFO_PANEL_NO_APPS_AVAILIBLE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_INFO_PANEL_NO_APPS_AVAILIBLE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_INFO_PANEL_NO_APPS_INSTALLED {
            get {
                return ResourceManager.GetString("CONFIG_MSG_INFO_PANEL_NO_APPS_INSTALLED", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_INFO_USE_PARAMETER_P1_TO_P9 {
            get {
                return ResourceManager.GetString("CONFIG_MSG_INFO_USE_PARAMETER_P1_TO_P9", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_INSTALLING_APPS_FROM_CLOUD {
            get {
                return ResourceManager.GetString("CONFIG_MSG_INSTALLING_APPS_FROM_CLOUD", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_NAME_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MSG_NAME_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_NO_ADDITIONAL_PARAMETER {
            get {
                return ResourceManager.GetString("CONFIG_MSG_NO_ADDITIONAL_PARAMETER", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_NO_PROGRAM_PRESENT {
            get {
                return ResourceManager.GetString("CONFIG_MSG_NO_PROGRAM_PRESENT", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_PLEASE_SELECT_CATEGORY {
            get {
                return ResourceManager.GetString("CONFIG_MSG_PLEASE_SELECT_CATEGORY", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_PROCESS_STILL_RUNNING {
            get {
                return ResourceManager.GetString("CONFIG_MSG_PROCESS_STILL_RUNNING", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_PROGRAM_NEEDS_TO_BE_EDITED_IN_PROFESSIONAL_MODE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_PROGRAM_NEEDS_TO_BE_EDITED_IN_PROFESSIONAL_MODE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_SUCCESS_SCRIPT_OK {
            get {
                return ResourceManager.GetString("CONFIG_MSG_SUCCESS_SCRIPT_OK", resourceCulture);
            }
        }
        
        /// <summary>
        /// The numbered keys _1 and _2 are two separate entries, each read through its own
        /// property. The getters join nothing, so a caller that shows both texts together decides
        /// their order and spacing.
        /// </summary>
        public static string CONFIG_MSG_UNLICENED_1 {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_1", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UNLICENED_2 {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_2", resourceCulture);
            }
        }
        
        /// <summary>
        /// The OPTION_ keys pair a short label with a _DESC text, for example FIND_INTEGRATOR and
        /// FIND_INTEGRATOR_DESC. BUY_SERVER sorts before BUY_SEVER_DESC because R precedes V, and
        /// each literal must match its entry exactly as written.
        /// </summary>
        public static string CONFIG_MSG_UNLICENED_ON_LICENED_SEVER {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_ON_LICENED_SEVER", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UNLICENED_OPTION_BUY_LICENSE {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_OPTION_BUY_LICENSE", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UNLICENED_OPTION_BUY_NOW {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_OPTION_BUY_NOW", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UNLICENED_OPTION_BUY_SERVER {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_OPTION_BUY_SERVER", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UNLICENED_OPTION_BUY_SEVER_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_OPTION_BUY_SEVER_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UNLICENED_OPTION_FIND_INTEGRATOR {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_OPTION_FIND_INTEGRATOR", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UNLICENED_OPTION_FIND_INTEGRATOR_DESC {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UNLICENED_OPTION_FIND_INTEGRATOR_DESC", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_UPLOAD_FILE_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MSG_UPLOAD_FILE_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MSG_WELCOME_TO_ALTAVIO {
            get {
                return ResourceManager.GetString("CONFIG_MSG_WELCOME_TO_ALTAVIO", resourceCulture);
            }
        }
        
        /// <summary>
        /// CONFIG_MUSIC_ALBUM and CONFIG_MUSIC_ALBUMS are separate entries, not one word with a
        /// plural rule applied in code. Each getter returns its stored form as it is.
        /// </summary>
        public static string CONFIG_MUSIC_ALBUM {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_ALBUM", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_ALBUMS {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_ALBUMS", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_DIRECTORY_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_DIRECTORY_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        /// <summary>
        /// Several similar texts live under different keys: CONFIG_MSG_ERROR_FILE_ALREADY_EXISTS,
        /// CONFIG_MSG_UPLOAD_FILE_ALREADY_EXISTS and this one. Each getter reads only its own key,
        /// so new wording in one entry does not carry over to the others.
        /// </summary>
        public static string CONFIG_MUSIC_FILE_ALREADY_EXISTS {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_FILE_ALREADY_EXISTS", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_FILE_PATH {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_FILE_PATH", resourceCulture);
            }
        }
        
        public static string CONFIG_MUSIC_MANAGE {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_MANAGE", resourceCulture);
            }
        }
        
        /// <summary>
        /// This key follows CONFIG_MUSIC_MANAGE, which it extends, and is the last one here. A new
        /// CONFIG_MUSIC_ key that sorts after it belongs below it.
        /// </summary>
        public static string CONFIG_MUSIC_MANAGE_STORE {
            get {
                return ResourceManager.GetString("CONFIG_MUSIC_MANAGE_STORE", resourceCulture);
            }
        }
    }
}
