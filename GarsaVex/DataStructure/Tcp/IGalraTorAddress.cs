namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Read-only access to one address. IGarsaVexSensor declares a settable Address of its own.
    /// </summary>
    public interface IGalraTorAddress
    {
        GalraTorAddress Address { get; }
    }
}
