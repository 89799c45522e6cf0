namespace InterfacesAndClasses2.ModuleFilter
{
    /// <summary>
    /// A module panel of a bus interface (the RenleVex and RenleVexTS panels). The interface hands
    /// itself over as <paramref name="ComInterface"/> when it starts the module.
    /// </summary>
    public interface IModule
    {
        void Start(string HouseBasePath, ref object ComInterface);
    }
}
