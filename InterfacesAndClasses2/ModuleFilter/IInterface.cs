namespace InterfacesAndClasses2.ModuleFilter
{
    /// <summary>
    /// A bus interface panel that the manager starts for a HouseBase folder.
    /// </summary>
    public interface IInterface
    {
        void Start(string HouseBasePath, string InterfaceType);
    }
}
