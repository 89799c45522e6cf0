namespace KissNetData.Enums
{
    /// <summary>
    /// What a ready-to-assign config command asks of a gateway; sent by name.
    /// </summary>
    public enum ReadyToAssignConfig
    {
        /// <summary>Start looking for new devices.</summary>
        Start,
        /// <summary>Store the credentials sent along and pair.</summary>
        SaveConfigAndPair
    }
}
