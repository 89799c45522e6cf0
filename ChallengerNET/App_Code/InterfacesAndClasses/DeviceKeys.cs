using System.Web;

/// <summary>
/// Query keys of the device pages.
/// </summary>
public static partial class Keys
{
    /// <summary>The device: its entry name, or its path under the data root.</summary>
    public const string ENTRYNAME = "entryname";
}

/// <summary>
/// The site's rights, named by action.
/// </summary>
public static partial class WebSiteRecource
{
    public enum Action
    {
        Change_Configuration,
    }
}

public static partial class SecurityHelper
{
    /// <summary>
    /// Whether the terminal may do the action (the right named like the action).
    /// </summary>
    public static bool HasRight(WebSiteRecource.Action action)
    {
        return HasRight(action.ToString("G"));
    }
}

namespace InterfacesAndClasses
{
    /// <summary>
    /// The properties of a dimmer node that its pop-up reads.
    /// </summary>
    public static class DimmerInfoDescription
    {
        /// <summary>The brightness the dimmer reports (0..255).</summary>
        public const string KEY_BRIGHTNESS_VALUE = "ActValue";
        /// <summary>"true" for a colour dimmer.</summary>
        public const string KEY_COLOR_DIMMER = "ColorDimmer";
        public const string KEY_COLOR_RED = "ActColorR";
        public const string KEY_COLOR_GREEN = "ActColorG";
        public const string KEY_COLOR_BLUE = "ActColorB";
        /// <summary>The brightness "on" sends (0..255).</summary>
        public const string KEY_SEND_BRIGHT_VALUE_WHEN_SWITCH_ON = "SendBrightValueWhenSwitchOn";
    }
}
