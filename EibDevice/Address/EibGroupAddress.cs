/*
 * Represents a group address as a packed 16-bit value, Raw, shown in one of three forms: Free (one
 * number), Short (main/sub) or Long (main/middle/sub). It is built from an int or from text, and
 * Raw is fixed at construction. Main, Middle and Sub are views of Raw, filled in by the parser or
 * by the GroupAddressType setter. ToString renders the parts in the current form. Equality and
 * hashing use Raw only, so one address written in different forms compares equal.
 */
using System;
using System.Linq;
using System.Text.RegularExpressions;

namespace EibDevice.Address;

public class EibGroupAddress : EibAddress, IEquatable<EibGroupAddress>
{
    private EGroupAddressType _groupAddressType;

    // create from int
    public EibGroupAddress(int address, EGroupAddressType groupAddressType = EGroupAddressType.Long)
    {
        if (address > MAX_FREE)
            throw new EibGroupAddressException("EibGroupAddress is greater than 65535 -> " + address);

        Raw = address;
        // This must follow setting Raw, because the setter splits Raw into Main, Middle and Sub,
        // e.g. 2563 as Long gives 1/2/3.
        GroupAddressType = groupAddressType;
        Valid = true;
    }

    // create from string
    public EibGroupAddress(string address)
    {
        if (string.IsNullOrWhiteSpace(address))
        {
            // Empty or blank text yields an invalid address rather than an exception; Raw stays 0
            // and ToString returns an empty string.
            Valid = false;
            return;
        }

        // Accepts the underscore form produced by ToStringAsCompatibleFilename, so 1_2_3 parses
        // like 1/2/3.
        if (address.Contains("_"))
            address = address.Replace('_', '/');

        Match m = Regex.Match(address, regex_pattern, RegexOptions.Singleline);

        if (m.Success)
        {
            // The groups are checked in this order so the last one present wins: sub sets Free,
            // main overrides it with Short, and a middle part overrides that with Long.
            if (m.Groups["sub"].Success)
            {
                Sub = int.Parse(m.Groups["sub"].Value);
                _groupAddressType = EGroupAddressType.Free;
            }
            if (m.Groups["main"].Success)
            {
                Main = int.Parse(m.Groups["main"].Value);
                _groupAddressType = EGroupAddressType.Short;
            }
            if(m.Groups["middle"].Success)
            {
                Middle = int.Parse(m.Groups["middle"].Value);
                _groupAddressType = EGroupAddressType.Long;
            }

            switch (_groupAddressType)
            {
                case EGroupAddressType.Short:
                    if (Main > MAX_MAIN)
                        throw new EibGroupAddressException("EibGroupAddress is greater than MAX_MAIN -> " + address);

                    if (Sub > MAX_SUB_SHORT)
                        throw new EibGroupAddressException("EibGroupAddress is greater than MAX_SUB_SHORT -> " + address);

                    // Short packs main into bits 11-15 and sub into bits 0-10, e.g. 1/300 gives
                    // 2048 + 300 = 2348.
                    Raw = (Main << 11) | Sub;

                    break;

                case EGroupAddressType.Long:
                    if (Main > MAX_MAIN)
                        throw new EibGroupAddressException("EibGroupAddress is greater than MAX_MAIN -> " + address);

                    if (Middle > MAX_MIDDLE)
                        throw new EibGroupAddressException("EibGroupAddress is greater than MAX_MIDDLE -> " + address);

                    if (Sub > MAX_SUB_LONG)
                        throw new EibGroupAddressException("EibGroupAddress is greater than MAX_SUB_LONG -> " + address);

                    // Long packs main into bits 11-15, middle into bits 8-10 and sub into bits
                    // 0-7, e.g. 1/2/3 gives 2048 + 512 + 3 = 2563.
                    Raw = (Main << 11) | (Middle << 8) | Sub;
                    
                    break;

                default:
                    if (Sub > MAX_FREE)
                        throw new EibGroupAddressException("EibGroupAddress is greater than MAX_FREE -> " + address);

                    Raw = Sub;

                    break;
            }

            if (Raw > MAX_FREE)
                throw new EibGroupAddressException("EibGroupAddress is greater than 65535 -> " + address);
        }
        else
        {
            // Text not in slash form may be a plain number such as 2563; it is kept as a Free
            // address with Sub equal to Raw, and anything else throws.
            if (int.TryParse(address, out int ret))
            {
                if(ret > MAX_FREE)
                    throw new EibGroupAddressException("EibGroupAddress is greater than MAX_FREE -> " + address);

                Sub = ret;
                Raw = ret;
            }
            else
            {
                throw new EibGroupAddressException("EibGroupAddress can not parse -> " + address);
            }
        }
        Valid = true;
    }

