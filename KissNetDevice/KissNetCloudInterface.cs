/*
 * Implements the KissNet side of a cloud gateway on top of the Zalsazo gateway base. It keeps one
 * lazily built helper per concern: actors and sensors, the direct gateway, upload, and the queue
 * of devices ready to assign. A poll through CheckForChanges collects outgoing telegrams from the
 * helpers in a fixed order, and ProcessTelegram hands each incoming telegram to both the
 * actors-and-sensors helper and the direct-gateway helper. ProcessErrors reacts to error answers
 * by disabling actors that were not found, removing obsolete dimmer properties or flagging a
 * sub-queue for deletion. UpdateHouseBaseAndDeleteCache swaps the root and discards cached helpers
 * so they are rebuilt against the new root on next access.
 */
using HouseBaseData.Interface;
using HouseBaseData.Log;
using KissNetData;
using KissNetDevice.Helper;
using System;
using System.IO;
using HouseBaseData;
using HouseBaseData.Controls.CloudGateways;
using KissNetData.Answer;
using KissNetData.Command;
using KissNetDevice.KissNetActorsAndSensorsElements;
using Newtonsoft.Json;

// with this interface it is possible to use 
// seperated a KissNet and an ZalsazoMiniServer environment with different root-paths


namespace KissNetDevice
{
  public class KissNetCloudInterface : HBZalsazoGatewayInterface, IKissNetInterface
  {
    /// <summary>
    /// Cached helpers. Each is created on its first property access and shared by all later calls.
    /// </summary>
    private KissNetActorsAndSensors _kissNetActorsAndSensors;

    private KissNetCloudDirectGateway _kissNetCloudDirectGateway;
    private KissNetUpload _kissNetUpload;
    private KissNetCloudReadyToAssignNewDevice _kissNetCloudReadyToAssignNewDevice;

    //Interfacename e.g. KissServer
    public KissNetCloudInterface(string houseBaseRootPath, string interfaceName, string deviceAddress, ILog logger = null) : base(
      Path.Combine(houseBaseRootPath, "Interface", interfaceName), houseBaseRootPath, deviceAddress, logger)
    {
    }

    /// <summary>
    /// Throws whenever no root is set, on every access and not only the first. Callers such as
    /// CheckForChanges, ProcessTelegram and DeleteSensorsAndActors therefore fail without a root.
    /// </summary>
    public KissNetActorsAndSensors KissNetActorsAndSensors
    {
      get
      {
        if (this.HouseBaseRootClass == null)
        {
          throw new Exception("_hbRoot is null in KissNetCloudInterface get KissNetActorsAndSensors");
        }
        if (_kissNetActorsAndSensors == null)
        {
          // in using KissCloud runs multiple KissClouds which use a different address and a different cache
          // so we have to create a deviceAddress dependent cache
          _kissNetActorsAndSensors = new KissNetActorsAndSensors(this, _deviceAddress, _logger, true);
        }
        return _kissNetActorsAndSensors;
      }
    }

    /// <summary>
    /// Unlike the actors-and-sensors and ready-to-assign helpers, this helper and the upload helper
    /// are built without checking for a root.
    /// </summary>
    public KissNetCloudDirectGateway KissNetCloudDirectGateway
    {
      get
      {
        if (_kissNetCloudDirectGateway == null)
        {
          _kissNetCloudDirectGateway = new KissNetCloudDirectGateway(this, _logger);
        }
        return _kissNetCloudDirectGateway;
      }
    }

    public KissNetUpload KissNetUpload
    {
      get
      {
        if (_kissNetUpload == null)
        {
          _kissNetUpload= new KissNetUpload(this,_logger);
        }
        return _kissNetUpload;
      }
    }

    /// <summary>
    /// Built from the root's path, so the root check comes first. Like the actors-and-sensors
    /// helper, it is discarded by UpdateHouseBaseAndDeleteCache.
    /// </summary>
    public KissNetCloudReadyToAssignNewDevice KissNetCloudReadyToAssignNewDevice
    {
      get
      {
        if (this.HouseBaseRootClass == null)
        {
          throw new Exception("_hbRoot is null in KissNetCloudInterface get KissNetCloudReadyToAssignNewDevice");
        }
        if (_kissNetCloudReadyToAssignNewDevice == null)
        {
          // in using KissCloud runs multiple KissClouds which use a different address and a different cache
          // so we have to create a deviceAddress dependent cache
          _kissNetCloudReadyToAssignNewDevice = new KissNetCloudReadyToAssignNewDevice(HouseBaseRootClass.HouseBasePath, this, _logger);
        }
        return _kissNetCloudReadyToAssignNewDevice;
      }
    }
    /// <summary>
    /// Telegrams are queued in this order: actor and sensor changes, rule results, direct-gateway
    /// output, ready-to-assign output, then the interface check. The forceAll flag reaches only the
    /// first of these.
    /// </summary>
    public KissNetTelegrams CheckForChanges(bool forceAll = false)
    {
      KissNetTelegrams telegrams = new KissNetTelegrams();

      telegrams.Add(this.KissNetActorsAndSensors.CheckForChanges(forceAll));
      telegrams.Add(this.KissNetActorsAndSensors.CheckRules());
      telegrams.Add(this.KissNetCloudDirectGateway.CheckForChanges());
      telegrams.Add(this.KissNetCloudReadyToAssignNewDevice.CheckForChanges());
      telegrams.Add(CheckForInterfaceChanges());

      return telegrams;
    }

