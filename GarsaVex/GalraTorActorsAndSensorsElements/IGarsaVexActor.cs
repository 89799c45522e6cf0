using System.Collections;
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    /// <summary>
    /// An actor carries two independent addresses, AddressSet and AddressReturn. Both compare by
    /// 64-bit value, gateway bits included.
    /// </summary>
    public interface IGarsaVexActor : IGarsaVex
    {
        GalraTorAddress AddressSet { get; set; }
        GalraTorAddress AddressReturn { get; set; }

        /// <summary>
        /// Checks whether there were changes in the configuration of the device
        /// </summary>
        /// <returns></returns>
        bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null);

        /// <summary>
        /// Evaluation of possible changes in the device
        /// </summary>
        /// <returns></returns>
        List<OblerioData> CheckForChanges();
    }
}
