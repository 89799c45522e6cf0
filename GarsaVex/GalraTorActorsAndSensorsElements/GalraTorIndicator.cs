/*
 * Keeps an on/off indicator element, stored as text files, in step with a controller in both
 * directions. HasChanges reports whether watched files have changed, and CheckForChanges runs
 * CheckRules, which evaluates the stored rule and returns an on or off telegram for AddressSet
 * when the result differs from ActValue. Telegrams arriving for AddressReturn go through
 * ProcessTelegram, which writes ActValue, so the next CheckRules compares against the controller's
 * reported state. Subclasses extend each step through the empty virtual hooks. FindIndicators
 * builds instances from stored elements and picks the Garmefen subclass where the stored type
 * calls for it.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel.Design;
using System.Linq;
using System.Security.Policy;

using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;

using ScriptRunner;

using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using GarsaVex.GalraTorActorsAndSensorsElements.Garmefen;

using static GarsaVex.Helper.GalraTorHelper;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
  /// <summary>
  /// Evaluates one stored rule and sends on/off to the controller; feedback from the controller
  /// updates the stored value.
  /// </summary>
  public class GalraTorIndicator : HBIndicator, IGarsaVexActor, IGarsaVex, IGarsaVexWithRules
  {
    #region Overrides from HBIndicator

    public static string ELEMENT_TYPE = "GalraTor.Indicator";

    public GalraTorIndicator(string houseBasePath) : base(houseBasePath)
    {
      // The memory-cloud wrapper keeps a back reference to this instance and reads its addresses
      // through it.
      _memoryCloudIndicator = new MemoryCloudIndicator(this);
      // These objects serve only as sources for the static file-name lists built on the first
      // HasChanges call.
      highPriorityFiles = new HighPriorityFiles();
      lowPriorityFiles = new LowPriorityFiles();

      // CheckForChanges moves this stamp forward after each rule evaluation.
      LastCheckedDateTime = DateTime.Now;
      // A random 2–5 s poll interval per instance spreads the checks of many indicators over time.
      TimeToCheck = TimeSpan.FromMilliseconds(new Random().Next(2000, 5000));
    }

    #endregion



    #region Knoten spezifische Eigenschaften

    public DateTime LastCheckedDateTime { get; set; }

    public TimeSpan TimeToCheck { get; set; }

    /// <summary>
    /// Set at construction, so the first timed low-priority scan waits 3000 ms unless a forced
    /// check is requested.
    /// </summary>
    private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

    private const int _lowPriorityTimeIntervalInMs = 3000;

    #endregion



    #region Eigenschaften

    private readonly MemoryCloudIndicator _memoryCloudIndicator;

    /// <summary>
    /// Static, so the first HasChanges call of any instance, subclass instances included, fills
    /// these lists and every other instance reuses them.
    /// </summary>
    protected static HashSet<string> ListHighPriorityFiles = null;
    protected static HashSet<string> ListLowPriorityFiles = null;

    protected PriorityFilesEmptyClass highPriorityFiles;

    /// <summary>
    /// The field values name the files that HasChanges checks on every call.
    /// </summary>
    public class HighPriorityFiles : PriorityFilesEmptyClass
    {
      public static string ActValue = "ActValue";
      public static string SetValue = "SetValue";
      public static string ForceUpdate = "ForceUpdate";

    }

    protected PriorityFilesEmptyClass lowPriorityFiles;

    /// <summary>
    /// Empty, so the timed low-priority scan in HasChanges finds no files to check.
    /// </summary>
    public class LowPriorityFiles : PriorityFilesEmptyClass
    {

    }

    #endregion



    #region Overrides from IGalraTorDatapoint

    /// <summary>
    /// Caches the set and return addresses and parses them again whenever the Address file is
    /// reported as changed.
    /// </summary>
    public class MemoryCloudIndicator : MemoryCloudDevice
    {
      public MemoryCloudIndicator(GalraTorIndicator cloudIndicator)
      {
        Type = HouseBaseType.CloudIndicator;
        CloudIndicator = cloudIndicator;
      }

      private GalraTorAddress _addressSet = null;
      private GalraTorAddress _addressReturn = null;

      public new GalraTorAddress AddressSet
      {
        get
        {
          // A null cache or a changed Address file triggers a fresh parse through the outer
          // class's AddressSet.
          if (_addressSet == null || CloudIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges))
            _addressSet = CloudIndicator.AddressSet;

          return _addressSet;
        }
        set
        {
          _addressSet = value;
          CloudIndicator.AddressSet = value;
          // Recording the change right after the write stops the next get from treating this write
          // as a new edit.
          CloudIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges);
        }
      }

      public new GalraTorAddress AddressReturn
      {
        get
        {
          if (_addressReturn == null || CloudIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges))
            _addressReturn = CloudIndicator.AddressReturn;

          return _addressReturn;
        }
        set
        {
          _addressReturn = value;
          CloudIndicator.AddressReturn = value;
          CloudIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges);
        }
      }

      public GalraTorIndicator CloudIndicator { get; set; }
    }

    #endregion



    #region Overrides from IGarsaVex

    /// <summary>
    /// Testvariable mit Wiederverwendung von Props
    /// </summary>
    string IGarsaVex.Description
    {
      get => Description;
      set => Description = value;
    }

    /// <summary>
    /// Testvariable mit Wiederverwendung von Props
    /// </summary>
    string IGarsaVex.DeviceAddress
    {
      get => DeviceAddress;
      set => DeviceAddress = value;
    }

    string IGarsaVex.HouseBasePath => HouseBasePath;

    #endregion



    #region Properties from IGarsaVexActor

    /// <summary>
    /// Each get reads and parses the Address file again; the memory-cloud wrapper is what caches
    /// the result.
    /// </summary>
    public GalraTorAddress AddressSet
    {
      get { return new GalraTorAddress().Parse(base.ReadText("Address")); }
      set { base.WriteText("Address", value.ToString()); }
    }

    public GalraTorAddress AddressReturn
    {
      get { return new GalraTorAddress().Parse(base.ReadText("Address")); }
      set { base.WriteText("Address", value.ToString()); }
    }

    /// <summary>
    /// Returns a single entry, the return address that feedback telegrams arrive on.
    /// </summary>
    public List<GalraTorAddress> GetAddressToListen()
    {
      List<GalraTorAddress> l = new List<GalraTorAddress>();
      l.Add(AddressReturn);
      return l;
    }

    /// <summary>
    /// Lets telegrams from the return address, in Oblerio form, pass.
    /// </summary>
    public List<AllowedListEntry> GetAllowedList()
    {
      List<AllowedListEntry> l = new List<AllowedListEntry>();
      l.Add(new AllowedListEntry() { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
      return l;
    }

    public DateTime HeartBeat
    {
      get { return base.ReadDateTimeText("HeartBeat"); }
      set { base.WriteDateTimeText("HeartBeat", value); }
    }

    /// <summary>
    /// A null or empty description falls back to the product id; for example "" with product "X1"
    /// gives "LED Anzeige X1".
    /// </summary>
    public void UpdateDescription(string description, string productId)
    {
      string s = description;
      if (string.IsNullOrEmpty(description))
        s = productId;
      base.Description = ("LED Anzeige " + s);
    }

    /// <summary>
    /// Events of other types skip the value update but still reach ProcessSpecificTelegram.
    /// Example: EventData1 5 with ActValue 0 writes 1, while EventData1 0 with ActValue 1 writes 0.
    /// </summary>
    public void ProcessTelegram(OblerioData oblerioData)
    {
      if (!base.Exists() || base.Disabled)
        return;

      if (oblerioData is OblerioActorEvent oblerioActorEvent)
      {
        // Any non-zero first data byte counts as on; ActValue is written only when the on/off
        // state differs, though ActTime is updated on every event.
        bool actValue = oblerioActorEvent.EventData1 > (byte)0;
        bool oblerioValue = base.ActValue > 0;
        base.LogAction("Indicator change received [" + _memoryCloudIndicator.AddressReturn + "] -> " + oblerioActorEvent.EventData1);

        base.ActTime = DateTime.Now;

        if (oblerioValue != actValue)
        {
          base.ActValue = actValue ? 1 : 0;
        }
      }

      ProcessSpecificTelegram(oblerioData);
    }

    public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
    { }

    /// <summary>
    /// Because LowPriorityFiles is empty here, the result depends only on the high-priority files,
    /// though the low-priority timestamp is still reset on each timed or forced pass.
    /// </summary>
    public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
    {
      if (ListHighPriorityFiles == null)
        ListHighPriorityFiles = GetAllFieldsFromClass(highPriorityFiles);

      if (ListLowPriorityFiles == null)
        ListLowPriorityFiles = GetAllFieldsFromClass(lowPriorityFiles);

      foreach (string f in ListHighPriorityFiles)
      {
        if (base.HasFileChanged(f, ".txt", listOfFileChanges))
        {
          return true;
        }
      }

      if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
      {
        _lowPriorityTimeLastCheck = DateTime.Now;

        foreach (string f in ListLowPriorityFiles)
        {
          if (base.HasFileChanged(f, ".txt", listOfFileChanges))
          {
            return true;
          }
        }
      }

      return false;
    }

    /// <summary>
    /// Rule telegrams come first in the list, and the subclass hook can then append more to it.
    /// </summary>
    public List<OblerioData> CheckForChanges()
    {
      List<OblerioData> result = new List<OblerioData>();

      result.AddRange(CheckRules());
      LastCheckedDateTime = DateTime.Now;

      CheckForSpecificChanges(result);

      return result;
    }

    public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
    { }

    /// <summary>
    /// A missing or disabled element yields an empty list, so nothing is sent and ActValue is left
    /// unchanged.
    /// </summary>
    public List<OblerioData> CheckRules()
    {
      List<OblerioData> result = new List<OblerioData>();

      if (!base.Exists() || base.Disabled)
        return result;

      // Both values are read once, so the comparison below uses a consistent snapshot of the
      // files.
      int actValue = ActValue;
      int setValue = SetValue;
      // With no rule, or a rule that evaluates false, the stored SetValue is sent unchanged; a
      // true rule forces 1.
      int setRuleValue = setValue;

      bool forceUpdate = false;

      // Unlike the icon indicator, there is no forced send at startup; the first send happens only
      // on a difference from ActValue or a forced update.
      if (IsForceUpdate)
      {
        IsForceUpdate = false;
        forceUpdate = true;
      }

      // An empty or whitespace-only rule skips evaluation, which leaves setRuleValue equal to
      // SetValue.
      string r = Rule;
      if (r.Trim() != "")
      {
        // Example: SetValue 0 and a true rule give setRuleValue 1, and with ActValue 0 an on
        // telegram follows.
        if (ScriptRunnerWrapper.EvalBool(HouseBaseRootOrBestGuess, r, null, setValue)) setRuleValue = 1;
      }

      // Any non-zero value is sent as on, so a SetValue of 2 against an ActValue of 1 sends "on"
      // again.
      if (actValue != setRuleValue || forceUpdate)
      {
        actValue = setRuleValue;
        forceUpdate = false;

        // ActValue is written before sending, so the next run compares against the value just
        // sent; without this the same telegram would be produced on every run.
        base.ActValue = setRuleValue;
        base.ActTime = DateTime.Now;

        base.LogAction("Indicator changed on HouseBase Addr[" + _memoryCloudIndicator.AddressSet + "] desc[" + Description + "] -> " + (setRuleValue != 0 ? "ein" : "aus"));

        base.ActTime = DateTime.Now;

        // Carries only the on or off function with four zero data bytes; a value other than 0 maps
        // to on.
        OblerioActorEvent telegram_70_FunctionEvent =
          new OblerioActorEvent(
            AddressSet,
            setRuleValue != 0 ? EFunktionEvent.Ein : EFunktionEvent.Aus,
            0,
            0,
            0,
            0
          );

        result.Add(telegram_70_FunctionEvent);
      }

      CheckForSpecificRules(result);

      return result;
    }

    public virtual void CheckForSpecificRules(List<OblerioData> dataList)
    { }

    #endregion



    #region OblerioIndicator members

    /// <summary>
    /// A null or missing root gives an empty list; otherwise each stored indicator is filtered by
    /// interface and device address before its type is checked.
    /// </summary>
    public static List<GalraTorIndicator> FindIndicators(HBRoot hbRoot, string deviceAddress, string interfaceName)
    {
      if (hbRoot == null || !hbRoot.Exists())
        return new List<GalraTorIndicator>();

      List<GalraTorIndicator> indicatorList = new List<GalraTorIndicator>();

      foreach (HBIndicator indicator in HBIndicator.FindAll(hbRoot.HouseBasePath))
      {
        if (!CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, indicator))
          continue;

        // Multi-rule elements, and any with an "Icon2" file, are skipped here, so they are not
        // also created as plain indicators.
        if (indicator.IsMultiRule || indicator.ExistsText("Icon2"))
          continue;

        // Types ending in the Garmefen element type, and the zero-config type, get the Garmefen
        // subclass; all others get the base class.
        if (indicator.Type.EndsWith(GalraTorIndicator_Garmefen.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) ||
          string.Equals(indicator.Type, "OblerioZeroConfig.Indicator", StringComparison.CurrentCultureIgnoreCase))
          indicatorList.Add(new GalraTorIndicator_Garmefen(indicator.HouseBasePath));
        else
          indicatorList.Add(new GalraTorIndicator(indicator.HouseBasePath));
      }

      return indicatorList;
    }

    #endregion

  }
}
