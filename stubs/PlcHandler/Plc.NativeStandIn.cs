// The rest of Plc. The native PLC-handler library that Plc wraps (and its name) is not in the tree and
// can't be had here, so this half stands in for it: no handler instance is ever made, and every browser
// command answers Error.PlcNotConnected with no response. It does not pretend to be a PLC.

namespace PlcHandlerNet
{
    public partial class Plc
    {
        #region Browser

        /// <summary>
        /// There is no PLC handler to send the command to, so the response is null and the result
        /// is Error.PlcNotConnected.
        /// </summary>
        public Error ExecuteBrowserCommand(string command, out string response)
        {
            response = null;
            return Error.PlcNotConnected;
        }
        #endregion

        /// <summary>
        /// Drops the handler and callback pointers and marks the PLC as not connected.
        /// </summary>
        public unsafe void FreeInstance()
        {
            m_plc = null;
            m_stateCallback = null;
            m_isConnected = false;
        }
    }
}
