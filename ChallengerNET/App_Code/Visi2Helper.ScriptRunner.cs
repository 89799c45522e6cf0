/// <summary>
/// What the device pages use of the site helper.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The script engine's device calls for the pages, on the site's data root.
    /// </summary>
    public static InterfacesAndClasses.ScriptRunner ScriptRunner
    {
        get
        {
            InterfacesAndClasses.ScriptRunner runner = new InterfacesAndClasses.ScriptRunner();
            runner.SetHBRoot(HouseBasePath);
            return runner;
        }
    }
}
