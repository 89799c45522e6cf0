using System.Collections;
using System.Collections.Generic;

namespace EibDevice.EibActorsAndSensorsElements;

/// <summary>
/// Adds detection of outgoing changes to the listening contract of a sensor.
/// </summary>
public interface IEibDeviceActor : IEibDeviceSensor
{
    public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable? listOfFileChanges = null);
    // returns a List of EibData due to actor changes.
    public List<Helper.EibData> CheckForChanges();
}
