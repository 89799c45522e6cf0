/*
 * Contract for receivers that hold a settable HouseBaseAccess and a settable callback taking one
 * EnOceanPTMSensor telegram.
 */
using InterfacesAndClasses;

namespace Interface_EnOcean.DataStructure.PTM
{
    public delegate void EnOceanPTMReceiveDelegate(EnOceanPTMSensor telegram);

    public interface IEnOceanPTMReceiver
    {
        EnOceanPTMReceiveDelegate PTMReceiveDelegate { get; set; }

        HouseBaseAccess Hba { get; set; }
    }
}
