using System.IO;
using InterfacesAndClasses;

public partial class Visi2Helper
{
    /// <summary>
    /// The process-control node of a program (System/ProcessControl/_Main/&lt;name&gt;, as
    /// HouseBaseData.HBProcessControl lays them out).
    /// </summary>
    public static HouseBaseAccess GetProcessControlHba(string name)
    {
        return new HouseBaseAccess(Path.Combine(HouseBasePath, "System", "ProcessControl", "_Main", name));
    }

    /// <summary>
    /// The video server's process-control node.
    /// </summary>
    public static HouseBaseAccess GetProcessControlVideoServerHba()
    {
        return GetProcessControlHba("VideoServer");
    }
}
