using System;

public partial class Visi2Helper
{
    /// <summary>
    /// The path of a node below the data root (e.g. Actors\Relais\Light), without a leading "\".
    /// </summary>
    public static string GetHouseBaseSubPath(string houseBasePath)
    {
        string root = HouseBasePath.TrimEnd('\\', '/');
        if (houseBasePath.StartsWith(root, StringComparison.OrdinalIgnoreCase))
        {
            houseBasePath = houseBasePath.Substring(root.Length);
        }
        return houseBasePath.TrimStart('\\', '/');
    }
}
