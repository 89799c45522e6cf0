/*
 * Byte codes for controller commands such as assignment deletion, inquiry and restart; 0xff means
 * unknown.
 */
namespace GarsaVex.DataStructure
{
    public enum ETypCommand : byte
    {
        DelSensorenAssignment = 0x02,
        ControllerInquiry = 0x03,
        DelGatewaysAssignment = 0x05,
        SetGatewayNumber = 0x06,
        Restart = 0x0a,
        Unbekannt = 0xff
    }
}
