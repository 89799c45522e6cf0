namespace Interface_EnOcean.DataStructure
{
    /// <summary>
    /// RORG codes of the telegram kinds, by sensor family.
    /// </summary>
    public static class EnOceanPacketType
    {
        public static class PTM
        {
            public const byte RORG = EnOceanRadioTelegram.RORG_RPS;
        }
    }
}
