/*
 * HouseBase node that opens queues for one interface. Each call builds a new queue object from
 * this node's path, the global HouseBase root and the given interface name.
 */
namespace HouseBaseData.Controls.ReadyToAssign
{
    public class HBReadyToAssign : HBNode
    {
        public HBReadyToAssign(string houseBasePath) : base(houseBasePath)
        {
        }

        public HBReadyToAssign(HBNode node) : base(node)
        {
        }

        public HBReadyToAssignQueue GetAssignQueueForInterface(string readyToAssignInterface)
        {
            return new HBReadyToAssignQueue(HouseBasePath, GlobalParameters.HouseBaseRoot, readyToAssignInterface);
        }

        /// <summary>
        /// Same as GetAssignQueueForInterface, except that it returns the gateways queue type.
        /// </summary>
        public HBReadyToAssignGatewaysQueue GetAssignGatewaysQueueForInterface(string readyToAssignInterface)
        {
            return new HBReadyToAssignGatewaysQueue(HouseBasePath, GlobalParameters.HouseBaseRoot,
                readyToAssignInterface);
        }
    }
}
