/*
 * Wraps a GalraTorInterface and creates a DirectGateway for it on first use. As shown, its
 * allowed-list and change-check methods give GalraTorInterface empty lists, and ProcessTelegram
 * reports no change, so the combining calls there get nothing from this class.
 */
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using ScriptRunner.DirectGateway;
using HouseBaseData.Log;

namespace GarsaVex
{
    public class GalraTorDirectGateway
    {
        private GalraTorInterface _hbInterface;
        private DirectGateway? _directGateway = null;
        private ILog? _logger = null;

        public GalraTorDirectGateway(GalraTorInterface houseBaseInterface, ILog? logger = null)
        {
            _hbInterface = houseBaseInterface;
            _logger = logger;
        }

        /// <summary>
        /// The same DirectGateway instance is returned on every later read. Nothing here resets it.
        /// </summary>
        public DirectGateway DirectGateway
        {
            get
            {
                if (_directGateway == null) // Lazy initialization
                {
                    _directGateway = new DirectGateway(_hbInterface);
                }

                return _directGateway;
            }
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> allowedList = new List<AllowedListEntry>();

            return allowedList;
        }

        public List<OblerioData> CheckForChanges()
        {
            List<OblerioData> oblerioOutData = new List<OblerioData>();

            return oblerioOutData;
        }

        /// <summary>
        /// Returning false means this path never raises the hasChanged result that
        /// GalraTorInterface.ProcessTelegram builds with |=.
        /// </summary>
        public bool ProcessTelegram(OblerioTcpData oblerioTcpData)
        {
            return false;
        }
    }
}