    /// <summary>
    /// Returns an empty collection on every path. Its effect is the side work done when the base
    /// flag reports changed actors and sensors.
    /// </summary>
    public KissNetTelegrams CheckForInterfaceChanges()
    {
      KissNetTelegrams returnParameter = new KissNetTelegrams();

      if (ActorsAndSensorsHasChanged)
      {
        _logger.LogAction("[INFO] [Interface] [CheckForInterfaceChanges] ActorsAndSensorsHasChanged delete cache ");
        // The flag is cleared right after the cache is deleted, so this work runs once per
        // reported change.
        this.KissNetActorsAndSensors.DeleteCache();
        ActorsAndSensorsHasChanged = false;

        // set all values to readyToAssign
        string config = JsonRawData;
        // Without stored JSON the ready-to-assign list is left alone. Otherwise the raw config is
        // parsed and its device list is passed on.
        if (!string.IsNullOrWhiteSpace(config))
        {
          var cfg = JsonConvert.DeserializeObject<GatewayConfigData>(config);
          UpdateReadyToAssign(cfg);
        }
      }
      return returnParameter;
    }

    public bool ProcessTelegram(KissNetTelegram telegram, KissNetTelegrams returnTelegrams)
    {
      // The non-short-circuit | makes both helpers see every telegram. The direct gateway returns
      // false, so the result equals the actors-and-sensors result.
      return this.KissNetActorsAndSensors.ProcessTelegram(telegram, returnTelegrams) | this.KissNetCloudDirectGateway.ProcessTelegram(telegram, returnTelegrams);
    }

