/// <summary>
/// W3f: the pop-up's size on the floor-plan map (ShowMap).
/// </summary>
public partial class PopUpInfo
{
    /// <summary>The pop-up's width on the map, in pixels.</summary>
    public int Width { get; private set; } = 400;

    /// <summary>The pop-up's height on the map, in pixels.</summary>
    public int Height { get; private set; } = 300;
}
