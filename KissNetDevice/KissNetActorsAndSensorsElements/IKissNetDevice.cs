/*
 * Declares the members each device type exposes: identity, address, channel and position
 * properties, a heartbeat time, telegram handling that returns a KissNetTelegrams collection, and
 * change checks.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using HouseBaseData;
using KissNetData;
using Newtonsoft.Json;

namespace KissNetDevice.KissNetActorsAndSensorsElements {
    /// <summary>
    ///     Interface class for all KissNetDevices
    /// </summary>
    public interface IKissNetDevice {
        string Description { get; set; }

        string EntryName { get; }
        string Address { get; set; }
        int Channel { get; set; }
        string DeviceAddress { get; set; }
        string HouseBasePath { get; }
        string PosP { get; set; }
        string PosRoom { get; set; }
        DateTime HeartBeat { get; set; }
        void UpdateDescription(string description, string productId);
        /// <summary>
        /// Callers may omit doNotCheck, which then defaults to false.
        /// </summary>
        KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false);
        KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram);

        bool Exists();
        /// <summary>
        /// Both parameters are optional, so HasChanges() alone passes false and a null Hashtable.
        /// </summary>
        bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null);
        /// <summary>
        /// The forceAll flag has no default and must always be given.
        /// </summary>
        KissNetTelegrams CheckForChanges(bool forceAll);
        void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll);
    }
}
