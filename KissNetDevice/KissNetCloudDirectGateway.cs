/*
 * Bridges KissNet telegrams and a script-driven direct gateway, which is built lazily from the
 * owning cloud interface. CheckForChanges drains the gateway's outgoing commands and parses each
 * one into a telegram. Unicast-addressed telegrams are fanned out to every known actor or sensor
 * address. ProcessTelegram feeds incoming telegrams back into the gateway when their sender
 * matches a program name, and GetAllowedList exposes the same program names as pass entries. Each
 * per-item failure is logged when a logger is present and then skipped, so one bad command or name
 * does not stop the rest.
 */
#region using

using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Log;
using KissNetData;
using KissNetDevice.Helper;
using ScriptRunner.DirectGateway;

#endregion


namespace KissNetDevice
{
    public class KissNetCloudDirectGateway
    {
        /// <summary>
        /// Created on first access to the DirectGateway property, so constructing this class does
        /// not yet build a gateway from the interface.
        /// </summary>
        private DirectGateway _directGateway = null;
        private KissNetCloudInterface _hbInterface;
        private ILog _logger = null;

        /// <summary>
        /// Initializes a new instance of the <see cref="KissNetCloudDirectGateway"/> class.
        /// </summary>
        /// <param name="houseBaseInterface">The kissnet interface.</param>
        /// <param name="logger">The logger.</param>
        public KissNetCloudDirectGateway(KissNetCloudInterface houseBaseInterface, ILog logger = null)
        {
            _hbInterface = houseBaseInterface;
            _logger = logger;
        }

        /// <summary>
        /// Gets the direct gateway.
        /// </summary>
        /// <value>
        /// The direct gateway.
        /// </value>
        public DirectGateway DirectGateway
        {
            get
            {
                // The gateway is built once per instance and then reused. The cloud interface
                // drops this whole object when its root changes, which is how a fresh gateway
                // comes about.
                if (_directGateway == null)
                {
                    _directGateway = new DirectGateway(_hbInterface);
                }
                return _directGateway;
            }
        }

        /// <summary>
        /// Gets the allowed list.
        /// </summary>
        /// <returns>List&lt;AllowedListEntry&gt;.</returns>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> entries = new List<AllowedListEntry>();
            if (this.DirectGateway == null)
            {
                return entries;
            }
            // Each program name becomes one entry in pass mode, in the gateway's order, so names A
            // and B yield two pass entries A then B.
            List<string> prgNames = DirectGateway.GetPrgNames();
            foreach (var prgName in prgNames)
            {
                try
                {
                    AllowedListEntry entry = new AllowedListEntry
                    {
                        IdAsString = prgName,
                        Mode = AllowedListEntry.ModeEnum.pass.ToString()
                    };
                    entries.Add(entry);
                }
                catch (Exception e)
                {
                    if (_logger != null)
                    {
                        _logger.LogAction(string.Format("Exception in DirectGateway.GetPrgNames[{0}] : {1}", prgName, e.Message));
                    }
                }
            }
            return entries;
        }
        /// <summary>
        /// Turns the gateway's pending outgoing commands into telegrams for sending. The cloud
        /// interface appends the result to its own poll output after the actors, sensors and rules.
        /// </summary>
        public KissNetTelegrams CheckForChanges()
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();
            if (this.DirectGateway == null)
            {
                return telegrams;
            }
            var directGateWayCommands = DirectGateway.GetAllOutCommands();
            foreach (var command in directGateWayCommands)
            {
                // The outer try keeps a failure on one command from ending the loop: it is logged,
                // and the next command is handled.
                try
                {
                    KissNetTelegram telegram = null;
                    // Blank values are logged by node name and skipped before parsing, so the
                    // factory never receives them.
                    if (string.IsNullOrWhiteSpace(command.StrValue))
                    {
                        if (_logger != null)
                        {
                            _logger.LogAction("[ERR] ReadDirectGateway empty string: " + command.NodeName);
                        }
                        continue;
                    }
                    try
                    {
                        // A parse failure skips only this command. The catch takes no exception
                        // variable, so the log names the node but not the cause.
                        telegram = KissNetFactory.CreateTelegram(command.StrValue);
                    }
                    catch
                    {
                        if (_logger != null)
                        {
                            _logger.LogAction("[ERR] ReadDirectGateway no valid KissNet Telegram: " + command.NodeName);
                        }
                        continue;
                    }
                    if (telegram != null)
                    {
                        // The match is case-insensitive and on a substring, so an address such as
                        // unicast or UNICAST-1 qualifies. A copy of the raw data is then made for
                        // each key of the address map, with AddressTo overridden: three known
                        // addresses give three telegrams, and an empty map gives none.
                        if(telegram.AddressTo.ToUpper().Contains("UNICAST"))
                        {
                            foreach (var addr in _hbInterface.KissNetActorsAndSensors.ActorsAndSensorsByAddress.Keys)
                            {
                                KissNetTelegram telegramToSend = new KissNetTelegram(telegram.DataWithoutCr) {AddressTo = addr};
                                if (_logger != null)
                                {
                                    _logger.LogAction("DirectGateway CheckForChanges send unicast: " + telegramToSend.DataWithoutCr);
                                }
                                telegrams.Add(telegramToSend);
                            }
                        }
                        else
                        {
                            if (_logger != null)
                            {
                                _logger.LogAction("DirectGateway CheckForChanges send: " + telegram.DataWithoutCr);
                            }

                            telegrams.Add(telegram);
                        }
                    }
                }
                catch (Exception ee)
                {
                    if (_logger != null)
                    {
                        _logger.LogAction("Exception in DirectGatewayChanges(): " + ee.Message);
                    }
                }
            }
            return telegrams;
        }

        /// <summary>
        /// Forwards an incoming telegram to the gateway when its sender matches a program name. The
        /// return value is false on every path, so in the interface's combined result only the
        /// actors-and-sensors side decides.
        /// </summary>
        public bool ProcessTelegram(KissNetTelegram telegram, KissNetTelegrams returnTelegrams)
        {
            bool dummy = false;
            try
            {
                if (this.DirectGateway != null)
                {
                    foreach (string prgName in this.DirectGateway.GetPrgNames())
                    {
                        // The comparison uses the current culture and ignores case. If two program
                        // names differ only in case, the same data is passed in twice.
                        if (String.Equals(prgName, telegram.AddressFrom, StringComparison.CurrentCultureIgnoreCase))
                        {
                            this.DirectGateway.InStringValue(telegram.AddressFrom, 0, telegram.DataWithoutCr);
                        }
                    }
                }
            }
            catch (Exception e)
            {
                if (_logger != null)
                {
                    _logger.LogAction("Exception in ProcessTelegram(): " + e.Message);
                }
            }
            return dummy;
        }
    }
}
