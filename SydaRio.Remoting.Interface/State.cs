namespace SydaRio.Remoting.Interface
{
    /// <summary>
    /// State of a SydaRio instance; the members and their order are those of the command line's
    /// <c>WurcInstanceState</c> (235).
    /// </summary>
    public enum State
    {
        NotFound,
        Inactive,
        Preparing,
        Active,
        Cancelling,
        Cancelled,
        Error,
        Success
    }
}
