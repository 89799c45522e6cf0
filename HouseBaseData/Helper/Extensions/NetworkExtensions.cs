/*
 * Validates IPv4 text with a regex and converts IPv4 addresses to and from a uint whose first
 * octet is the most significant byte. It also checks MAC address text and normalizes it by
 * stripping colons, hyphens and dots and uppercasing the result. The string extension and the
 * PhysicalAddress overload both delegate to the string-based checks, so all IP and MAC validation
 * shares the same two compiled patterns.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.NetworkInformation;
using System.Text;
using System.Text.RegularExpressions;

namespace HouseBaseData.Helper.Extensions
{
    public class IPAddressExtended : IPAddress
    {
        /// <summary>
        /// The ^ and $ anchors require the whole text to be one address, and each octet
        /// alternative allows only 0 to 255.
        /// </summary>
        public static string IpV4RegexPattern = @"^(([01]?\d?\d|2[0-4]\d|25[0-5])\.){3}([01]?\d?\d|2[0-4]\d|25[0-5])$";
        static Regex IpV4Regex = new Regex(IpV4RegexPattern, RegexOptions.Compiled);

        public IPAddressExtended(long newAddress) : base(newAddress) { }
        public IPAddressExtended(byte[] address, long scopeid) : base(address, scopeid) { }
        public IPAddressExtended(byte[] address) : base(address) { }
        public IPAddressExtended(IPAddress address) : this(address.GetAddressBytes()) { }


        public uint ToUint()
        {
            if (this == null) return 0;
            var bytes = GetAddressBytes();
            Array.Reverse(bytes);
            return BitConverter.ToUInt32(bytes, 0);
        }
        public static uint ToUint(IPAddress ip)
        {
            if (ip == null) return 0;
            var bytes = ip.GetAddressBytes();
            Array.Reverse(bytes);
            return BitConverter.ToUInt32(bytes, 0);
        }

        public static IPAddressExtended UintToIp(uint uintIP)
        {
            // This reverses the steps of ToUint, so 3232235777 yields bytes C0 A8 01 01, which is
            // 192.168.1.1.
            var bytes = BitConverter.GetBytes(uintIP);
            Array.Reverse(bytes);
            return new IPAddressExtended(bytes);
        }

        public static uint IpStringToUint(string ipAsString)
        {
            if (!IpV4IsValid(ipAsString)) return 0;
            return ToUint(System.Net.IPAddress.Parse(ipAsString));
        }

        /// <summary>
		/// Checks whether an IP address is in a valid IPv4 format
		/// </summary>
		/// <param name="ip">The IP address to be checked.</param>
        public static bool IpV4IsValid(IPAddress ip)
        {
            if (ip == null) return false;
            // ToString of an IPv6 address never matches the dotted four-octet pattern, so IPv6
            // input returns false.
            return IpV4IsValid(ip.ToString());
        }
        public static bool IpV4IsValid(string ip)
        {
            if (string.IsNullOrEmpty(ip)) return false;
            try
            {
                return IpV4Regex.IsMatch(ip.Trim());
            }
            catch (Exception)
            {
                return false;
            }
        }
    }


    public static class StringNetworkExtensions
    {
        /// <summary>
        /// Checks whether the text is an IPv4 address, as IPAddressExtended.IpV4IsValid does.
        /// </summary>
        public static bool IpV4IsValid(this string ip)
        {
            return IPAddressExtended.IpV4IsValid(ip);
        }
    }


    public class PhysicalAddressExtended : System.Net.NetworkInformation.PhysicalAddress
    {
        /// <summary>
        /// This allows exactly twelve hex digits and no separators, so separators must be removed
        /// before matching.
        /// </summary>
        public static string PhysicalAddressPattern = @"^([0-9A-Fa-f]{12})$";
        static Regex PhysicalAddressRegex = new Regex(PhysicalAddressPattern, RegexOptions.Compiled);

        public PhysicalAddressExtended(byte[] address) : base(address)
        {
        }

        public static bool MacIsValid(string mac)
        {
            string standardizeMac = "";
            return CheckAndStandardizeMac(mac, out standardizeMac);
        }

        public static bool CheckAndStandardizeMac(string mac, out string standardizeMac)
        {
            if (string.IsNullOrEmpty(mac))
            {
                standardizeMac = "";
                return false;
            }

            try
            {
                // After the colons, hyphens and dots are removed, "aa:bb:cc:dd:ee:ff",
                // "AA-BB-CC-DD-EE-FF" and "aabb.ccdd.eeff" all become "AABBCCDDEEFF" once
                // uppercased.
                mac = mac.Replace(":", "");
                mac = mac.Replace("-", "");
                mac = mac.Replace(".", "");
                if (PhysicalAddressRegex.IsMatch(mac))
                {
                    standardizeMac = mac.ToUpper();
                    return true;
                }
                // The out value is set to an empty string on every failure path, so callers never
                // see partly cleaned text.
                standardizeMac = "";
                return false;
            }
            catch (Exception)
            {
                standardizeMac = "";
                return false;
            }
        }
        public static bool CheckAndStandardizeMac(string mac, out System.Net.NetworkInformation.PhysicalAddress standardizeMac)
        {
            string standardizeMacString = "";
            if (CheckAndStandardizeMac(mac, out standardizeMacString))
            {
                // Parse receives only the twelve uppercase hex digits that the string overload
                // produced, which is a form PhysicalAddress.Parse reads directly.
                standardizeMac = System.Net.NetworkInformation.PhysicalAddress.Parse(standardizeMacString);
                return true;
            }
            // On failure the out address is null, and callers must check the return value before
            // using it.
            standardizeMac = null;
            return false;
        }

    }
}
