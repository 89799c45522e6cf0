/*
 * Contract for receivers that hold a settable HouseBaseAccess and a settable callback taking one
 * EnOceanSTM1ByteSensor telegram.
 */
using InterfacesAndClasses;

namespace Interface_EnOcean.DataStructure.STM1Byte
{
    public delegate void EnOceanSTM1ByteReceiveDelegate(EnOceanSTM1ByteSensor telegram);

    public interface IEnOceanSTM1ByteReceiver
    {
        EnOceanSTM1ByteReceiveDelegate STM1ByteReceiveDelegate { get; set; }

        HouseBaseAccess Hba { get; set; }
    }
}
