/*
 * Picks the address kind from the text: a dot means individual, anything else group.
 */
using System;
using System.Linq;

namespace EibDevice.Address;

public class EibAddress
{
    public static EibAddress Factory(string address)
    {
        if (address.Contains("."))
            return new EibIndividualAddress(address);
        else
            return new EibGroupAddress(address);
    }
}