    // Public Values
    #region
    public EGroupAddressType GroupAddressType
    {
        get { return _groupAddressType; }
        // Re-derives the parts from Raw, using the MAX values as bit masks; changing the form
        // never changes Raw, e.g. Raw 2563 set to Short gives 1/515.
        set 
        {
            _groupAddressType = value;
            switch (_groupAddressType) 
            { 
                case EGroupAddressType.Short:
                    Main = (Raw >> 11) & MAX_MAIN;
                    Middle = 0;
                    Sub = Raw & MAX_SUB_SHORT;
                    break;

                case EGroupAddressType.Long:
                    Main = (Raw >> 11) & MAX_MAIN;
                    Middle = (Raw >> 8) & MAX_MIDDLE;
                    Sub = Raw & MAX_SUB_LONG;
                    break; 
                default:
                    Main = 0;
                    Middle = 0;
                    Sub = Raw;
                    break;
            }
        }
    }

    public int Main { get; private set; }
    public int Middle { get; private set; }
    public int Sub { get; private set; }

    public bool Valid { get; }

    /// <summary>
    /// The packed value, immutable after construction and the only input to equality and hashing.
    /// </summary>
    private int Raw { get; }

    #endregion

    // functions to return a value
    #region
    public int ToInt()
    {
        return Raw;
    }

    public override string ToString()
    {
        if (!Valid)
            return "";

        switch (GroupAddressType)
        {
            case EGroupAddressType.Short:
                return Main.ToString() + "/" + Sub.ToString();

            case EGroupAddressType.Long:
                return Main.ToString() + "/" + Middle.ToString() + "/" + Sub.ToString();
            
            default:
                return Sub.ToString();
        }
    }

    public string ToStringAsCompatibleFilename()
    {
        return this.ToString().Replace('/', '_');
    }
    #endregion

    // functions to check and compare
    #region
    public bool Equals(EibGroupAddress other)
    {
        if (other == null)
            return false;

        // Invalid addresses are never equal through Equals, not even to themselves; only == on the
        // same reference returns true.
        if (!Valid || !other.Valid)
            return false;

        return ToInt() == other.ToInt();
    }


    public override bool Equals(object other)
    {
        if (other is not EibGroupAddress)
            return false;

        return Equals((EibGroupAddress)other);
    }

    public static bool operator ==(EibGroupAddress x, EibGroupAddress y)
    {
        // Check if both points to the same object in memory
        if (ReferenceEquals(x, y))
            return true;

        if (x is null || y is null)
            return false;

        return x.Equals(y);
    }

    public static bool operator !=(EibGroupAddress x, EibGroupAddress y)
    {
        // Check if both points to the same object in memory
        if (ReferenceEquals(x, y))
            return false;

        if (x is null || y is null)
            return true;

        return !x.Equals(y);
    }

    public override int GetHashCode()
    {
        // Invalid instances fall back to the reference-based hash, matching Equals never treating
        // them as equal by value.
        if (!Valid)
            return base.GetHashCode();

        return Raw.GetHashCode();
    }
    #endregion

    // Private
    #region
    public enum EGroupAddressType
    {
        Free = 0,
        Short = 1,
        Long = 2
    }

    /// <summary>
    /// Besides being limits, these serve as bit masks: 31 is 5 bits, 7 is 3 bits, 255 is 8 bits and
    /// 2047 is 11 bits.
    /// </summary>
    private static int MAX_MAIN = 31;
    private static int MAX_MIDDLE = 7;
    private static int MAX_SUB_LONG = 255;
    private static int MAX_SUB_SHORT = 2047;
    private static int MAX_FREE = 65535;

    /// <summary>
    /// Main and sub are required and middle is optional; the digit counts admit out-of-range
    /// values, which the switch then rejects.
    /// </summary>
    private static string regex_pattern = @"^(?<main>\d{1,2})(/(?<middle>\d{1,2}))?/(?<sub>\d{1,4})$";

    #endregion
}
