namespace Relay.Core
{
    /// <summary>
    /// The status that ConnectionContext holds; its callers only store and return it.
    /// </summary>
    internal class StatusInfo
    {
    }
}
