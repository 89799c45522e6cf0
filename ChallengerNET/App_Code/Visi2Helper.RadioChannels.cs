using System.Collections.Generic;
using System.IO;
using System.Linq;
using InterfacesAndClasses;

/// <summary>
/// The radio channels the mobile wake-up call (171) offers.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The house's radio channels (the nodes below Controls/MediaServices/RadioChannels, not the
    /// "_" lists), each reachable as <see cref="InterfacesAndClasses2.HBA"/> for its name.
    /// </summary>
    public IEnumerable<HouseBaseAccess> GetRadioChannelHbas()
    {
        string channels = Path.Combine(HouseBasePath, "Controls", "MediaServices", "RadioChannels");
        if (!Directory.Exists(channels)) return Enumerable.Empty<HouseBaseAccess>();
        return Directory.GetDirectories(channels)
            .Where(path => !Path.GetFileName(path).StartsWith("_"))
            .OrderBy(path => path, System.StringComparer.OrdinalIgnoreCase)
            .Select(path => new RadioChannelAccess(path));
    }

    /// <summary>
    /// A radio channel's node; the wake-up page reads its name through the HBA interface.
    /// </summary>
    private class RadioChannelAccess : HouseBaseAccess, InterfacesAndClasses2.HBA
    {
        public RadioChannelAccess(string houseBasePath) : base(houseBasePath)
        {
        }
    }
}
