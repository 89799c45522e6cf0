/*
 * Debug priority levels, one bit each in a byte, so a single value can select several levels.
 */
using System;

namespace GarsaVex.DataStructure
{
    [Flags]
    public enum ETypDebComPrio : byte
    {
        None = 0,
        Fatal = 0x01,
        Error = 0x02,
        Warn = 0x04,
        P4 = 0x08,
        P5 = 0x10,
        P6 = 0x20,
        Info = 0x40,
        Debug = 0x80
    }
}
