/*
 * Common contract for every device element: descriptive texts, a heartbeat time, the addresses it
 * listens on, its allowed-list entries, and intake of one telegram at a time through
 * ProcessTelegram.
 */
using System;
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public interface IGarsaVex
    {
        string Description { get; set; } 
        string EntryName { get; }
        string DeviceAddress { get; set; }
        string HouseBasePath { get; }
        DateTime HeartBeat { get; set; }

        List<GalraTorAddress> GetAddressToListen();

        List<AllowedListEntry> GetAllowedList();

        void UpdateDescription(string description, string productId);

        void ProcessTelegram(OblerioData oblerioData);

    }
}
