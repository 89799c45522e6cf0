/*
 * Builds and describes Thermokon command telegrams on top of the generic EnOcean command telegram.
 * Every constructor only forwards its arguments to the base class: either command, address and
 * optional status, or a received ESP3 packet. The class adds one command code, a factory for the
 * get-address request, a readable command name and a rule that these telegrams need no
 * confirmation.
 */
using System;
using System.Runtime.CompilerServices;

namespace Interface_EnOcean.DataStructure.Thermokon
{
    public class ThermokonCommandTelegram : EnOceanCommandTelegram
    {
        #region Constants

        #region Command Bytes

        /// <summary>
        /// Command code 88 (0x58), which GetCommandAsString names and CreateGetAddress sends.
        /// </summary>
        public const byte CMD_GET_ADDRESS = 88;

        #endregion

        #endregion

        [MethodImpl(MethodImplOptions.NoInlining)]
        public ThermokonCommandTelegram(byte command, byte[] address, byte status)
            : base(command, address, status)
        {
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public ThermokonCommandTelegram(byte command, byte[] address)
            : base(command, address)
        {
        }


       /// <summary> 
       /// Fill the own members of this instance with the data of the given 
       /// EnOceanPacketEsp3 packet. 
       /// </summary> 
        [MethodImpl(MethodImplOptions.NoInlining)]
        public ThermokonCommandTelegram(EnOceanPacketEsp3 enOceanPacketEsp3)
            : base(enOceanPacketEsp3)
        {
        }


        #region Overwritten methods

        [MethodImpl(MethodImplOptions.NoInlining)]
        public override String GetCommandAsString()
        {
            String retStr;

            switch (Command)
            {
                case CMD_GET_ADDRESS:
                    retStr = @"GET_ADDRESS";
                    break;
                default:
                    // Any other code is formatted as two uppercase hex digits, so 60 is written as
                    // 3C.
                    retStr = @"unknown (" + Command.ToString(@"X2");
                    break;
            }
            return retStr;
        }


        #endregion

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static EnOceanCommandTelegram CreateGetAddress()
        {
            // The request uses the constructor without status and an all-zero four-byte address.
            return new ThermokonCommandTelegram(CMD_GET_ADDRESS, new Byte[] { 0x00, 0x00, 0x00, 0x00 });
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public override bool NeedsToBeConfirmed()
        {
            // This holds for every command, whatever its code.
            return false;
        }
    }
}
