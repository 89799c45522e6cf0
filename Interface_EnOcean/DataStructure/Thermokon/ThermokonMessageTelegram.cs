namespace Interface_EnOcean.DataStructure
{
    /// <summary>
    /// Response telegram of a Thermokon TFT60 interface; it reads as the plain response.
    /// </summary>
    public class ThermokonMessageTelegram : EnOceanMessageTelegram
    {
        public ThermokonMessageTelegram(byte[] bytes)
            : base(bytes)
        {
        }
    }
}
