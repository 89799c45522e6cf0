using HouseBaseData;

/// <summary>
/// What the pages show of a node (folder) of the HouseBase data root: its type, taken from the
/// folder it stands in (Dimmers/Kitchen is a dimmer), and its name, the Description property or
/// else the folder name.
/// </summary>
public static partial class HouseBaseHelper
{
    /// <summary>
    /// The node's type, as <see cref="HBNode.HouseBaseType"/> reads it from the parent folder's name.
    /// The node itself need not exist: pages pass "folder/pseudosubdir" to learn the type of the
    /// nodes a folder holds.
    /// </summary>
    public static HouseBaseType GetHouseBaseType(string houseBasePath)
    {
        return new HBNode(houseBasePath).HouseBaseType;
    }

    public static HouseBaseType GetHouseBaseType(HouseBaseNode node)
    {
        return GetHouseBaseType(node.HouseBasePath);
    }

    public static HouseBaseType GetHouseBaseType(HBNode node)
    {
        return node.HouseBaseType;
    }

    /// <summary>
    /// The name of the node's type as the titles show it. Its translations are hidden resources,
    /// so the type's own name stands for them; the flag (false in the pop-ups' titles) changes
    /// nothing here.
    /// </summary>
    public static string GetHouseBaseTypeAsString(string houseBasePath, bool localized = true)
    {
        return GetHouseBaseType(houseBasePath).ToString();
    }

    public static string GetHouseBaseTypeAsString(HouseBaseNode node, bool localized = true)
    {
        return GetHouseBaseTypeAsString(node.HouseBasePath, localized);
    }

    public static string GetHouseBaseTypeAsString(HBNode node, bool localized = true)
    {
        return GetHouseBaseTypeAsString(node.HouseBasePath, localized);
    }

    /// <summary>
    /// The node's Description property, or its folder name when it has none.
    /// </summary>
    public static string GetDescriptionOrEntryName(string houseBasePath)
    {
        return new HBNode(houseBasePath).DisplayName;
    }

    public static string GetDescriptionOrEntryName(HouseBaseNode node)
    {
        return GetDescriptionOrEntryName(node.HouseBasePath);
    }

    public static string GetDescriptionOrEntryName(HBNode node)
    {
        return node.DisplayName;
    }
}
