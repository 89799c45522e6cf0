/*
 * Gateway interface stored in a folder under the root's "Interface" directory that joins two
 * telegram sources: the actors-and-sensors set and the direct gateway. Both are created lazily and
 * thrown away when the root changes, so they are rebuilt against the new root on next use.
 * Outgoing telegrams are collected from actor/sensor changes, rules and the direct gateway.
 * Incoming telegrams go to both sources. The allowed lists of both are merged into one JSON
 * document. CreateOrUpdate applies a config through the base class and also removes a fixed legacy
 * interface folder.
 */
using System;
using System.Collections.Generic;
using System.IO;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Controls.CloudGateways;
using HouseBaseData.Interface;
using HouseBaseData.Log;
using Newtonsoft.Json; //https://www.newtonsoft.com/json/help

namespace EibDevice
{
    public class EibInterface : HBZalsazoGatewayInterface, IEibInterface
    {
        /// <summary>
        /// Cached after first use; cleared by UpdateHouseBaseAndDeleteCache and rebuilt from the
        /// current root.
        /// </summary>
        private EibActorsAndSensors _eibActorsAndSensors = null;
        private EibDirectGateway _eibDirectGateway = null;

        /// <summary>
        /// For root "hb" and name "Eib1", the folder is hb/Interface/Eib1, joined with the platform
        /// path separator.
        /// </summary>
        public EibInterface(string houseBaseRootPath, string interfaceName, string deviceAddress, ILog logger = null)
            : base(Path.Combine(houseBaseRootPath, "Interface", interfaceName), houseBaseRootPath, deviceAddress, logger)
        {
        }


        public EibActorsAndSensors EibActorsAndSensors
        {
            get
            {
                // Throws when no root is set, so GetAllowedList, CheckForChanges and
                // ProcessTelegram fail too, since each reads this property first.
                if (HouseBaseRootClass == null) throw new Exception("_hbRoot is null in EibInterface get EibActorsAndSensors");

                if (_eibActorsAndSensors == null)
                {
                    _eibActorsAndSensors = new EibActorsAndSensors(this, _deviceAddress, _logger);
                }
                return _eibActorsAndSensors;
            }
        }
        public EibDirectGateway EibDirectGateway
        {
            get
            {
                if (_eibDirectGateway == null)
                {
                    _eibDirectGateway = new EibDirectGateway(this, _logger);
                }
                return _eibDirectGateway;
            }
        }

        public string GetAllowedList()
        {
            List<AllowedListEntry> allowedList = new List<AllowedListEntry>();

            // Actor/sensor entries come first, then direct gateway entries; duplicate ids are
            // kept.
            allowedList.AddRange(EibActorsAndSensors.GetAllowedList());
            allowedList.AddRange(EibDirectGateway.GetAllowedList());

            AllowedListRoot allowedListRoot = new AllowedListRoot()
            {
                Internal = new Internal() { Version = "1.0.0" },           
                AllowedList = allowedList
            };

            // Ignore leaves out properties that hold their default value (null, 0, false) from the
            // JSON.
            return JsonConvert.SerializeObject(allowedListRoot, new JsonSerializerSettings()
            {
                DefaultValueHandling = DefaultValueHandling.Ignore
            });
        }

        public List<EibData> CheckForChanges(bool forceAll = false)
        {
            List<EibData> eibTelegramList = new List<EibData>();

            // Telegrams are appended in this order; forceAll reaches only the actor/sensor changes
            // and the rules.
            eibTelegramList.AddRange(EibActorsAndSensors.CheckForChanges(forceAll));
            eibTelegramList.AddRange(EibActorsAndSensors.CheckRules(forceAll));
            eibTelegramList.AddRange(EibDirectGateway.CheckForChanges());
            eibTelegramList.AddRange(CheckForInterfaceChanges());
            return eibTelegramList;
        }

        public List<EibData> CheckForInterfaceChanges()
        {
            List<EibData> eibTelegramList = new List<EibData>();
            // The flag is reset after the cache is deleted, so one change clears the cache once;
            // the returned list is always empty.
            if (ActorsAndSensorsHasChanged)
            {
                _logger.LogAction($"[INFO] [Interface] [CheckForInterfaceChanges] ActorsAndSensorsHasChanged delete cache ");
                EibActorsAndSensors.DeleteCache();
                ActorsAndSensorsHasChanged = false;
            }

            return eibTelegramList;
        }

        public bool ProcessTelegram(EibData eibData)
        {
            // Prüft und verarbeitet die Telegrammadresse ob es dafür einen Sensor gibt.
            return EibActorsAndSensors.ProcessTelegram(eibData) | EibDirectGateway.ProcessTelegram(eibData);
        }

        /// <summary>
        /// Erzeugt ein neues Interface oder updated ein Vorhandenes gem. Config (Config Checksumme muss abweichen, force updates bypassen diesen Check)
        /// wird auch von der ZALSAZO verwendet
        /// </summary>
        public static EibInterface CreateOrUpdate(string houseBaseRootPath, Config config, ILog logger)
        {
            // The base class applies the config; its root path and device address then build the
            // returned instance.
            HBZalsazoGatewayInterface gatway = HBZalsazoGatewayInterface.CreateOrUpdate(houseBaseRootPath, config);
            // Checks the interface folder under the fixed name Cloud_TalriLin and deletes it if
            // it exists, so it is removed on every create or update.
            HBZalsazoGatewayInterface interfaceOld = new HBZalsazoGatewayInterface(
                Path.Combine(houseBaseRootPath, "Interface", "Cloud_TalriLin")
                , houseBaseRootPath
                , ""
                , null);
            if (interfaceOld.Exists())
            {
                interfaceOld.Delete();
                logger.LogAction($"[INFO] [Interface] [CreateOrUpdate] Delete Cloud_TalriLin -> new Interface: " + gatway.EntryName + " ");
            }
            // The device address is passed as the interface name too, so the folder is named after
            // the device address.
            return new EibInterface(gatway.HouseBaseRootClass.HouseBasePath, gatway.DeviceAddress, gatway.DeviceAddress, logger);
        }

        public void UpdateHouseBaseAndDeleteCache(string houseBaseRootPath)
        {
            _houseBaseRoot = houseBaseRootPath;
            if (string.IsNullOrWhiteSpace(_houseBaseRoot))
            {
                this.HouseBaseRootClass = null;
            }
            else
            {
                this.HouseBaseRootClass = new HBRoot(houseBaseRootPath);
            }
            // wenn die HouseBase gesetzt wird müssen alle Sensoren/Aktoren neu initialsiert werden, sonst greifen die noch auf den alter HouseBaseRoot zurück.
            _logger.LogAction($"[INFO] [Interface] UpdateHouseBaseAndDeleteCache() ");
            // Both caches are dropped so the next property access builds them against the new
            // root.
            _eibActorsAndSensors = null;
            _eibDirectGateway = null;
        }

        public void DeleteSensorsAndActors(string houseBaseRootPath, string deviceAddress)
        {
            EibActorsAndSensors.DeleteSensorsAndActors(houseBaseRootPath, deviceAddress);
        }
        public string EntryName => base.EntryName;
        /// <summary>
        /// Explicit interface member that reads and writes the same root property the class already
        /// uses.
        /// </summary>
        HBRoot IEibInterface.HouseBaseRootClass { get => HouseBaseRootClass; set => HouseBaseRootClass = value; }
    }
}