    /// <summary>
    /// Handles an error answer for a telegram that was sent. deleteSubQueue is false unless the 508
    /// branch sets it.
    /// </summary>
    public void ProcessErrors(KissNetAnswerError kissNetAnswerError, KissNetTelegram sentTelegram,out bool deleteSubQueue)
    {
      deleteSubQueue = false;
      switch (kissNetAnswerError.Code)
      {
        // Code 404 disables the first actor whose address (ignoring case) and channel match the
        // sent set command, with the command type choosing the collection. Relays, dimmers, color
        // dimmers and tunable white dimmers also have their actual and process values reset to off
        // or 0. The break after each loop leaves the switch, so only the first matching command
        // type is handled. For example, a relay set for address ab, channel 2, disables only the
        // relay with address AB and channel 2.
        case 404:
          {
            try
            {
              KissNetCommandRelaisSet cmdRelaisSet = sentTelegram as KissNetCommandRelaisSet;
              if (cmdRelaisSet != null)
              {
                foreach (KissNetRelais relais in this.KissNetActorsAndSensors.Relaiss)
                {
                  if (String.Equals(relais.Address, cmdRelaisSet.AddressTo, StringComparison.CurrentCultureIgnoreCase) &&
                      relais.Channel == cmdRelaisSet.Channel)
                  {
                    _logger.LogAction("[KISSnet] NotFound received! Relais will be disabled. Answer for telegram " + sentTelegram.DataWithoutCr);
                    relais.ActValue = false;
                    relais.ProcValue = false;
                    relais.Disabled = true;
                    break;
                  }
                }
                break;
              }

              KissNetCommandShutterSet cmdShutterSet = sentTelegram as KissNetCommandShutterSet;
              if (cmdShutterSet != null)
              {
                foreach (KissNetShutter shutter in this.KissNetActorsAndSensors.Shutters)
                {
                  if (String.Equals(shutter.Address, cmdShutterSet.AddressTo, StringComparison.CurrentCultureIgnoreCase) &&
                      shutter.Channel == cmdShutterSet.Channel)
                  {
                    _logger.LogAction("[KISSnet] NotFound received! Shutter will be disabled. Answer for telegram " + sentTelegram.DataWithoutCr);
                    shutter.Disabled = true;
                    break;
                  }
                }
                break;
              }

              KissNetCommandDirectorSet cmdDirectorSet = sentTelegram as KissNetCommandDirectorSet;
              if (cmdDirectorSet != null)
              {
                foreach (KissNetDirector director in this.KissNetActorsAndSensors.Directors)
                {
                  if (String.Equals(director.Address, cmdDirectorSet.AddressTo, StringComparison.CurrentCultureIgnoreCase) &&
                      director.Channel == cmdDirectorSet.Channel)
                  {
                    _logger.LogAction("[KISSnet] NotFound received! Director will be disabled. Answer for telegram " + sentTelegram.DataWithoutCr);
                    director.Disabled = true;
                    break;
                  }
                }
                break;
              }

              KissNetCommandDimmerSet cmdDimmerSet = sentTelegram as KissNetCommandDimmerSet;
              if (cmdDimmerSet != null)
              {
                foreach (KissNetDimmer dimmer in this.KissNetActorsAndSensors.Dimmers)
                {
                  if (String.Equals(dimmer.Address, cmdDimmerSet.AddressTo, StringComparison.CurrentCultureIgnoreCase) &&
                      dimmer.Channel == cmdDimmerSet.Channel)
                  {
                    _logger.LogAction("[KISSnet] NotFound received! Dimmer will be disabled. Answer for telegram " + sentTelegram.DataWithoutCr);
                    dimmer.ActValue = 0;
                    dimmer.ProcValue = 0;
                    dimmer.Disabled = true;
                    break;
                  }
                }
                break;
              }

              KissNetCommandColorDimmerSet cmdColorDimmerSet = sentTelegram as KissNetCommandColorDimmerSet;
              if (cmdColorDimmerSet != null)
              {
                foreach (KissNetColorDimmer colorDimmer in this.KissNetActorsAndSensors.ColorDimmers)
                {
                  if (String.Equals(colorDimmer.Address, cmdColorDimmerSet.AddressTo, StringComparison.CurrentCultureIgnoreCase) &&
                      colorDimmer.Channel == cmdColorDimmerSet.Channel)
                  {
                    _logger.LogAction("[KISSnet] NotFound received! ColorDimmer will be disabled. Answer for telegram " + sentTelegram.DataWithoutCr);
                    colorDimmer.ActValue = 0;
                    colorDimmer.ProcValue = 0;
                    colorDimmer.Disabled = true;
                    break;
                  }
                }
                break;
              }

              KissNetCommandTunableWhiteDimmerSet cmdTunableWhiteDimmerSet = sentTelegram as KissNetCommandTunableWhiteDimmerSet;
              if (cmdTunableWhiteDimmerSet != null)
              {
                foreach (KissNetTunableWhiteDimmer tunableWhiteDimmer in this.KissNetActorsAndSensors.TunableWhiteDimmers)
                {
                  if (String.Equals(tunableWhiteDimmer.Address, cmdTunableWhiteDimmerSet.AddressTo, StringComparison.CurrentCultureIgnoreCase) &&
                      tunableWhiteDimmer.Channel == cmdTunableWhiteDimmerSet.Channel)
                  {
                    _logger.LogAction("[KISSnet] NotFound received! TunableWhiteDimmers will be disabled. Answer for telegram " + sentTelegram.DataWithoutCr);
                    tunableWhiteDimmer.ActValue = 0;
                    tunableWhiteDimmer.ProcValue = 0;
                    tunableWhiteDimmer.Disabled = true;
                    break;
                  }
                }
              }
            }
            catch (Exception e)
            {
              // Any failure in this branch, including the root check inside the helper property,
              // is logged rather than raised.
              _logger.LogAction("[KISSnet] NotFound Exception!(" + e.ToString() + ") --> stacktrace: " + e.StackTrace);
            }
            break;
          }
        case 501:
          {
            _logger.LogAction("[KISSnet] NotImplemented received! Answer for telegram " + sentTelegram.DataWithoutCr);
            break;
          }
        // Code 410 acts only on a dimmer config command whose Config is DimValueMin. In that case
        // both stored DimValueMin texts of the first matching dimmer are removed and the method
        // returns. A matching dimmer whose command has another Config ends the search with no
        // change.
        case 410:
          {
            _logger.LogAction("[KISSnet] Obsolete received! Answer for telegram " + sentTelegram.DataWithoutCr);
            var cmdDimmerConfig = sentTelegram as KissNetCommandDimmerConfig;
            if (cmdDimmerConfig != null)
            {
              foreach (KissNetDimmer dimmer in this.KissNetActorsAndSensors.Dimmers)
              {
                if (String.Equals(dimmer.Address, cmdDimmerConfig.AddressTo, StringComparison.CurrentCultureIgnoreCase) &&
                    dimmer.Channel == cmdDimmerConfig.Channel)
                {
                  if (!String.Equals("DimValueMin", cmdDimmerConfig.Config, StringComparison.CurrentCultureIgnoreCase))
                  {
                    break;
                  }

                  // only for dimmer with change to DimValueMin property exists in this version
                  dimmer.DeleteText("DimValueMin");
                  dimmer.DeleteText("LastDimValueMin");
                  _logger.LogAction("[KISSnet] Obsolete received! Property \"DimValueMin\" will removed from Dimmer: " + dimmer.Description);
                  return;
                }
              }
            }
          }
          break;
        // Code 508 for a data telegram sets deleteSubQueue for the caller. For other telegram
        // types it is only logged.
        case 508:
          {
            _logger.LogAction("[KISSnet] UpdateFailed received with error " +kissNetAnswerError.Text + " for telegram " + sentTelegram.DataWithoutCr);
            var dataTelegram = sentTelegram as KissNetData.Data.KissNetDataTelegram;
            if (dataTelegram != null)
            {
              _logger.LogAction("[KISSnet] Delete subqueue " + dataTelegram.Filename);
              deleteSubQueue = true;
            }
            break;
          }
        default:
          {
            _logger.LogAction("[KISSnet] Unknown error " + kissNetAnswerError.Code.ToString()+ " received! Answer for telegram " + sentTelegram.DataWithoutCr);
            break;
          }
      }
    }

