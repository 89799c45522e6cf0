/*
 * Gateway interface over the house data tree. It builds its helpers (actors and sensors, direct
 * gateway, local functions, ready-to-assign queue) on first use and joins their output into
 * Oblerio telegrams for the gateway. CheckForChanges asks them in a fixed order: interface state
 * first, then actors and sensors, rules, direct gateway and local functions. ProcessTelegram goes
 * the other way: it splits a raw byte buffer into telegrams framed by 0xFE 0xFF and gives each
 * addressed telegram to the actors/sensors helper and to the direct gateway. The flags
 * SendGatewayNumber, IpHasChanged and ActorsAndSensorsHasChanged are shared state:
 * CheckForInterfaceChanges clears each one once it has sent the matching telegrams.
 * UpdateHouseBaseAndDeleteCache drops the helpers so that their getters rebuild them against a new
 * root.
 */
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Controls.CloudGateways;
using HouseBaseData.Helper.Extensions;
using HouseBaseData.Interface;
using HouseBaseData.Log;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;

namespace GarsaVex
{
    public class GalraTorInterface : HBZalsazoGatewayInterface
    {
        private GalraTorActorsAndSensors? _galraTorActorsAndSensors;
        private GalraTorDirectGateway? _galraTorDirectGateway;
        private GalraTorLocalFunction? _galraTorLocalFunction;
        private GalraTorReadyToAssignNewDevice? _galraTorReadyToAssignNewDevice;

        private HBNode? _hBDocsAndTools;
        /// <summary>
        /// uint.MaxValue marks "not yet computed". The GalraTorGatewayNumber getter replaces it
        /// with 0..63 the first time it is read.
        /// </summary>
        private uint _galraTorGatewayNumber = uint.MaxValue;
        /// <summary>
        /// Starts true, so the first interface check that runs sends the gateway number.
        /// CheckForInterfaceChanges clears it after it has added the SetGatewayNumber command.
        /// </summary>
        public bool SendGatewayNumber = true;
        /// <summary>
        /// The same table is passed to DaliXMLFile.HasDaliConfigChanged on every interface check,
        /// so whatever that call records in it carries over from one check to the next.
        /// </summary>
        private readonly Hashtable _listOfFileChanges = new Hashtable();
        /// <summary>
        /// Chosen once per instance: Random.Next(2000, 5000) gives 2000 to 4999 ms, so the
        /// interface check runs at most once per interval.
        /// </summary>
        private readonly TimeSpan _timeToCheckInterfaceChanges = TimeSpan.FromMilliseconds((new Random()).Next(2000, 5000));
        /// <summary>
        /// Starting at construction time means the first interface check is skipped until one
        /// interval has passed.
        /// </summary>
        private DateTime _lastCheckedInterfaceChanges = DateTime.Now;

        public GalraTorInterface(string houseBaseRootPath, string deviceAddress = "", ILog? logger = null) 
            : base(Path.Combine(houseBaseRootPath, "Interface", deviceAddress), houseBaseRootPath, deviceAddress, logger)
        {

        }

        public GalraTorActorsAndSensors GalraTorActorsAndSensors
        {
            get
            {
                // Throws before building the helper, so no helper is ever created without a
                // HouseBaseRootClass.
                if (HouseBaseRootClass == null) throw new Exception("_hbRoot is null in GalraTorInterface get GalraTorActorsAndSensors");

                if (_galraTorActorsAndSensors == null)
                {
                    _galraTorActorsAndSensors = new GalraTorActorsAndSensors(this, DeviceAddress, _logger);
                }

                return _galraTorActorsAndSensors;
            }
        }
        public GalraTorDirectGateway GalraTorDirectGateway
        {
            get
            {
                if (_galraTorDirectGateway == null)
                {
                    _galraTorDirectGateway = new GalraTorDirectGateway(this);
                }

                return _galraTorDirectGateway;
            }
        }

