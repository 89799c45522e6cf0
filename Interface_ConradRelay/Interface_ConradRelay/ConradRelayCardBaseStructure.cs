using System;
using System.Runtime.CompilerServices;

namespace Interface_ConradRelay
{
    public class ConradRelayCardBaseStructure
    {
        /// <summary>
        /// Cosntant for the data length of the structure
        /// </summary>
        public const int DATA_LENGTH = 4;

        /// <summary>
        /// Byte for the Command
        /// </summary>
        private byte bCommand;
        /// <summary>
        /// Byte for the Address
        /// </summary>
        private byte bAddress;
        /// <summary>
        /// Byte for data
        /// </summary>
        private byte bData;
        /// <summary>
        /// Byte for the checksum
        /// </summary>
        private byte bChecksum;
        /// <summary>
        /// The creation date of the package
        /// </summary>
        private DateTime m_creationDate;

        /// <summary>
        /// Default constructor
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public ConradRelayCardBaseStructure() 
        {
            CreationDate = DateTime.Now;
        }

        /// <summary>
        /// Initiates the structure by using the byte-array
        /// </summary>
        /// <param name="bytes"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public ConradRelayCardBaseStructure(byte[] bytes)
            : this()
        {
            // Throws IndexOutOfRangeException if fewer than four bytes are given; bytes past index
            // 3 are ignored.
            bCommand = bytes[0];
            bAddress = bytes[1];
            bData = bytes[2];
            // Stored as received, but the Checksum getter replaces it on the first read.
            bChecksum = bytes[3];
            // Sets the creation time again after this() already set it, so the two values differ
            // only by the time between the calls.
            this.m_creationDate = System.DateTime.Now;
        }

        #region Properties

        /// <summary>
        /// Command byte
        /// </summary>
        public byte Command
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this.bCommand;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this.bCommand = value;
            }
        }

        /// <summary>
        /// Address byte
        /// </summary>
        public byte Address
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this.bAddress;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this.bAddress = value;
            }
        }

        /// <summary>
        /// Data byte
        /// </summary>
        public byte Data
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this.bData;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this.bData = value;
            }
        }

        /// <summary>
        /// Checksum byte
        /// </summary>
        public byte Checksum
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                // Reading Checksum overwrites the stored byte with the XOR of Command, Address and
                // Data, so a checksum set by hand or read from bytes[3] is never returned by this
                // getter.
                this.bChecksum = CalculateChecksum();
                return this.bChecksum;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this.bChecksum = value;
            }
        }

        /// <summary>
        /// the date the package was created on ("now")
        /// </summary>
        public DateTime CreationDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get { return m_creationDate; }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set { m_creationDate = value; }
        }
        #endregion

        /// <summary>
        /// Returns the data of the structure as byte array
        /// </summary>
        /// <returns></returns>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ToByteArray()
        {
            byte[] bytes = new byte[DATA_LENGTH];
            bytes[0] = Command;
            bytes[1] = Address;
            bytes[2] = Data;
            // Goes through the Checksum getter, so the array always carries a freshly computed
            // checksum, not the one received.
            bytes[3] = Checksum;

            return bytes;
        }

        /// <summary>
        /// Returns a simple string describing the structure
        /// </summary>
        /// <returns></returns>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override string ToString()
        {
            return this.ToSimpleBytesAsString();
        }

        /// <summary>
        /// Returns string with the output of all bytes in Hex format
        /// </summary>
        /// <returns></returns>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public string ToSimpleBytesAsString()
        {
            string sReturn = string.Empty;
            byte[] bytes;

            bytes = this.ToByteArray();
            foreach (byte currentByte in bytes)
            {
                // "X02" writes two uppercase hex digits, so a packet reads like "03 01 FF FD".
                sReturn += currentByte.ToString("X02") + " ";
            }

            // Trim drops the space after the last byte.
            return sReturn.Trim();
        }

        /// <summary>
        /// Calculates the checksum with all bytes (except checksum itself)
        /// </summary>
        /// <returns></returns>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte CalculateChecksum()
        {
            // XOR of the three bytes, e.g. 0x03 ^ 0x01 ^ 0xFF = 0xFD; a receiver that XORs all
            // four bytes gets zero.
            return (byte)(Command ^ Address ^ Data);
        }

        /// <summary>
        /// Returns whether the packet needs to be confirmed by the relay card or not
        /// </summary>
        /// <returns></returns>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual bool NeedsToBeConfirmed()
        {
            // Derived packet types can override this to skip waiting for the card's confirmation.
            return true;
        }

        /// <summary>
        /// Converts the hexadecimal string -address- (8 characters, e.g. 00036689) to a byte-array
        /// </summary>
        /// <param name="address"></param>
        /// <returns></returns>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static byte[] ConvertAddress(string address)
        {
            byte[] addr = new byte[4];
            // Any length other than 8 silently yields four zero bytes, which cannot be told apart
            // from the address "00000000".
            if (address.Length == 8)
            {
                // Throws FormatException on non-hex characters; the first two characters become
                // the first byte, e.g. "00036689" gives 00 03 66 89.
                addr[0] = byte.Parse(address.Substring(0, 2), System.Globalization.NumberStyles.HexNumber);
                addr[1] = byte.Parse(address.Substring(2, 2), System.Globalization.NumberStyles.HexNumber);
                addr[2] = byte.Parse(address.Substring(4, 2), System.Globalization.NumberStyles.HexNumber);
                addr[3] = byte.Parse(address.Substring(6, 2), System.Globalization.NumberStyles.HexNumber);
            }
            return addr;
        }

        /// <summary>
        /// Gets the bitnumber of a given byte
        /// </summary>
        /// <param name="b"></param>
        /// <param name="bitNumber"></param>
        /// <returns></returns>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool GetBit(byte b, int bitNumber)
        {
            // Meaningful for bitNumber 0 to 7, bit 0 being the least significant; higher numbers
            // always give false, and the shift count is taken modulo 32.
            return (b & (1 << bitNumber)) != 0;
        }
    }
}
