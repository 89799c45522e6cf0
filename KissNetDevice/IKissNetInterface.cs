using HouseBaseData;
using KissNetData;
using Newtonsoft.Json;

namespace KissNetDevice {
    /// <summary>
    ///     This is the interface for a KissNetElement and KissNetDevice.
    /// </summary>
    public interface IKissNetInterface {
        HBRoot HouseBaseRootClass { get; set; }
        /// <summary>
        /// Getter only; IKissNetDevice declares the same getter, so one property can serve both
        /// interfaces.
        /// </summary>
        string EntryName { get; }
    }
}