        public GalraTorLocalFunction GalraTorLocalFunction
        {
            get
            {
                if (_galraTorLocalFunction == null)
                {
                    _galraTorLocalFunction = new GalraTorLocalFunction(this, _logger);
                }

                return _galraTorLocalFunction;
            }
        }

        public GalraTorReadyToAssignNewDevice GalraTorReadyToAssignNewDevice
        {
            get
            {
                if (HouseBaseRootClass == null) throw new Exception("_hbRoot is null in GalraTorInterface get GalraTorReadyToAssignNewDevice");

                // The queue is built from the root's HouseBasePath and kept until
                // UpdateHouseBaseAndDeleteCache clears it.
                if (_galraTorReadyToAssignNewDevice == null) _galraTorReadyToAssignNewDevice = new GalraTorReadyToAssignNewDevice(HouseBaseRootClass.HouseBasePath, this, _logger);

                return _galraTorReadyToAssignNewDevice;
            }
        }

        /// <summary>
        /// Pfad: HouseBase/$DocsAndTools
        /// </summary>
        public HBNode? HBDocsAndTools
        {
            get
            {
                // Built once: the node for HouseBasePath/$DocsAndTools is created, and MakePath
                // makes sure the folder exists before CheckForInterfaceChanges reads DALI files
                // from it.
                if (_hBDocsAndTools == null)
                {
                    var path = Path.Combine(HouseBasePath, "$DocsAndTools");

                    _hBDocsAndTools = new HBNode(path);

                    _hBDocsAndTools.MakePath();
                }

                return _hBDocsAndTools;
            }
        }

        public uint GalraTorGatewayNumber
        {
            get
            {
                // Worked once from Address and then cached. "12" gives 12, while "70" or a
                // non-number gives 0. Setting SendGatewayNumber here makes the next interface
                // check send the newly computed number.
                if (_galraTorGatewayNumber == uint.MaxValue)
                {
                    SendGatewayNumber = true;

                    if (uint.TryParse(Address, out uint number) && number <= 63) // maximale 64 Gateway (0..63) sind sinnvoll, 
                    {
                        _galraTorGatewayNumber = number;
                    }
                    else
                    {
                        _galraTorGatewayNumber = 0; // keine Gateway Nummer
                    }
                }
                return _galraTorGatewayNumber;
            }
        }


        /// <summary>
        /// Joins the allowed entries of the actors/sensors helper and the direct gateway, puts this
        /// gateway's number into each Id, and returns the list as JSON. One GalraTorAddress
        /// instance is parsed again for each entry.
        /// </summary>
        public string GetAllowedList()
        {
            List<AllowedListEntry> allowedList = new List<AllowedListEntry>();
            allowedList.AddRange(GalraTorActorsAndSensors.GetAllowedList());
            allowedList.AddRange(GalraTorDirectGateway.GetAllowedList());

            GalraTorAddress galraTorAddress = new GalraTorAddress();
            foreach (AllowedListEntry allowedListEntry in allowedList)
            {
                try
                {
                    // If parsing or rewriting fails, the error is logged and that entry keeps its
                    // original Id. The other entries are still processed.
                    allowedListEntry.Id = galraTorAddress.Parse(allowedListEntry.Id).SetGatewayNumberInOblerioAddress(GalraTorGatewayNumber).GetOblerioAddress();
                }
                catch (Exception ex)
                {
                    _logger.LogAction("[ERROR] [Interface] [GetAllowedList] SetGatewayNumberInOblerioAddress: " + ex.Message);
                }
            }

            AllowedListRoot rootObject = new AllowedListRoot();
            rootObject.Internal = new Internal()
            {
                Version = "1.0.0"
            };
            rootObject.AllowedList = allowedList;

            // DefaultValueHandling.Ignore leaves out properties that hold their default value, so
            // unset fields do not appear in the JSON.
            return JsonConvert.SerializeObject(rootObject, new JsonSerializerSettings
            {
                DefaultValueHandling = DefaultValueHandling.Ignore
            });

        }

