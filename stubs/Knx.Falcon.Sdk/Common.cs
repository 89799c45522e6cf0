// Stands for the KNX Falcon SDK bus access (Knx.Bus.Common), which isn't served: group addresses,
// group values and the bus event types 216 uses.
using System;
using System.Collections.Generic;
using System.Linq;
using Knx.Bus.Common.GroupValues;

namespace Knx.Bus.Common
{
    public enum Priority
    {
        System,
        Alarm,
        High,
        Low
    }

    public enum BusConnectionStatus
    {
        Closed,
        Connected
    }

    public enum KnxDataType
    {
        Byte1
    }

    /// <summary>
    /// A 16-bit group address, written "main/middle/sub" (5/3/8 bits).
    /// </summary>
    public class GroupAddress
    {
        public GroupAddress()
        {
        }

        public GroupAddress(ushort address)
        {
            Address = address;
        }

        public GroupAddress(string address)
        {
            if (!TryParse(address, out GroupAddress parsed))
                throw new FormatException("Not a group address: " + address);
            Address = parsed.Address;
        }

        public ushort Address { get; private set; }

        public static bool TryParse(string text, out GroupAddress address)
        {
            address = null;
            string[] parts = (text ?? string.Empty).Split('/');
            if (parts.Length != 3 || !int.TryParse(parts[0], out int main) || !int.TryParse(parts[1], out int middle)
                || !int.TryParse(parts[2], out int sub) || main < 0 || main > 31 || middle < 0 || middle > 7 || sub < 0 || sub > 255)
                return false;
            address = new GroupAddress((ushort)((main << 11) | (middle << 8) | sub));
            return true;
        }

        public override string ToString()
        {
            return (Address >> 11) + "/" + ((Address >> 8) & 7) + "/" + (Address & 0xff);
        }
    }

    public class GroupValueEventArgs : EventArgs
    {
        public GroupValueEventArgs(GroupAddress address, Priority telegramPriority, GroupValue value)
        {
            Address = address;
            TelegramPriority = telegramPriority;
            Value = value;
        }

        public GroupAddress Address { get; }

        public Priority TelegramPriority { get; }

        public GroupValue Value { get; }
    }
}

namespace Knx.Bus.Common.GroupValues
{
    /// <summary>
    /// A group value: the data bytes and its size in bits (below 7 bits the value fits in one byte).
    /// </summary>
    public class GroupValue
    {
        public GroupValue(bool value) : this(new[] { (byte)(value ? 1 : 0) }, 1)
        {
        }

        public GroupValue(byte value) : this(new[] { value }, 8)
        {
        }

        public GroupValue(TwoBit value) : this(new[] { value.Value }, 2)
        {
        }

        public GroupValue(FourBit value) : this(new[] { value.Value }, 4)
        {
        }

        public GroupValue(SixBit value) : this(new[] { value.Value }, 6)
        {
        }

        public GroupValue(IEnumerable<byte> value) : this(value.ToArray(), 0)
        {
            SizeInBit = Value.Length * 8;
        }

        public GroupValue(byte[] value, int sizeInBit)
        {
            Value = value;
            SizeInBit = sizeInBit;
        }

        public byte[] Value { get; }

        public int SizeInBit { get; private set; }
    }

    public struct TwoBit
    {
        public TwoBit(byte value)
        {
            Value = (byte)(value & 0x03);
        }

        public byte Value { get; }
    }

    public struct FourBit
    {
        public FourBit(byte value)
        {
            Value = (byte)(value & 0x0f);
        }

        public byte Value { get; }
    }

    public struct SixBit
    {
        public SixBit(byte value)
        {
            Value = (byte)(value & 0x3f);
        }

        public byte Value { get; }
    }
}

namespace Knx.Bus.Common.Exceptions
{
    public class NoResponseReceivedException : Exception
    {
        public NoResponseReceivedException(string message) : base(message)
        {
        }
    }
}
