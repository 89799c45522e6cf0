/*
 * Exposes localized text entries as static read-only string properties on Resource. Each getter
 * fetches its text by a string key from the shared Resource.ResourceManager, using the culture
 * held in Resource.resourceCulture. No getter stores its result, so every read does a fresh lookup
 * that follows whatever culture is set at that moment. The getters are independent of one another
 * and share only those two static members. They take no arguments and need no call order or setup
 * step from the caller.
 */
namespace Resources
{
	public partial class Resource
	{
		/// <summary>
		/// Every property has one shape: the property name and the key string passed to GetString
		/// are spelled the same, so the name acts as a typed handle for one entry in the resource
		/// data. Renaming only the property keeps the lookup working. Editing only the key string
		/// breaks it unless an entry with the new key exists.
		/// </summary>
		public static string ICON
		{
			get
			{
				// When resourceCulture is null, ResourceManager.GetString uses the current UI
				// culture of the calling thread. Two threads with different UI cultures can
				// therefore read different text from this same property at the same time.
				return Resource.ResourceManager.GetString("ICON", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_ALARM
		{
			get
			{
				// The lookup walks the culture fallback chain. For example, if resourceCulture is
				// fr-CH and that culture has no ICON_CHOICE_ALARM entry, the manager tries fr next
				// and then the neutral resources, returning the first match it finds.
				return Resource.ResourceManager.GetString("ICON_CHOICE_ALARM", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_ALL_BLINDS_DOWN
		{
			get
			{
				// If no culture along the chain, the neutral resources included, holds the key,
				// GetString returns null rather than throwing. A caller that calls a method on
				// this value must be ready for null.
				return Resource.ResourceManager.GetString("ICON_CHOICE_ALL_BLINDS_DOWN", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_ALL_BLINDS_UP
		{
			get
			{
				// GetString throws MissingManifestResourceException only when it can find no
				// usable resource set for the neutral culture at all. That differs from a single
				// missing key, which yields null.
				return Resource.ResourceManager.GetString("ICON_CHOICE_ALL_BLINDS_UP", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_ALL_LIGHTS_OFF
		{
			get
			{
				// An entry stored with empty text comes back as an empty string, not null. A
				// caller can therefore tell a key that exists but is blank from a key that is
				// absent in every culture.
				return Resource.ResourceManager.GetString("ICON_CHOICE_ALL_LIGHTS_OFF", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_ALL_LIGHTS_ON
		{
			get
			{
				// These properties have getters only, so their text cannot be replaced through
				// them at runtime. Changing a displayed string means changing the resource data
				// for that key in the relevant culture.
				return Resource.ResourceManager.GetString("ICON_CHOICE_ALL_LIGHTS_ON", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_BLIND_ERROR
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_BLIND_ERROR", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_BLINDS_DOWN
		{
			get
			{
				// Keys that share a prefix, like the ICON_CHOICE_ entries, are not linked in code.
				// Each is its own entry with its own lookup, so exposing another one through this
				// class takes a new resource entry plus a property of this same shape.
				return Resource.ResourceManager.GetString("ICON_CHOICE_BLINDS_DOWN", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_BLINDS_LOCKED
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_BLINDS_LOCKED", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_BLINDS_MIDDLE
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_BLINDS_MIDDLE", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_BLINDS_UP
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_BLINDS_UP", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_DOWN
		{
			get
			{
				// ICON_CHOICE_DOWN and ICON_CHOICE_BLINDS_DOWN are separate keys. Any shared
				// wording lives in the data, not here, and translating one leaves the other as it
				// was.
				return Resource.ResourceManager.GetString("ICON_CHOICE_DOWN", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_GENERAL
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_GENERAL", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_HEATING_COLDER
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_HEATING_COLDER", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_HEATING_ERROR
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_HEATING_ERROR", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_HEATING_LOCKED
		{
			get
			{
				// Nothing in the getter catches exceptions. Any exception raised inside
				// ResourceManager, such as a missing neutral resource set, propagates straight to
				// whatever code is reading ICON_CHOICE_HEATING_LOCKED.
				return Resource.ResourceManager.GetString("ICON_CHOICE_HEATING_LOCKED", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_HEATING_OFF
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_HEATING_OFF", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_HEATING_WARMER
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_HEATING_WARMER", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_LIGHT_ERROR
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_LIGHT_ERROR", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_LIGHT_LOCKED
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_LIGHT_LOCKED", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_LIGHT_OFF
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_LIGHT_OFF", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_LIGHT_ON
		{
			get
			{
				// Repeated reads stay cheap after the first because ResourceManager keeps loaded
				// resource sets per culture. The getter itself still makes the GetString call on
				// every access.
				return Resource.ResourceManager.GetString("ICON_CHOICE_LIGHT_ON", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_NO_ICON
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_NO_ICON", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_NORMAL
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_NORMAL", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_NORMAL_BUTTON
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_NORMAL_BUTTON", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_OFF
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_OFF", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_ON
		{
			get
			{
				// If resourceCulture is switched, for example from en to de, the next read of
				// ICON_CHOICE_ON returns the de text. A string already read earlier and held by a
				// caller keeps its en text until it is read again.
				return Resource.ResourceManager.GetString("ICON_CHOICE_ON", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_SCENE
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_SCENE", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_UP
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_UP", Resource.resourceCulture);
			}
		}

		public static string ICON_CHOICE_VALUE
		{
			get
			{
				return Resource.ResourceManager.GetString("ICON_CHOICE_VALUE", Resource.resourceCulture);
			}
		}

		public static string ID
		{
			get
			{
				return Resource.ResourceManager.GetString("ID", Resource.resourceCulture);
			}
		}

		public static string IMAGE
		{
			get
			{
				// IMAGE is fetched through GetString like every other key, so this property works
				// only while the entry holds text. A non-string value stored under this key makes
				// GetString throw InvalidOperationException instead of converting it.
				return Resource.ResourceManager.GetString("IMAGE", Resource.resourceCulture);
			}
		}

		public static string IMPORT
		{
			get
			{
				return Resource.ResourceManager.GetString("IMPORT", Resource.resourceCulture);
			}
		}

		public static string IMPORT_EXPORT
		{
			get
			{
				return Resource.ResourceManager.GetString("IMPORT_EXPORT", Resource.resourceCulture);
			}
		}

		public static string INACTIVE
		{
			get
			{
				return Resource.ResourceManager.GetString("INACTIVE", Resource.resourceCulture);
			}
		}

		public static string INDEX
		{
			get
			{
				return Resource.ResourceManager.GetString("INDEX", Resource.resourceCulture);
			}
		}

		public static string INFORMATION
		{
			get
			{
				return Resource.ResourceManager.GetString("INFORMATION", Resource.resourceCulture);
			}
		}

		public static string INPUTS
		{
			get
			{
				return Resource.ResourceManager.GetString("INPUTS", Resource.resourceCulture);
			}
		}

		public static string INSTALLATION
		{
			get
			{
				return Resource.ResourceManager.GetString("INSTALLATION", Resource.resourceCulture);
			}
		}

		public static string INTERFACE
		{
			get
			{
				return Resource.ResourceManager.GetString("INTERFACE", Resource.resourceCulture);
			}
		}

		public static string INVALID_PASSWORD
		{
			get
			{
				// The text comes back exactly as stored, with no trimming or validation applied
				// here. Leading or trailing whitespace in the resource data reaches the caller
				// unchanged.
				return Resource.ResourceManager.GetString("INVALID_PASSWORD", Resource.resourceCulture);
			}
		}

		public static string INVALID_URL
		{
			get
			{
				return Resource.ResourceManager.GetString("INVALID_URL", Resource.resourceCulture);
			}
		}

		public static string IP_ADDRESS
		{
			get
			{
				return Resource.ResourceManager.GetString("IP_ADDRESS", Resource.resourceCulture);
			}
		}

		public static string ITEM
		{
			get
			{
				return Resource.ResourceManager.GetString("ITEM", Resource.resourceCulture);
			}
		}

		public static string ITERATION
		{
			get
			{
				return Resource.ResourceManager.GetString("ITERATION", Resource.resourceCulture);
			}
		}

		public static string LANGUAGE
		{
			get
			{
				return Resource.ResourceManager.GetString("LANGUAGE", Resource.resourceCulture);
			}
		}

		public static string LAST_CHANGE
		{
			get
			{
				return Resource.ResourceManager.GetString("LAST_CHANGE", Resource.resourceCulture);
			}
		}

		public static string LAST_UPDATE
		{
			get
			{
				return Resource.ResourceManager.GetString("LAST_UPDATE", Resource.resourceCulture);
			}
		}

		public static string LASTNAME
		{
			get
			{
				return Resource.ResourceManager.GetString("LASTNAME", Resource.resourceCulture);
			}
		}

		public static string LICENSE
		{
			get
			{
				// Culture-specific text is read from the satellite resources that ResourceManager
				// can locate for that culture. When none are present for the active culture, this
				// getter silently returns the neutral text instead of failing.
				return Resource.ResourceManager.GetString("LICENSE", Resource.resourceCulture);
			}
		}

		public static string LINE
		{
			get
			{
				return Resource.ResourceManager.GetString("LINE", Resource.resourceCulture);
			}
		}

		public static string LINK
		{
			get
			{
				return Resource.ResourceManager.GetString("LINK", Resource.resourceCulture);
			}
		}

		public static string LOCKING_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("LOCKING_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_ALREADY_FOUND_TITLE
		{
			get
			{
				// Each MAP_ADD_ key is looked up independently of the others that share its
				// prefix. A title and its matching description can therefore come from different
				// cultures when only one of them has been translated.
				return Resource.ResourceManager.GetString("MAP_ADD_ALREADY_FOUND_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_TALRILIN_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_TALRILIN_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_TALRILIN_INFO
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_TALRILIN_INFO", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_TALRILIN_NEW_BUY
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_TALRILIN_NEW_BUY", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_TALRILIN_NEW_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_TALRILIN_NEW_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_TALRILIN_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_TALRILIN_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_CELLO_DEMO_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_CELLO_DEMO_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_CELLO_DEMO_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_CELLO_DEMO_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_CELLO_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_CELLO_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_CELLO_NEW_ALREADY_OWN_DESC
		{
			get
			{
				// The _DESC and _TITLE keys for the same prefix are separate lookups. The code
				// does not check that both exist, so one can resolve to text while the other
				// resolves to null.
				return Resource.ResourceManager.GetString("MAP_ADD_CELLO_NEW_ALREADY_OWN_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_CELLO_NEW_ALREADY_OWN_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_CELLO_NEW_ALREADY_OWN_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_CELLO_NEW_BUY
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_CELLO_NEW_BUY", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_CELLO_NEW_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_CELLO_NEW_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_DEMO_OBJECT_SONOS_1
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_DEMO_OBJECT_SONOS_1", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_DONT_SHOW
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_DONT_SHOW", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER_CONTACT_EMAIL_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER_CONTACT_EMAIL_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER_CONTACT_PHONE_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER_CONTACT_PHONE_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER_READYTOADD_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER_READYTOADD_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER_READYTOADD_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER_READYTOADD_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER_STEP2_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER_STEP2_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_GRIESSER_STEP2_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_GRIESSER_STEP2_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HELP_YOU
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HELP_YOU", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_ALREADY_HAVE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_ALREADY_HAVE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_ALREADY_HAVE_BABYLON_BTN
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_ALREADY_HAVE_BABYLON_BTN", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_ALREADY_HAVE_DESC_1
		{
			get
			{
				// DESC_1 and DESC_2 are two distinct entries read by two separate calls. For
				// example, with resourceCulture set to de and only DESC_1 translated to de, DESC_1
				// returns the de text while DESC_2 falls back to the neutral text.
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_ALREADY_HAVE_DESC_1", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_ALREADY_HAVE_DESC_2
		{
			get
			{
				// Whatever order these two texts appear in is decided by the caller that reads
				// them. This getter returns only the second entry and knows nothing about the
				// first.
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_ALREADY_HAVE_DESC_2", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_ALREADY_HAVE_INFINITY_BTN
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_ALREADY_HAVE_INFINITY_BTN", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_BUY_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_BUY_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_BUY_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_BUY_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_READY_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_READY_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_SEARCHING
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_SEARCHING", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_SEARCHING_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_SEARCHING_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_HUE_SEARCHING_DESC2
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_HUE_SEARCHING_DESC2", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_I_WANT_HELP_WHAT_DEVICE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_I_WANT_HELP_WHAT_DEVICE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_INSERT_TALRILIN_DEVICE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_INSERT_TALRILIN_DEVICE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_KNX
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_KNX", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_KNX_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_KNX_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_PLAN_AND_TRY
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_PLAN_AND_TRY", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_PLAN_AND_TRY_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_PLAN_AND_TRY_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_ALREADY_LINKED
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_ALREADY_LINKED", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_ALREADY_LINKED_CHANGE_BUTTON
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_ALREADY_LINKED_CHANGE_BUTTON", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_ALREADY_LINKED_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_ALREADY_LINKED_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_BUY_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_BUY_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_BUY_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_BUY_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_FOUND_DEVICES_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_FOUND_DEVICES_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_NEW_ALREADY_OWN_DESC
		{
			get
			{
				// The getter adds nothing to the stored text. Any link or button label under this
				// key reads exactly as written in the resource data for the resolved culture.
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_NEW_ALREADY_OWN_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_NEW_ALREADY_OWN_LINK_BUTTON
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_NEW_ALREADY_OWN_LINK_BUTTON", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_NEW_ALREADY_OWN_STEP2_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_NEW_ALREADY_OWN_STEP2_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_NEW_ALREADY_OWN_STEP2_DESC_2
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_NEW_ALREADY_OWN_STEP2_DESC_2", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_NEW_ALREADY_OWN_STEP2_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_NEW_ALREADY_OWN_STEP2_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SONOS_NEW_ALREADY_OWN_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SONOS_NEW_ALREADY_OWN_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_SUPPLIER
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_SUPPLIER", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_OBLERIO_DESC
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_OBLERIO_DESC", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_OBLERIO_INFO
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_OBLERIO_INFO", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_OBLERIO_NEW_BUY
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_OBLERIO_NEW_BUY", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_OBLERIO_NEW_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_OBLERIO_NEW_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAP_ADD_OBLERIO_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MAP_ADD_OBLERIO_TITLE", Resource.resourceCulture);
			}
		}

		public static string MAXIMUM
		{
			get
			{
				return Resource.ResourceManager.GetString("MAXIMUM", Resource.resourceCulture);
			}
		}

		public static string MEDIA
		{
			get
			{
				return Resource.ResourceManager.GetString("MEDIA", Resource.resourceCulture);
			}
		}

		public static string Medium
		{
			get
			{
				// The key Medium is passed with this exact mixed casing. ResourceManager matches
				// keys case-sensitively unless its IgnoreCase property is set, so an entry spelled
				// in upper case would not be found here.
				return Resource.ResourceManager.GetString("Medium", Resource.resourceCulture);
			}
		}

		public static string MENU
		{
			get
			{
				return Resource.ResourceManager.GetString("MENU", Resource.resourceCulture);
			}
		}

		public static string MESSAGE
		{
			get
			{
				return Resource.ResourceManager.GetString("MESSAGE", Resource.resourceCulture);
			}
		}

		public static string MESSAGING_BUTTON_ARCHIVE
		{
			get
			{
				return Resource.ResourceManager.GetString("MESSAGING_BUTTON_ARCHIVE", Resource.resourceCulture);
			}
		}

		public static string MESSAGING_BUTTON_MESSAGE
		{
			get
			{
				return Resource.ResourceManager.GetString("MESSAGING_BUTTON_MESSAGE", Resource.resourceCulture);
			}
		}

		public static string MESSAGING_BUTTON_WARNING
		{
			get
			{
				return Resource.ResourceManager.GetString("MESSAGING_BUTTON_WARNING", Resource.resourceCulture);
			}
		}

		public static string MESSAGING_NOTIFICATION
		{
			get
			{
				// Property names in this class, upper or mixed case, all mirror their keys. Adding
				// a new property therefore means copying the key string exactly as it appears in
				// the resource data.
				return Resource.ResourceManager.GetString("MESSAGING_NOTIFICATION", Resource.resourceCulture);
			}
		}

		public static string MESSAGING_TITLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MESSAGING_TITLE", Resource.resourceCulture);
			}
		}

		public static string METEO
		{
			get
			{
				return Resource.ResourceManager.GetString("METEO", Resource.resourceCulture);
			}
		}

		public static string METER_CONFIGURE_TRIGGER
		{
			get
			{
				return Resource.ResourceManager.GetString("METER_CONFIGURE_TRIGGER", Resource.resourceCulture);
			}
		}

		public static string METER_DELETE
		{
			get
			{
				return Resource.ResourceManager.GetString("METER_DELETE", Resource.resourceCulture);
			}
		}

		public static string MIDDLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MIDDLE", Resource.resourceCulture);
			}
		}

		public static string MINIMUM
		{
			get
			{
				return Resource.ResourceManager.GetString("MINIMUM", Resource.resourceCulture);
			}
		}

		public static string MINUTES
		{
			get
			{
				return Resource.ResourceManager.GetString("MINUTES", Resource.resourceCulture);
			}
		}

		public static string MONTH
		{
			get
			{
				return Resource.ResourceManager.GetString("MONTH", Resource.resourceCulture);
			}
		}

		public static string MORE_INFORMATION
		{
			get
			{
				return Resource.ResourceManager.GetString("MORE_INFORMATION", Resource.resourceCulture);
			}
		}

		public static string MSG_0_WAS_CREATED
		{
			get
			{
				// The stored text is returned verbatim. No string.Format or other substitution is
				// applied in this getter, so whatever the entry contains reaches the caller
				// untouched.
				return Resource.ResourceManager.GetString("MSG_0_WAS_CREATED", Resource.resourceCulture);
			}
		}

		public static string MSG_CHOICE_INOGRE_EMPTY_VALUES
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CHOICE_INOGRE_EMPTY_VALUES", Resource.resourceCulture);
			}
		}

		public static string MSG_COMMAND_0_EXECUTED
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_COMMAND_0_EXECUTED", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_CHANGES_REQUIRE_RESTART
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_CHANGES_REQUIRE_RESTART", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE
		{
			get
			{
				// MSG_CONFIRM_DELETE and MSG_CONFIRM_DELETE_ALL are separate keys with no shared
				// lookup. Changing the wording of one in the data leaves the other unchanged.
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_ALL
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_ALL", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_ALL_HOUSEBASE_ENTRIES
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_ALL_HOUSEBASE_ENTRIES", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_ALL_RECORDINGS
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_ALL_RECORDINGS", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_DIRECTORY
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_DIRECTORY", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_FILE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_FILE", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_FUNCTION
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_FUNCTION", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_GROUP
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_GROUP", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_IMAGE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_IMAGE", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_MAP
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_MAP", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_METER
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_METER", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_NOTIFICATION
		{
			get
			{
				// The getter has no side effects on Resource. Reading it any number of times, from
				// any thread, leaves resourceCulture and the manager's configuration as they were.
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_NOTIFICATION", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_OPERATION_LEVEL
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_OPERATION_LEVEL", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_PLAYLIST
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_PLAYLIST", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_SCENE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_SCENE", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_SCENE_ELEMENT
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_SCENE_ELEMENT", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_SOURCE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_SOURCE", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_STATUS
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_STATUS", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_STORE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_STORE", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_DELETE_TIMESWITCH
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_DELETE_TIMESWITCH", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_EMPTY_PLAYLIST
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_EMPTY_PLAYLIST", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_RESETRADIO_STATION
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_RESETRADIO_STATION", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_RESTART_HOUSEBASE_MANAGER
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_RESTART_HOUSEBASE_MANAGER", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_RESTART_MEDIA_SERVER
		{
			get
			{
				// As with every getter here, the culture used is read at call time rather than
				// captured once. The same property can return different languages over the life of
				// the program.
				return Resource.ResourceManager.GetString("MSG_CONFIRM_RESTART_MEDIA_SERVER", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_UNDO
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_UNDO", Resource.resourceCulture);
			}
		}

		public static string MSG_CONFIRM_WISH_TO_CONTINUE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_CONFIRM_WISH_TO_CONTINUE", Resource.resourceCulture);
			}
		}

		public static string MSG_DONGLE_READ
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_DONGLE_READ", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_ERROR_EXECUTING_SCRIPT
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_ERROR_EXECUTING_SCRIPT", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_ERROR_IN_VISI
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_ERROR_IN_VISI", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_ERROR_NO_LONGER_AVAILIBLE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_ERROR_NO_LONGER_AVAILIBLE", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_ERROR_OCCURED
		{
			get
			{
				// When the key is absent from the active culture and from every fallback culture,
				// this getter returns null. Code that shows this value in an error path should
				// handle that case itself.
				return Resource.ResourceManager.GetString("MSG_ERR_ERROR_OCCURED", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_ERROR_UNHANDLED
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_ERROR_UNHANDLED", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_FILE_NOT_FOUND
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_FILE_NOT_FOUND", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_INVALID_TIMESPAN
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_INVALID_TIMESPAN", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_NAME_CANNOT_BE_EMPTY
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_NAME_CANNOT_BE_EMPTY", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_NOT_ENOUGH_RIGHTS_TO_SAVE
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_NOT_ENOUGH_RIGHTS_TO_SAVE", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_NOT_ENOUGH_USER_RIGHTS
		{
			get
			{
				return Resource.ResourceManager.GetString("MSG_ERR_NOT_ENOUGH_USER_RIGHTS", Resource.resourceCulture);
			}
		}

		public static string MSG_ERR_PLEASE_SELECT_FILE
		{
			get
			{
				// This is the last getter in this group and follows the same single-lookup shape.
				// Appending another entry after it requires nothing beyond a new key in the data
				// and a matching property.
				return Resource.ResourceManager.GetString("MSG_ERR_PLEASE_SELECT_FILE", Resource.resourceCulture);
			}
		}
	}
}
