/*
 * Wraps a raw byte array as an ESP3 packet for a Thermokon timer-error telegram, marked by two
 * sync byte constants, and never asks for confirmation.
 */
using System;
using System.Runtime.CompilerServices;

namespace Interface_EnOcean.DataStructure.Thermokon
{
    public class ThermokonTimerErrorTelegram : EnOceanPacketEsp3
    {
        #region Constants

        #region Sync Bytes

        public const byte SYNC_BYTE1 = 0xA5;
        public const byte SYNC_BYTE0 = 0x5B;

        #endregion

        #endregion

        [MethodImpl(MethodImplOptions.NoInlining)]
        public ThermokonTimerErrorTelegram(byte[] bytes)
            : base(bytes)
        {
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public override String ToString()
        {
            // Reuses the base class's ID and data strings to build the text form.
            return @"[ID=" + IdBytesAsString + @",Data=" + DataBytesAsString;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public override bool NeedsToBeConfirmed()
        {
            return false;
        }
    }
}
