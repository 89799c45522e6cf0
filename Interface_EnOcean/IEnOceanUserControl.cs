/*
 * Contract for a component that can be started and disposed, and that exposes a read-only
 * HouseBaseAccess.
 */
using InterfacesAndClasses;
using Interface_EnOcean.Connection;

namespace Interface_EnOcean
{
    public interface IEnOceanUserControl
    {
        void Start();

        void Dispose();

        HouseBaseAccess Hba { get; }
    }
}
