namespace Relay.Core
{
    /// <summary>
    /// The channel handle that ConnectionContext holds; its callers only store and return it.
    /// </summary>
    internal class ChannelHandle
    {
    }
}
