namespace InterfacesAndClasses2
{
    /// <summary>
    /// A HouseBase node as the web parts reach it through a cast of their HouseBaseAccess:
    /// its folder name and the writing of one property.
    /// </summary>
    public interface HBA
    {
        string EntryName { get; }

        void WriteText(string propName, string value);
    }
}
