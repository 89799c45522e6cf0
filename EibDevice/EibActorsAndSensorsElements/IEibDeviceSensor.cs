/*
 * Contract for a device that listens on group addresses. It reports the addresses and allowed list
 * it needs and carries descriptive and heartbeat data. It receives telegrams as EibData through
 * ProcessTelegram.
 */
using EibDevice.Address;
using System;
using System.Collections.Generic;

namespace EibDevice.EibActorsAndSensorsElements;

public interface IEibDeviceSensor
{
    #region
    public string Description { get; set; }
    public string EntryName { get; }

    public string DeviceAddress { get; set; }
    public string DataPointType { get; set; }

    public string AddressToLog { get; }
    public string HouseBasePath { get; }

    public DateTime HeartBeat { get; set; }

    #endregion

    // return all group address to listen in this device
    public List<EibGroupAddress> GetGrpAddressToListen();
    public List<Helper.AllowedListEntry> GetAllowedList();

    // update description
    public void UpdateDescription(string description, string productId);

    public void ProcessTelegram(Helper.EibData eibData);
}
