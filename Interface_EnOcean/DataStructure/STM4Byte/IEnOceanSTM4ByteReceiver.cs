/*
 * Declares two receiver contracts of the same shape, each pairing a settable HouseBaseAccess with
 * a settable callback. One callback takes an EnOceanSTM4ByteSensor telegram and the other an
 * EnOceanVLDTelegram.
 */
using InterfacesAndClasses;
using Interface_EnOcean.DataStructure.VLD;

namespace Interface_EnOcean.DataStructure.STM4Byte
{
    public delegate void EnOceanSTM4ByteReceiveDelegate(EnOceanSTM4ByteSensor telegram);

    public delegate void EnOceanVLDReceiveDelegate(EnOceanVLDTelegram telegram);

    public interface IEnOceanSTM4ByteReceiver
    {
        EnOceanSTM4ByteReceiveDelegate STM4ByteReceiveDelegate { get; set; }

        HouseBaseAccess Hba { get; set; }
    }

    public interface IEnOceanVLDReceiver
    {
        EnOceanVLDReceiveDelegate VLDReceiveDelegate { get; set; }

        HouseBaseAccess Hba { get; set; }
    }
}
