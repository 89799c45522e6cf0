/*
 * Delegate types for events that deliver either an actor event or received TCP data, each together
 * with its sender.
 */
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.DataStructure
{
    public delegate void OblerioActorEventHandler(object sender, OblerioActorEvent oblerioActorEvent);

    public delegate void OblerioTcpDataEventHandler(object sender, OblerioTcpData oblerioTcpData);
}
