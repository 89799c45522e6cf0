/*
 * Gathers one gateway's actor and sensor devices from the HouseBase tree, caches them per device
 * kind, and merges them into one list and one index keyed by listening address. Outbound traffic
 * comes from CheckForChanges and CheckRules, which poll the devices and stamp this interface's
 * gateway number onto each returned telegram's address. Inbound traffic enters through
 * ProcessTelegram, which removes the gateway number so the address can be found in the index, then
 * hands the telegram to every device registered there. The per-kind lists, the merged list and the
 * index are each built on first read and kept until DeleteCache clears them.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using HouseBaseData;
using System.IO;
using System.Linq;
using Newtonsoft.Json;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.GalraTorActorsAndSensorsElements;

namespace GarsaVex
{
  public class GalraTorActorsAndSensors
  {
    /// <summary>
    /// Passed to every Find method, together with the interface's EntryName, to pick the devices
    /// that belong to this gateway.
    /// </summary>
    private string _deviceAddress;
    private GalraTorInterface _hbInterface;
    /// <summary>
    /// Merged list of every kind; null means it has not been built yet.
    /// </summary>
    private List<HBDevice> _actorsAndSensors;
    /// <summary>
    /// Index from a listening address to all devices listening on it; null means it has not been
    /// built yet.
    /// </summary>
    private Dictionary<GalraTorAddress, List<HBDevice>> _actorsAndSensorsByAddress;

    /// <summary>
    /// Per-kind caches filled on first read; replacing one through its setter does not rebuild the
    /// merged list or the index.
    /// </summary>
    private IList<GalraTorRelais> _relaises;
    private IList<GalraTorDimmer> _dimmers;
    private IList<GalraTorColorDimmer> _colorDimmers;
    private IList<GalraTorTunableWhiteDimmer> _tunableWhiteDimmer;
    private IList<GalraTorCctDimmer> _cctDimmers;
    private IList<GalraTorShutterIntelligent> _shuttersIntelligent;
    private IList<GalraTorDirector> _directors;
    private IList<GalraTorIndicator> _indicators;
    private IList<GalraTorColorIndicator> _colorIndicators;
    private IList<GalraTorIconIndicator> _iconIndicators;
    private IList<GalraTorMeteo> _meteos;
    private IList<GalraTorMeter> _meters;
    private IList<GalraTorSwitch> _switches;
    private IList<GalraTorAlarm> _alarms;

    /// <summary>
    /// Maps a LastWrite.txt path to the write time seen at the last check; DeleteCache replaces it
    /// with an empty table.
    /// </summary>
    private Hashtable _listOfLastWriteFileDateTimes = new Hashtable();
    /// <summary>
    /// Shared state handed to every actor's HasChanges call; DeleteCache leaves it as it is.
    /// </summary>
    private Hashtable _listOfFileChanges = new Hashtable();

    private HouseBaseData.Log.ILog _logger = null;

    /// <summary>
    /// Only stores its arguments; no devices are looked up until a list property is first read.
    /// </summary>
    public GalraTorActorsAndSensors(GalraTorInterface hbInterface, string deviceAddress, HouseBaseData.Log.ILog logger)
    {
      this._hbInterface = hbInterface;
      this._deviceAddress = deviceAddress;
      this._logger = logger;
    }

    public string DeviceAddress
    {
      get { return _deviceAddress; }
    }

    /// <summary>
    /// Read from the interface on each access, so every Find call uses the interface's current
    /// root.
    /// </summary>
    public HBRoot HBRoot
    {
      get { return this._hbInterface.HouseBaseRootClass; }
    }

    public GalraTorInterface HBInterface
    {
      get { return this._hbInterface; }
    }


    /// <summary>
    /// ActorsAndSensorsByAddress 
    /// only want to call if every thing is loaded
    /// </summary>
    public Dictionary<GalraTorAddress, List<HBDevice>> ActorsAndSensorsByAddress
    {
      get
      {
        // The index is built once from ActorsAndSensors and reused afterwards, so devices added
        // later only appear after DeleteCache. A device listening on several addresses is listed
        // under each of them, and devices sharing an address share one list. For example, if a
        // relay and an indicator both listen on address A, A maps to [relay, indicator].
        if (this._actorsAndSensorsByAddress == null)
        {
          if (_logger != null) _logger.LogAction(String.Format("create ActorsAndSensorsByAddress"));
          Dictionary<GalraTorAddress, List<HBDevice>> actorsAndSensorsByAddress = new Dictionary<GalraTorAddress, List<HBDevice>>();
          foreach (var hbDevice in this.ActorsAndSensors)
          {
            var hbDeviceOblerioWithAddress = hbDevice as IGarsaVex;
            // Devices that do not implement IGarsaVex have no listening addresses and are left out
            // of the index.
            if (hbDeviceOblerioWithAddress == null) continue;
            try
            {
              foreach (GalraTorAddress address in hbDeviceOblerioWithAddress.GetAddressToListen())
              {
                if (address != null && address != null)
                {
                  GalraTorAddress addressClone = address;
                  if (!actorsAndSensorsByAddress.ContainsKey(addressClone))
                  {
                    actorsAndSensorsByAddress.Add(addressClone, new List<HBDevice>() { hbDevice });
                  }
                  else
                  {
                    actorsAndSensorsByAddress[addressClone].Add(hbDevice);
                  }
                }
              }
            }
            catch (Exception exc)
            {
              if (_logger != null) _logger.LogAction(String.Format("Exception in ActorsAndSensorsByAddress() from[{0}]  desc[{1}]: {2}", hbDeviceOblerioWithAddress.EntryName, hbDeviceOblerioWithAddress.Description, exc.Message));
            }
          }
          // Dumps the finished index to the log only; it does not change the index.
          foreach (KeyValuePair<GalraTorAddress, List<HBDevice>> keyValuePair in actorsAndSensorsByAddress)
          {
            if (_logger != null)
            {
              foreach (HBDevice hbDevice in keyValuePair.Value)
              {
                _logger.LogAction(String.Format("key: {0}   HB Type: {1}   Class Name: {2}", keyValuePair.Key, hbDevice.Type, hbDevice.GetType().Name));
              }
            }
          }
          // Stored even when empty, so an empty result is not rebuilt on later reads.
          this._actorsAndSensorsByAddress = actorsAndSensorsByAddress;
        }
        return this._actorsAndSensorsByAddress;
      }
    }
    
    /// <summary>
    /// HasDevice(deviceAddress, deviceType)
    /// </summary>
    public bool HasDevice(GalraTorAddress deviceAddress, Type deviceType = null)
    {
      // Removes the gateway number from the given address before the lookup, the same step
      // ProcessTelegram takes.
      deviceAddress.RemoveGatewayNumber();
      if (!ActorsAndSensorsByAddress.ContainsKey(deviceAddress) ) return false;
      // With no type given, any device on the address counts as a match.
      if (deviceType == null) return true;
      foreach (HBDevice hbDevice in this.ActorsAndSensorsByAddress[deviceAddress])
      {
        // Matches the exact type or a type derived from it. IsSubclassOf does not report
        // interfaces, so an interface type matches only through the exact-type test. Example:
        // asking for HBDevice finds a GalraTorDimmer, because GalraTorDimmer derives from it.
        if (hbDevice.GetType() == deviceType || hbDevice.GetType().IsSubclassOf(deviceType))
          return true;
      }
      return false;
    }


    /// <summary>
    /// Scans the merged list in the order it was built and logs any device whose path cannot be
    /// read, then moves on; returns null when no path contains the text.
    /// </summary>
    public HBDevice GetActorOrSensorByPath(string path)
    {
      foreach (var hbDeviceGalraTor in this.ActorsAndSensors)
      {
        try
        {
          // This is a case-insensitive substring match, with '/' converted to the path
          // separator. The first device whose path contains the given text wins, so a short path
          // can match a longer sibling.
          if (hbDeviceGalraTor.HouseBasePath.ToLower().Contains(path.ToLower().Replace('/', Path.DirectorySeparatorChar)))
          { 
            return hbDeviceGalraTor;
          }
        }
        catch (Exception exc)
        {
          if (_logger != null) _logger.LogAction(String.Format("Exception in GetActorOrSensorByPath() from[{0}]  desc[{1}]: {2}", hbDeviceGalraTor.EntryName, hbDeviceGalraTor.Description, exc.Message));
        }
      }
      return null;
    }

    #region get allowed list
    /// <summary>
    /// GetAllowedList
    /// </summary>
    public List<Helper.AllowedListEntry> GetAllowedList()
    {
      // Joins every device's entries in merged-list order and keeps duplicates; a device whose
      // call fails adds nothing and is logged.
      List<Helper.AllowedListEntry> allowedList = new List<Helper.AllowedListEntry>();
      foreach (var hbDevice in this.ActorsAndSensors)
      {
        IGarsaVex hbDeviceGalraTorWithGetAllowedList = hbDevice as IGarsaVex;
        if (hbDeviceGalraTorWithGetAllowedList != null)
        {
          try
          {
            allowedList.AddRange(hbDeviceGalraTorWithGetAllowedList.GetAllowedList());
          }
          catch (Exception exc)
          {
            if (_logger != null) _logger.LogAction(String.Format("Exception in GetAllowedList() from[{0}]  desc[{1}]: {2}", hbDeviceGalraTorWithGetAllowedList.EntryName, hbDeviceGalraTorWithGetAllowedList.Description, exc.Message));
          }
        }
      }
      
      return allowedList;
    }
    #endregion

    #region ActorsAndSensors
    public IList<HBDevice> ActorsAndSensors
    {
      get
      {
        // Built from the per-kind properties in a fixed order (relais first, alarms last), and
        // that order is also the scan order of GetActorOrSensorByPath. Reading each property runs
        // its Find method if that kind is not cached yet.
        if (this._actorsAndSensors != null) return this._actorsAndSensors;
        if (_logger != null) _logger.LogAction(String.Format("create ActorsAndSensors"));
        List<HBDevice> actorsAndSensors = new List<HBDevice>();
        actorsAndSensors.AddRange(this.Relaiss);
        actorsAndSensors.AddRange(this.Dimmers);
        actorsAndSensors.AddRange(this.ColorDimmers);
        actorsAndSensors.AddRange(this.TunableWhiteDimmer);
        actorsAndSensors.AddRange(this.CctDimmers);
        actorsAndSensors.AddRange(this.ShuttersIntelligent);
        actorsAndSensors.AddRange(this.Directors);
        actorsAndSensors.AddRange(this.Indicators);
        actorsAndSensors.AddRange(this.ColorIndicators);
        actorsAndSensors.AddRange(this.IconIndicators);
        actorsAndSensors.AddRange(this.Meteos);
        actorsAndSensors.AddRange(this.Meter);
        actorsAndSensors.AddRange(this.Switches);
        actorsAndSensors.AddRange(this.Alarms);
        
        // Hands the logger to every device before the list is cached, so devices found later
        // through this list already log.
        foreach (var actorOrSensor in actorsAndSensors)
        {
          actorOrSensor.SetLogger(_logger);
          if (_logger != null) _logger.LogAction("found actorOrSensor: " + actorOrSensor.Description + " Adr: " + actorOrSensor.Address + "  ch: " + actorOrSensor.AddressChannel);
        }
        this._actorsAndSensors = actorsAndSensors;
        // Returns the cached List itself, so a caller that changes it changes the cache.
        return this._actorsAndSensors;
      }
    }
    #endregion

    #region Relaiss
    public IList<GalraTorRelais> Relaiss
    {
      // Runs the Find method only while the cache is null; a null result is not kept, so the next
      // read searches again.
      get { return _relaises ??( _relaises = GalraTorRelais.FindRelaiss(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _relaises = value; }
    }
    #endregion

    #region FindDimmers
    public IList<GalraTorDimmer> Dimmers
    {
      get { return _dimmers ?? (_dimmers = GalraTorDimmer.FindDimmers(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _dimmers = value; }
    }
    #endregion

    #region FindColorDimmers
    public IList<GalraTorColorDimmer> ColorDimmers
    {
      get { return _colorDimmers ?? (_colorDimmers = GalraTorColorDimmer.FindColorDimmers(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _colorDimmers = value; }
    }
    #endregion

    #region FindTunableWhiteDimmers
    public IList<GalraTorTunableWhiteDimmer> TunableWhiteDimmer
    {
      get { return _tunableWhiteDimmer ?? (_tunableWhiteDimmer = GalraTorTunableWhiteDimmer.FindDimmers(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _tunableWhiteDimmer = value; }
    }
    #endregion

    #region FindCctDimmers
    public IList<GalraTorCctDimmer> CctDimmers
    {
      get { return _cctDimmers ?? (_cctDimmers = GalraTorCctDimmer.FindCctDimmers(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _cctDimmers = value; }
    }
    #endregion

    #region FindShuttersIntelligent
    public IList<GalraTorShutterIntelligent> ShuttersIntelligent
    {
      get { return _shuttersIntelligent ?? (_shuttersIntelligent = GalraTorShutterIntelligent.FindShutters(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _shuttersIntelligent = value; }
    }
    #endregion

    #region FindDirectors
    public IList<GalraTorDirector> Directors
    {
      get { return _directors ?? (_directors = GalraTorDirector.FindDirectors(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _directors = value; }
    }
    #endregion

    #region FindIndicators
    public IList<GalraTorIndicator> Indicators
    {
      get { return _indicators ?? (_indicators = GalraTorIndicator.FindIndicators(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _indicators = value; }
    }
    #endregion

    #region FindColorIndicators
    public IList<GalraTorColorIndicator> ColorIndicators
    {
      get { return _colorIndicators ?? (_colorIndicators = GalraTorColorIndicator.FindColorIndicators(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _colorIndicators = value; }
    }
    #endregion

    #region FindIconIndicators
    public IList<GalraTorIconIndicator> IconIndicators
    {
      get { return _iconIndicators ?? (_iconIndicators = GalraTorIconIndicator.FindIconIndicators(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _iconIndicators = value; }
    }
    #endregion

    #region FindMeteos
    public IList<GalraTorMeteo> Meteos
    {
      get { return _meteos ?? (_meteos = GalraTorMeteo.FindMeteos(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _meteos = value; }
    }
    #endregion

    #region FindMeters
    public IList<GalraTorMeter> Meter
    {
      get { return _meters ?? (_meters = GalraTorMeter.FindMeters(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _meters = value; }
    }
    #endregion

    #region FindSwitches
    public IList<GalraTorSwitch> Switches
    {
      get { return _switches ?? (_switches = GalraTorSwitch.FindSwitches(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _switches = value; }
    }
    #endregion
    #region FindAlarms
    public IList<GalraTorAlarm> Alarms
    {
      get { return _alarms ?? (_alarms = GalraTorAlarm.FindAlarms(this.HBRoot, this.DeviceAddress, this.HBInterface.EntryName)); }
      set { _alarms = value; }
    }
    #endregion

    /// <summary>
    /// After this call every list and the index are rebuilt on next access. Because the write-time
    /// table is emptied, the next CheckForChanges treats every device's LastWrite.txt as changed
    /// once.
    /// </summary>
    public void DeleteCache()
    {
      _relaises = null;
      _dimmers = null;
      _colorDimmers = null;
      _tunableWhiteDimmer = null;
      _cctDimmers = null;
      _shuttersIntelligent = null;
      _directors = null;
      _indicators = null;
      _colorIndicators = null;
      _iconIndicators = null;
      _switches = null;
      _alarms = null;
      _meteos = null;
      _meters = null;
      _actorsAndSensors = null;
      _actorsAndSensorsByAddress = null;
      _listOfLastWriteFileDateTimes = new Hashtable();
    }

    public void DeleteSensorsAndActors(string houseBaseRootPath, string deviceAddress)
    {
      // Nothing happens unless the path is non-blank and a root built from it exists. The devices
      // that get deleted are the ones this instance found under its interface's root.
      if (!String.IsNullOrWhiteSpace(houseBaseRootPath))
      {
        HBRoot hbRoot = new HBRoot(houseBaseRootPath);
        if (hbRoot.Exists())
        {
          foreach (var actorsAndSensor in ActorsAndSensors)
            actorsAndSensor.Delete();
          // Clears the caches so the deleted devices are not served from memory afterwards.
          DeleteCache();
        }
      }
    }

    /// <summary>
    /// Returns true the first time a file is seen or when its write time has moved forward, and
    /// records the new time in both cases. Example: a first call records time T and returns true; a
    /// second call still at T returns false; a call after the file is written at T2 &gt; T returns
    /// true. For a missing file, File.GetLastWriteTime returns a fixed default time instead of
    /// throwing, so only the first call returns true.
    /// </summary>
    private bool HasChangedLastWriteActorsSensors(String filename)
    {
      if (!_listOfLastWriteFileDateTimes.ContainsKey(filename) || File.GetLastWriteTime(filename) > (DateTime)_listOfLastWriteFileDateTimes[filename])
      {
        _listOfLastWriteFileDateTimes[filename] = File.GetLastWriteTime(filename);
        return true;
      }
      return false;
    }
    /// <summary>
    /// CheckForChanges
    /// </summary>
    public List<OblerioData> CheckForChanges(bool forceAll = false, bool isCloud = false)
    {
      // Checks all devices in the merged list.
      List<OblerioData> retTelegrams = new List<OblerioData>();
      retTelegrams.AddRange(CheckForChanges(this.ActorsAndSensors, forceAll, isCloud));
      return retTelegrams;
    }

    /// <summary>
    /// CheckForChanges for the given devices
    /// </summary>
    public List<OblerioData> CheckForChanges(IEnumerable<HBDevice> hbOblerioDevices, bool forceAll = false, bool isCloud = false)
    {
      List<OblerioData> retTelegrams = new List<OblerioData>();
      IGarsaVexActor deviceActorDoLog = null;
      // Only devices implementing IGarsaVexActor are checked.
      foreach (var hbDeviceGalraTorWithDoLog in hbOblerioDevices)
      {
        var hbDeviceGalraTorDoLog = hbDeviceGalraTorWithDoLog as IGarsaVexActor;
        if (hbDeviceGalraTorDoLog == null) continue;
        try
        {
          // Set before any work so the catch block can name the device that failed.
          deviceActorDoLog = hbDeviceGalraTorDoLog;
          // With forceAll both tests are skipped. Otherwise the short-circuit && asks HasChanges
          // only when LastWrite.txt has a newer time. The newer time is recorded even when
          // HasChanges then returns false, so that device is not asked again until the file is
          // written again.
          if (forceAll || (HasChangedLastWriteActorsSensors(Path.Combine(hbDeviceGalraTorDoLog.HouseBasePath, "LastWrite.txt")) && (hbDeviceGalraTorDoLog.HasChanges( false, this._listOfFileChanges))))
          {
            List<OblerioData> returnTelegrams = hbDeviceGalraTorDoLog.CheckForChanges();
            foreach (var oblerioTelegram in returnTelegrams)
            {
              IGalraTorAddress oblerioWithAddress = oblerioTelegram as IGalraTorAddress;
              if (oblerioWithAddress != null)
              {
                // Outbound telegrams carry this interface's gateway number, the reverse of the
                // removal done in ProcessTelegram.
                oblerioWithAddress.Address.SetGatewayNumberInOblerioAddress(this._hbInterface.GalraTorGatewayNumber);
              }
              else
              {
                // Parses the raw bytes only to get a telegram type name for the error log.
                var oblerioTcpData = OblerioDataFactory.CreateTcpData(oblerioTelegram.ToByteArray());
                _logger.LogAction("[ERROR] [ActorsAndSensors] [CheckForChanges] oblerioTelegram has not IGalraTorAddress implemented: " + oblerioTcpData.TelegramType.ToString());
              }
              // Builds a text form for the log only; the telegram itself is not changed.
              string outString = "";
              if (oblerioTelegram is OblerioActorEvent)
              {
                outString = ((OblerioActorEvent)oblerioTelegram).ToString();
              }
              else if (oblerioTelegram is OblerioConfig)
              {
                outString = ((OblerioConfig)oblerioTelegram).ToString();
              }
              else if (oblerioTelegram is OblerioConfig32Bytes)
              {
                outString = ((OblerioConfig32Bytes)oblerioTelegram).ToString();
              }
              else
              {
                outString = "NA raw: " + oblerioTelegram.ToString();
              }
              if (_logger != null) _logger.LogAction(String.Format("[send] CheckForChanges() Data[{0}] for[{1}]", outString, hbDeviceGalraTorDoLog.Description));
              // Added whether or not it carried an address.
              retTelegrams.Add(oblerioTelegram);
            }
          }
        }
        catch (Exception exc)
        {
          if (_logger != null)
            if (deviceActorDoLog != null)
            {
              _logger.LogAction(String.Format("Exception in HasChanges() from[{0}]  desc[{1}]: {2}",deviceActorDoLog.EntryName, deviceActorDoLog.Description,exc.Message));
            } else {
              _logger.LogAction(String.Format("Exception in HasChanges() deviceActorDoLog is null"));
            }
        }
      }
      return retTelegrams;
    }

    /// <summary>
    /// CheckRules
    /// </summary>
    public List<OblerioData> CheckRules()
    {
      // Each rule-bearing device is checked at most once per its own TimeToCheck interval.
      List<OblerioData> retTelegrams = new List<OblerioData>();
      HBDevice hbDevice = null;
      foreach (var hbDeviceGalraTorWithRules in this.ActorsAndSensors)
      {
        hbDevice = hbDeviceGalraTorWithRules;
        try
        {
          var hbDeviceOblerioRules = hbDeviceGalraTorWithRules as IGarsaVexWithRules;
          if (hbDeviceOblerioRules != null)
          {
            // Any interval under two seconds is replaced by a random 2000 to 4999 ms, because
            // Next's upper bound is exclusive, so not every device fires at the same moment.
            // Example: a TimeToCheck of zero might become 3.4 s, and a device last checked 4 s ago
            // then runs.
            if (hbDeviceOblerioRules.TimeToCheck < TimeSpan.FromSeconds(2))
            {
              hbDeviceOblerioRules.TimeToCheck = TimeSpan.FromMilliseconds(new System.Random().Next(2000, 5000)); 
            }
            var ts = DateTime.Now.Subtract(hbDeviceOblerioRules.LastCheckedDateTime);
            if (ts > hbDeviceOblerioRules.TimeToCheck)
            {
              // Stamped before CheckRules runs, so a device whose rules throw still waits a full
              // interval before it is tried again.
              hbDeviceOblerioRules.LastCheckedDateTime = DateTime.Now;
              var returnTelegrams = hbDeviceOblerioRules.CheckRules();
              foreach (var oblerioTelegram in returnTelegrams)
              {
                IGalraTorAddress oblerioWithAddress = oblerioTelegram as IGalraTorAddress;
                if (oblerioWithAddress != null)
                {
                  oblerioWithAddress.Address.SetGatewayNumberInOblerioAddress(this._hbInterface.GalraTorGatewayNumber);
                }
                else
                {
                  var oblerioTcpData = OblerioDataFactory.CreateTcpData(oblerioTelegram.ToByteArray());
                  _logger.LogAction("[ERROR] [ActorsAndSensors] [CheckRules] oblerioTelegram has not IGalraTorAddress implemented: " + oblerioTcpData.TelegramType.ToString());
                }
                string outString = "";
                if (oblerioTelegram is OblerioActorEvent)
                {
                  outString = ((OblerioActorEvent)oblerioTelegram).ToString();
                }
                else if (oblerioTelegram is OblerioConfig)
                {
                  outString = ((OblerioConfig)oblerioTelegram).ToString();
                }
                else if (oblerioTelegram is OblerioConfig32Bytes)
                {
                  outString = ((OblerioConfig32Bytes)oblerioTelegram).ToString();
                }
                else
                {
                  outString = "NA raw: " + oblerioTelegram.ToString();
                }
                if (_logger != null) _logger.LogAction(String.Format("[send] CheckRules() Data[{0}] for[{1}]", outString, hbDevice.Description));
              }

              // Added only after every telegram has been stamped and logged; a failure inside that
              // loop drops all of this device's telegrams.
              retTelegrams.AddRange(returnTelegrams);
            }
          }

        }
        catch (Exception exc)
        {
          if (_logger != null)
            if (hbDevice != null)
            {
              _logger.LogAction(String.Format("Exception in CheckRules() from[{0}]  desc[{1}]: {2}", hbDevice.EntryName, hbDevice.Description, exc.StackTrace.ToString()));
            } else
            {
              _logger.LogAction(String.Format("Exception in CheckRules() deviceActorDoLog is null"));
            }
        }
      }
      return retTelegrams;
    }

    public bool ProcessTelegram(OblerioTcpData oblerioTcpData)
    {
      bool found = false;
      // Telegrams without an address are not dispatched and give false.
      IGalraTorAddress oblerioWithAddress = oblerioTcpData as IGalraTorAddress;
      if (oblerioWithAddress != null)
      {
        // The gateway number is saved and removed so the address matches the index keys. It is put
        // back before each log line, and only when a logger is set; without a logger, devices
        // receive the telegram with the gateway number removed.
        uint gatewayNumber = oblerioWithAddress.Address.GetGatewayNumber();
        oblerioWithAddress.Address.RemoveGatewayNumber();
        if (this.ActorsAndSensorsByAddress.ContainsKey(oblerioWithAddress.Address))
        {
          foreach (var hbDeviceOblerioWithAddress in this.ActorsAndSensorsByAddress[oblerioWithAddress.Address])
          {
            var oblerioDevice = hbDeviceOblerioWithAddress as IGarsaVex;
            if (oblerioDevice != null)
            {
              try
              {
                if (_logger != null)
                {
                  oblerioWithAddress.Address.SetGatewayNumberInOblerioAddress(gatewayNumber);
                  _logger.LogAction(String.Format("[receive] Data[{0}] for[{1}]", oblerioWithAddress.ToString(), hbDeviceOblerioWithAddress.DisplayName));
                }
                oblerioDevice.ProcessTelegram(oblerioTcpData);
                // found becomes true once any device has processed the telegram without throwing;
                // a device that throws does not stop the other devices on the same address.
                found = true;
              }
              catch (Exception exc)
              {
                if (_logger != null)
                {
                  oblerioWithAddress.Address.SetGatewayNumberInOblerioAddress(gatewayNumber);
                  _logger.LogAction(String.Format("Exception in ProcessTelegram() Adr[{0}] Type[{1}] Data[{2}]  HBDevice[{3}] -> {4}", oblerioWithAddress.Address, oblerioTcpData.TelegramType.ToString(), oblerioTcpData.ToString(), hbDeviceOblerioWithAddress.DisplayName, exc.Message));
                }
              }
            }
          }
        }
        // Also reached when the address is indexed but every device there threw or was not an
        // IGarsaVex.
        if( !found)
        {
          if (_logger != null)
          {
            oblerioWithAddress.Address.SetGatewayNumberInOblerioAddress(gatewayNumber);
            _logger.LogAction(String.Format("[receive] Data[{0}] not in HouseBase", oblerioWithAddress.ToString()));
          }
        }
      }
      return found;
    }
  }
}