        /// <summary>
        /// forceAll and isCloud are passed only to the actors/sensors change check. The local
        /// function check gets the current device list and the gateway number.
        /// </summary>
        public List<OblerioData> CheckForChanges(bool forceAll = false, bool isCloud = false)
        {
            List<OblerioData> oblerioOutData = new List<OblerioData>();

            oblerioOutData.AddRange(CheckForInterfaceChanges()); // Interface

            oblerioOutData.AddRange(GalraTorActorsAndSensors.CheckForChanges(forceAll, isCloud)); // Actors & Sensors

            oblerioOutData.AddRange(GalraTorActorsAndSensors.CheckRules()); // Rules

            oblerioOutData.AddRange(GalraTorDirectGateway.CheckForChanges()); // DirectGateway

            oblerioOutData.AddRange(GalraTorLocalFunction.CheckForChanges(GalraTorActorsAndSensors.ActorsAndSensors, GalraTorGatewayNumber)); // LocalFunction

            return oblerioOutData;
        }

        private List<OblerioData> CheckForInterfaceChanges()
        {
            List<OblerioData> oblerioOutData = new List<OblerioData>();

            // Throttle: if less than the random interval has passed, nothing is sent, and the
            // timestamp moves only when a check actually runs.
            TimeSpan timeSinceLastChecked = DateTime.Now.Subtract(_lastCheckedInterfaceChanges);
            if (timeSinceLastChecked <= _timeToCheckInterfaceChanges) // max alle 5s
            {
                return oblerioOutData;
            }
            _lastCheckedInterfaceChanges = DateTime.Now;

            // IP changes
            if (this.IpHasChanged || SendGatewayNumber)
            {
                IpHasChanged = false;

                oblerioOutData.Add(new OblerioCommand(ETypCommand.DelGatewaysAssignment, 0, 0, 0, 0));

                foreach (HBZalsazoGatewayInterface item in HBZalsazoGatewayInterface.FindByType(HouseBaseRootClass.HouseBasePath, Type))
                {
                    // Skips this interface itself by comparing EntryName without regard to case.
                    if (string.Equals(item.EntryName, EntryName, StringComparison.CurrentCultureIgnoreCase))
                    {
                        continue;
                    }

                    // byte.TryParse accepts 0..255 here, so the 63 limit of GalraTorGatewayNumber
                    // is not applied to other gateways.
                    if (!byte.TryParse(item.Address, out byte gatewayNumber))
                    {
                        continue;
                    }

                    string ipAddress = item.IpAddress;
                    if (!ipAddress.IpV4IsValid())
                    {
                        continue;
                    }

                    oblerioOutData.Add(new OblerioGatewaysAssignment(gatewayNumber, ipAddress));
                    _logger.LogAction($"[INFO] [Interface] [CheckForInterfaceChanges] IpHasChanged: List entry {item.EntryName}, number({item.Address}) with ip({ipAddress})");
                }
            }

            // GatewayNumber changes
            if (SendGatewayNumber)
            {
                // Because the block above also runs while this flag is set, the gateway list and
                // the gateway number go out in the same batch.
                SendGatewayNumber = false;
                oblerioOutData.Add(new OblerioCommand(ETypCommand.SetGatewayNumber, (byte)GalraTorGatewayNumber, 0, 0, 0));
                _logger.LogAction("[INFO] [Interface] [CheckForInterfaceChanges] SendGatewayNumber: " + GalraTorGatewayNumber.ToString());
            }

            // After a device change, the actor/sensor cache is dropped, ready-to-assign is rebuilt
            // from JsonRawData when that text is not blank, and the gateway number is sent again.
            if (ActorsAndSensorsHasChanged)
            {
                _logger.LogAction("[INFO] [Interface] [CheckForInterfaceChanges] ActorsAndSensorsHasChanged delete cache ");
                GalraTorActorsAndSensors.DeleteCache();
                ActorsAndSensorsHasChanged = false;

                var src = this.JsonRawData;
                if (!string.IsNullOrWhiteSpace(src))
                {
                    GatewayConfigData GatewayConfigData = JsonConvert.DeserializeObject<GatewayConfigData>(src);
                    UpdateReadyToAssign(GatewayConfigData);
                }

                oblerioOutData.Add(new OblerioCommand(ETypCommand.SetGatewayNumber, (byte)GalraTorGatewayNumber, 0, 0, 0));
                _logger.LogAction("[INFO] [Interface] [CheckForInterfaceChanges] SendGatewayNumber: " + GalraTorGatewayNumber.ToString());
            }

            // A changed DALI configuration only rebuilds ready-to-assign from JsonRawData. It adds
            // no telegram to the output.
            if (DaliXMLFile.HasDaliConfigChanged(HBDocsAndTools, out string? filePath, _listOfFileChanges))
            {
                _logger.LogAction("[INFO] [Interface] [CheckForInterfaceChanges] DaliConfigHasChanged -> UpdateReadyToAssign ");

                var src = this.JsonRawData;
                if (!string.IsNullOrWhiteSpace(src))
                {
                    GatewayConfigData GatewayConfigData = JsonConvert.DeserializeObject<GatewayConfigData>(src);
                    UpdateReadyToAssign(GatewayConfigData);
                }
            }

            return oblerioOutData;
        }

