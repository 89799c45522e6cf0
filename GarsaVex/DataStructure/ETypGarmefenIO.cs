namespace GarsaVex.DataStructure
{
    /// <summary>
    /// Stored in the 4-bit GARMEFEN IO field. A field of 0 decodes as Unbekannt.
    /// </summary>
    public enum ETypGarmefenIO : byte
    {
        SwitchInput = 0x01,
        SwitchOutput = 0x02,
        SensorTemp = 0x03,
        SensorHum = 0x04, 
        SensorVolt = 0x05,
        SwitchSetpoint = 0x06,
        SensorVOC = 0x07,
        Unbekannt = 0x00
    }
}
