using System.IO;

/// <summary>
/// The house's own icons, kept in the data root's Icons folder.
/// </summary>
public static partial class SmartIconHelper
{
    /// <summary>
    /// The full path of the icon (".png" when the name has no extension), or null when the house
    /// has no such icon.
    /// </summary>
    public static string GetIconFullPath(string name)
    {
        if (string.IsNullOrEmpty(name))
        {
            return null;
        }
        string path = Path.Combine(Visi2Helper.HouseBasePath, "Icons", Path.HasExtension(name) ? name : name + ".png");
        return File.Exists(path) ? path : null;
    }
}