        /// <summary>
        /// Returns true if any handler reported a change. A null buffer is logged and returns
        /// false.
        /// </summary>
        public bool ProcessTelegram(byte[]? oblerioRawData, bool isCloud = false)
        {
            if (oblerioRawData == null)
            {
                _logger?.LogAction($"ProcessTelegram() oblerioRawData == null");
                return false;
            }

            bool hasChanged = false;

            // Caps the loop at 300 steps, counting both telegrams and skipped bytes, whatever the
            // buffer holds.
            int loopCounter = 300;

            int length = oblerioRawData.Length;
            int index = 0;
            while (length > 0 && loopCounter > 0)
            {
                // At least 5 bytes are needed from the current index: the two header bytes, one
                // more byte, and the 16-bit length in bytes 3 and 4.
                if (index + 5 > oblerioRawData.Length)
                {
                    _logger?.LogAction($"ProcessTelegram() Incomplete data received < 5 bytes -> Data[{OblerioData.BytesToString(oblerioRawData)}]");
                    break;
                }

                // Any other byte is skipped one at a time until the next header. Example: 20 bytes
                // holding two telegrams whose length field is 10 each. The first is copied from
                // 0..9, index becomes 10 and length 10, then the second is read and length reaches
                // 0.
                if (oblerioRawData[index] == 0xFE && oblerioRawData[index + 1] == 0xFF)
                {
                    // BitConverter reads the two bytes in the platform's byte order. The value
                    // counts the whole telegram, header included, because the copy starts at
                    // index.
                    ushort telegramLength = BitConverter.ToUInt16(oblerioRawData, index + 3);

                    // A short telegram is only logged here. The copy below then throws, and the
                    // catch logs it with the type and address found so far.
                    if (index + telegramLength > oblerioRawData.Length)
                    {
                        _logger?.LogAction($"ProcessTelegram() Incomplete telegram received -> Data[{OblerioData.BytesToString(oblerioRawData)}]");
                    }

                    string telegramType = "";
                    GalraTorAddress? address = null;
                    byte[] data = new byte[telegramLength];

                    try
                    {
                        System.Array.Copy(oblerioRawData, index, data, 0, telegramLength);

                        OblerioTcpData oblerioTcpData = OblerioDataFactory.CreateTcpData(data);
                        telegramType = oblerioTcpData.TelegramType.ToString();

                        // Only telegrams that carry an address are given to the handlers. Others
                        // are parsed and dropped.
                        if (oblerioTcpData is IGalraTorAddress oblerioAddress)
                        {
                            address = oblerioAddress.Address;

                           
                            // The non-short-circuit |= makes both handlers see every telegram, and
                            // either one can set the result.
                            hasChanged |= GalraTorActorsAndSensors.ProcessTelegram(oblerioTcpData);
                            hasChanged |= GalraTorDirectGateway.ProcessTelegram(oblerioTcpData);
                        }
                    }
                    catch (Exception ex)
                    {
                        _logger?.LogAction($"Exception in ProcessTelegram() Adr[{(address != null ? address.ToString() : "null")}] Type[{telegramType}] Data[{OblerioData.BytesToString(data)}] -> {ex.Message}");
                    }


                    // next telegram
                    length -= telegramLength;
                    index += telegramLength;
                }
                else
                {
                    length--;
                    index++;
                }
                loopCounter--;
            }

            return hasChanged;
        }



