using System;
using System.Globalization;

/// <summary>
/// What the media, video and camera pages use of the site helper.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// A switch value read from the HouseBase ("True"/"False", a number, or an expression, as
    /// ShowVideo's ButtonF1Pressed or ShowPanel's Enabled hold): a plain value is taken as it is,
    /// an expression is worked out by the script engine. An empty value is false.
    /// </summary>
    public static bool HbaConvertToBool(InterfacesAndClasses.ScriptRunner scriptRunner, string value)
    {
        if (string.IsNullOrWhiteSpace(value))
            return false;

        bool result;
        if (bool.TryParse(value.Trim(), out result))
            return result;

        double number;
        if (double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, out number))
            return number != 0;

        return Convert.ToBoolean(scriptRunner.EvalLT(value), CultureInfo.InvariantCulture);
    }
}

public partial class Visi2Helper
{
    /// <summary>
    /// Whether the terminal may see the panel of a source (e.g. a video source's button): the
    /// right "MediaVideo_Show_&lt;source&gt;" within the video category.
    /// </summary>
    public bool IsPanelAllowed(InterfacesAndClasses.HouseBaseAccess entry)
    {
        return SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Video, entry.EntryName);
    }
}
