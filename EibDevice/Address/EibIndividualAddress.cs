/*
 * Represents an individual device address written as area.main.line, such as 1.1.10. The
 * constructor parses the text, checks each part against its limit and packs the parts into a
 * private 16-bit Raw. Raw alone drives equality and hashing, while ToString rebuilds the dotted
 * form from the parts. Blank text gives an invalid address, but other unparseable or out-of-range
 * text throws.
 */
using System;
using System.Linq;
using System.Text.RegularExpressions;

namespace EibDevice.Address;

public class EibIndividualAddress : EibAddress
{
    // create from string
    public EibIndividualAddress(string address)
    {
        if (string.IsNullOrWhiteSpace(address))
        {
            Valid = false;
            return;
        }

        Match m = Regex.Match(address, regex_pattern, RegexOptions.Singleline);


        if (m.Success)
        {
            if (m.Groups["area"].Success)
                Area = int.Parse(m.Groups["area"].Value);

            if (m.Groups["main"].Success)
                Main = int.Parse(m.Groups["main"].Value);

            if (m.Groups["line"].Success)
                Line= int.Parse(m.Groups["line"].Value);

            // The regex allows a two-digit area and main and a three-digit line, so values like
            // 16.1.1 or 1.1.300 match but are rejected here.
            if (Area > MAX_AREA || Main > MAX_MAIN || Line > MAX_LINE)
                throw new EibIndividualAddressException("EibIndividualAddress is greater than MAX_AREA || MAX_MAIN || MAX_LINE -> " + address);

            // Area takes bits 12-15, main bits 8-11 and line bits 0-7, e.g. 1.1.10 gives 4096 +
            // 256 + 10 = 4362.
            Raw = (Area << 12) | (Main << 8) | Line;

            if (Raw > 65535)
                throw new EibIndividualAddressException("EibIndividualAddress is greater than 65535 -> " + address);
        }
        else
        {
            throw new EibIndividualAddressException("EibIndividualAddress can not parse -> " + address);
        }

        Valid = true;
    }

    // Public Values
    #region
    public int Area { get; }
    public int Main { get; }
    public int Line { get;}

    public bool Valid { get; }

    private int Raw { get; }

    #endregion

    // functions to check and compare
    #region
    public override string ToString()
    {
        if (!Valid)
            return "";

        return Area.ToString() + "." + Main.ToString() + "." + Line.ToString();
    }

    


    public bool Equals(EibIndividualAddress other)
    {
        if (other == null)
            return false;

        // Invalid addresses never compare equal through Equals, even to themselves; == still
        // returns true for the same reference.
        if (!Valid || !other.Valid)
            return false;

        return Raw == other.Raw;
    }



    public override bool Equals(object other)
    {
        if (other is not EibIndividualAddress)
            return false;

        return Equals((EibIndividualAddress)other);
    }

    public static bool operator ==(EibIndividualAddress x, EibIndividualAddress y)
    {
        // Check if both points to the same object in memory
        if (ReferenceEquals(x, y))
            return true;

        if (x is null || y is null)
            return false;

        return x.Equals(y);
    }

    public static bool operator !=(EibIndividualAddress x, EibIndividualAddress y)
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
        // Falls back to the reference hash for invalid instances, which Equals never matches by
        // value.
        if (!Valid)
            return base.GetHashCode();

        return Raw.GetHashCode();
    }
    #endregion

    // Private
    #region
    private static int MAX_AREA = 15;
    private static int MAX_MAIN = 15;
    private static int MAX_LINE = 255;

    private static string regex_pattern = @"^(?<area>\d{1,2})\.(?<main>\d{1,2})\.(?<line>\d{1,3})$";
    #endregion
}
