/// <summary>
/// The pop-up's size on the floor-plan map (ShowMap) and the kind of a device folder
/// (CreateNewElement).
/// </summary>
public partial class PopUpInfo
{
    /// <summary>
    /// The first pop-up kind whose devices stand in the folder &lt;category&gt;\&lt;device&gt; (e.g.
    /// Actors, Relais); Undefined when none does.
    /// </summary>
    public static PopUpType GetPopUpType(string category, string device)
    {
        string subPath = "\\" + category + "\\" + device;
        foreach (var info in Infos.Values)
        {
            if (string.Equals(info.HouseBaseSubPath, subPath, System.StringComparison.OrdinalIgnoreCase)) return info.Type;
        }
        return PopUpType.Undefined;
    }

    /// <summary>The pop-up's width on the map, in pixels.</summary>
    public int Width { get; private set; } = 400;

    /// <summary>The pop-up's height on the map, in pixels.</summary>
    public int Height { get; private set; } = 300;
}
