using InterfacesAndClasses;

public partial class Visi2Helper
{
    public partial class Tab2Menu
    {
        /// <summary>
        /// The right that guards the menu entry (ConfigUserLevels.aspx shows one row per
        /// "CallFunction_" right); null where the entry names none.
        /// </summary>
        public UserRight UserRight { get; set; }
    }
}

/// <summary>
/// What ConfigUserLevels.aspx calls on a HouseBase node.
/// </summary>
public static class HouseBaseAccessDescription
{
    /// <summary>
    /// The node's Description, or its entry name where it has none.
    /// </summary>
    public static string GetDescOrEntryName(this HouseBaseAccess hba)
    {
        string description = hba.ReadText("Description", hba.EntryName);
        return string.IsNullOrEmpty(description) ? hba.EntryName : description;
    }
}
