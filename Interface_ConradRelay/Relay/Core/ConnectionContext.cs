/*
 * Stores a connection's channel handle and status, which are read and replaced through paired
 * getter and setter methods; both hold their default value until set.
 */
namespace Relay.Core
{
    internal partial class ConnectionContext
    {
        private ChannelHandle _channel;
        private StatusInfo _status;

        internal ChannelHandle GetChannel() => _channel;

        internal void SetChannel(ChannelHandle channel) => _channel = channel;

        internal StatusInfo GetStatus() => _status;

        internal void SetStatus(StatusInfo status) => _status = status;
    }
}
