/*
 * Debug areas, each a single bit of a uint flags value, so several areas can be combined with |
 * and tested with HasFlag; None is 0.
 */
using System;

namespace GarsaVex.DataStructure
{
    [Flags]
    public enum ETypDebComArea : uint
    {
        None = 0,
        System = 0x00000001,
        Buffer = 0x00000002,
        Ethernet = 0x00000004,
        HardwareMaster = 0x00000008,
        Garmefen = 0x00000400,
        Dali = 0x00000800,
        Switch = 0x00100000,
        Shutter = 0x00200000,
        Relay = 0x00400000,
        Dimmer = 0x00800000,
        Director = 0x01000000,
        Meteo = 0x02000000,
    }
}