    // Die übergeordnete Klasse GatewayInterface importiert sich die Daten selbständig, 
    // da die Klasse abstrakt ist kann die andere Klasse dort nachschauen und sie importieren
// ReSharper disable once RedundantOverridenMember
    public new static KissNetCloudInterface CreateOrUpdate(string houseBaseRootPath, Config config, ILog logger)
    {
      // The base creates or updates the gateway data. A new instance is then built from the base's
      // root path, with the device address used both as the interface name and as the device
      // address. For root /hb and address X1, the interface path becomes /hb/Interface/X1.
      var baseInterface = HBZalsazoGatewayInterface.CreateOrUpdate(houseBaseRootPath, config);
      return new KissNetCloudInterface(baseInterface.HouseBaseRootClass.HouseBasePath, baseInterface.DeviceAddress,
        baseInterface.DeviceAddress, logger);
    }

    /// <summary>
    /// Only the config's device list reaches the ready-to-assign helper.
    /// </summary>
    public override void UpdateReadyToAssign(GatewayConfigData gatewayConfigData)
    {
      this.KissNetCloudReadyToAssignNewDevice.UpdateReadyToAssign(gatewayConfigData.Devices);
      _logger.LogAction("Update ReadyToAssign");
    }

    /// <summary>
    /// A blank path clears the root. After that, the root-checked helper properties throw until a
    /// new root is set.
    /// </summary>
    public void UpdateHouseBaseAndDeleteCache(string houseBaseRootPath)
    {
      _houseBaseRoot = houseBaseRootPath;
      if (string.IsNullOrWhiteSpace(_houseBaseRoot))
      {
        HouseBaseRootClass = null;
      }
      else
      {
        HouseBaseRootClass = new HBRoot(houseBaseRootPath);
      }
      _logger.LogAction("[INFO] [Interface] UpdateHouseBaseAndDeleteCache() ");

      // nulling of all houseBaseUsing properties
      _kissNetActorsAndSensors = null;
      // The direct gateway helper is dropped too, so its lazily built gateway is recreated on next
      // access.
      _kissNetCloudDirectGateway = null;
      _kissNetCloudReadyToAssignNewDevice = null;
    }

    /// <summary>
    /// Removes the stored actors and sensors for the given root and address, then empties the
    /// ready-to-assign queue. Both steps go through root-checked properties, so a root must be set.
    /// </summary>
    public void DeleteSensorsAndActors(string houseBaseRootPath, string deviceAddress)
    {
      this.KissNetActorsAndSensors.DeleteSensorsAndActors(houseBaseRootPath,deviceAddress);

      //all Devices in readyToAssign must be deleted sind the root-folder will be also deleted
      this.KissNetCloudReadyToAssignNewDevice.DeleteReadyToAssignQueue();
    }

    /// <summary>
    /// Re-exposes the base entry name under the same name.
    /// </summary>
    public new string EntryName => base.EntryName;

    /// <summary>
    /// Explicit implementation that forwards to the base HouseBaseRootClass. Setting it here does
    /// not discard the cached helpers, unlike UpdateHouseBaseAndDeleteCache.
    /// </summary>
    HBRoot IKissNetInterface.HouseBaseRootClass {
      get { return HouseBaseRootClass; } 
      set { HouseBaseRootClass = value; }
    }

  }
}