        /// <summary>
        /// Erzeugt die Netzwerk-Schnittstelle von der Class aus
        /// </summary>
        /// <param name="houseBaseRootPath">Das Wurzel-Verzeichnes der Haussteuerung</param>
        /// <param name="config">Gateway Konfigurations-Datensatz</param>
        /// <param name="logger">Die optionale LogFile-Ausgabe.</param>
        /// <returns>Die Netzwerk-Schnittstelle</returns>
        public static GalraTorInterface CreateOrUpdate(string houseBaseRootPath, Config config, ILog? logger)
        {
            // The base method creates or updates the stored configuration. A new GalraTorInterface
            // is then built from that entry's root path and device address, with the given logger.
            var hbInterface = HBZalsazoGatewayInterface.CreateOrUpdate(houseBaseRootPath, config);

            return new GalraTorInterface(hbInterface.HouseBaseRootClass.HouseBasePath, hbInterface.DeviceAddress, logger);
        }

        /// <summary>
        /// Merges the DALI file data into the configuration, stores the result as the
        /// "JsonRawDataWithDali" text entry, and then gives its device list to the ready-to-assign
        /// queue.
        /// </summary>
        public override void UpdateReadyToAssign(GatewayConfigData gatewayConfigData)
        {
            GatewayConfigData? gatewayConfigDataNew = DaliFileToGatewayConfigData.MergeDaliFileToGatewayConfigData(gatewayConfigData, this, _logger);

            var tmp = JObject.FromObject(gatewayConfigDataNew);

            this.WriteText("JsonRawDataWithDali", tmp.ToString());

            GalraTorReadyToAssignNewDevice.UpdateReadyToAssign(gatewayConfigDataNew.Devices);


            _logger.LogAction("Update ReadyToAssign");
        }

        /// <summary>
        /// Swaps in a new root and clears the four helpers so that their getters rebuild them
        /// against it. The cached gateway number and the DocsAndTools node are kept.
        /// </summary>
        public void UpdateHouseBaseAndDeleteCache(string houseBaseRootPath)
        {
            _houseBaseRoot = houseBaseRootPath;

            HouseBaseRootClass = new HBRoot(houseBaseRootPath);
            _galraTorActorsAndSensors = null;
            _galraTorDirectGateway = null;
            _galraTorLocalFunction = null;
            _galraTorReadyToAssignNewDevice = null;
        }

        /// <summary>
        /// Removes the sensors and actors of the given device address and then empties the
        /// ready-to-assign queue.
        /// </summary>
        public void DeleteSensorsAndActors(string houseBasePath, string deviceAddress)
        {
            GalraTorActorsAndSensors.DeleteSensorsAndActors(houseBasePath, deviceAddress);
            GalraTorReadyToAssignNewDevice.DeleteReadyToAssignQueue();
        }
    }
}
