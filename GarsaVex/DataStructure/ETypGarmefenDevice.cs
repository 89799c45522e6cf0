/*
 * Byte codes for GARMEFEN switch device kinds; 0xff marks unknown.
 */
namespace GarsaVex.DataStructure
{
    public enum ETypGarmefenDevice : byte
    {
        Switchxxx04 = 0x01,
        Switchxxx08 = 0x04,
        Unbekannt = 0xff
    }
}
