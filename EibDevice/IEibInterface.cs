/*
 * Exposes a settable house data root and a read-only entry name.
 */
using HouseBaseData;

namespace EibDevice;

public interface IEibInterface
{
    public HBRoot HouseBaseRootClass { get; set; }

    public string EntryName { get; }
}
