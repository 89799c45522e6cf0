/*
 * Drives an icon indicator element from up to three rule scripts and from incoming telegrams.
 * CheckRules evaluates the rules, stores the number of the matching rule as ActValue, and reads
 * the icon number configured for that rule. It then recolours the linked switch sensor and returns
 * an OblerioActorEvent that carries the icon to AddressSet. ProcessTelegram takes icon values
 * received on AddressReturn and only updates the visual. HasChanges checks the high-priority files
 * on every call but checks the low-priority files at most every 3000 ms. Subclasses extend
 * telegram, change and rule handling through the empty virtual hooks.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel.Design;
using System.Diagnostics;
using System.IO;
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

using static GarsaVex.Helper.GalraTorHelper;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
public class GalraTorIconIndicator : HBIconIndicator, IGarsaVexActor, IGarsaVex, IGarsaVexWithRules
{
  #region Overrides from HBIconIndicator

  public static string ELEMENT_TYPE = "GalraTor.IconIndicator";

  public GalraTorIconIndicator(string houseBasePath) : base(houseBasePath)
  {
    _memoryCloudIconIndicator = new MemoryCloudIconIndicator(this);
    highPriorityFiles = new HighPriorityFiles();
    lowPriorityFiles = new LowPriorityFiles();

    LastCheckedDateTime = DateTime.Now;
    // Random.Next excludes its upper bound, so the value is 500 to 699 ms and differs between
    // instances created together.
    TimeToCheck = TimeSpan.FromMilliseconds(new Random().Next(500, 700));
  }

  #endregion



  #region Knoten spezifische Eigenschaften

  public DateTime LastCheckedDateTime { get; set; }

  public TimeSpan TimeToCheck { get; set; }

  /// <summary>
  /// Timestamp of the last low-priority file scan in HasChanges. It starts at construction time, so
  /// the first scan waits the full interval unless forced.
  /// </summary>
  private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

  private const int _lowPriorityTimeIntervalInMs = 3000;

  #endregion



  #region Eigenschaften

  private readonly MemoryCloudIconIndicator _memoryCloudIconIndicator;

  /// <summary>
  /// Forces the first CheckRules call to emit a telegram and set the icon even when the rule result
  /// matches the stored ActValue.
  /// </summary>
  private bool _initIndicator = true;

  /// <summary>
  /// These sets are static, so they are filled once by the first HasChanges call of any instance
  /// and then shared by this class and all subclasses.
  /// </summary>
  protected static HashSet<string> ListHighPriorityFiles = null;
  protected static HashSet<string> ListLowPriorityFiles = null;

  protected PriorityFilesEmptyClass highPriorityFiles;

  /// <summary>
  /// Its string fields name the files that HasChanges checks on every call.
  /// </summary>
  public class HighPriorityFiles : PriorityFilesEmptyClass
  {
    public static string ActValue = "ActValue";
    public static string SetValue = "SetValue";
    public static string ForceUpdate = "ForceUpdate";

  }

  protected PriorityFilesEmptyClass lowPriorityFiles;

  /// <summary>
  /// Its string fields name the files that HasChanges checks only when the 3000 ms throttle has
  /// elapsed or the check is forced.
  /// </summary>
  public class LowPriorityFiles : PriorityFilesEmptyClass
  {
    public static string Icon = "Icon";
    public static string Icon1 = "Icon1";
    public static string Icon2 = "Icon2";

    public static string Rule = "Rule";
    public static string Rule1 = "Rule1";
    public static string Rule2 = "Rule2";
  }

  #endregion



  #region Overrides from IGalraTorDatapoint

  /// <summary>
  /// Caches the parsed addresses of the owning indicator. A getter re-reads from the owner when
  /// nothing is cached or when HasFileChanged reports a change of Address.txt in ListOfFileChanges.
  /// </summary>
  public class MemoryCloudIconIndicator : MemoryCloudDevice
  {
    public MemoryCloudIconIndicator(GalraTorIconIndicator cloudIconIndicator)
    {
      Type = HouseBaseType.CloudIconIndicator;
      CloudIconIndicator = cloudIconIndicator;
    }

    private GalraTorAddress _addressSet = null;
    private GalraTorAddress _addressReturn = null;

    public new GalraTorAddress AddressSet
    {
      get
      {
        if (_addressSet == null || CloudIconIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges))
          _addressSet = CloudIconIndicator.AddressSet;

        return _addressSet;
      }
      set
      {
        // The setter writes through to the owner's Address file and then calls HasFileChanged on
        // the same change list, discarding its result.
        _addressSet = value;
        CloudIconIndicator.AddressSet = value;
        CloudIconIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges);
      }
    }

    public new GalraTorAddress AddressReturn
    {
      get
      {
        if (_addressReturn == null || CloudIconIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges))
          _addressReturn = CloudIconIndicator.AddressReturn;

        return _addressReturn;
      }
      set
      {
        _addressReturn = value;
        CloudIconIndicator.AddressReturn = value;
        CloudIconIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges);
      }
    }

    public GalraTorIconIndicator CloudIconIndicator { get; set; }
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

  public GalraTorAddress AddressSet
  {
    // Both AddressSet and AddressReturn parse and write the same "Address" text, so setting either
    // one changes what both return.
    get { return new GalraTorAddress().Parse(base.ReadText("Address")); }
    set { base.WriteText("Address", value.ToString()); }
  }

  public GalraTorAddress AddressReturn
  {
    get { return new GalraTorAddress().Parse(base.ReadText("Address")); }
    set { base.WriteText("Address", value.ToString()); }
  }

  public List<GalraTorAddress> GetAddressToListen()
  {
    List<GalraTorAddress> l = new List<GalraTorAddress>();
    l.Add(AddressReturn);
    return l;
  }

  public List<AllowedListEntry> GetAllowedList()
  {
    List<AllowedListEntry> l = new List<AllowedListEntry>();
    // Gives the single address this actor listens on, AddressReturn, the pass mode.
    l.Add(new AllowedListEntry() { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
    return l;
  }

  public DateTime HeartBeat
  {
    get { return base.ReadDateTimeText("HeartBeat"); }
    set { base.WriteDateTimeText("HeartBeat", value); }
  }

  public void UpdateDescription(string description, string productId)
  {
    // A null or empty description falls back to productId. For example, an empty description with
    // productId "A1" yields "Symbol Anzeige A1".
    string s = description;
    if (string.IsNullOrEmpty(description))
      s = productId;
    base.Description = ("Symbol Anzeige " + s);
  }

  public void ProcessTelegram(OblerioData oblerioData)
  {
    // Telegrams are ignored while the element's files are absent or it is disabled, and the
    // specific hook is not called either.
    if (!base.Exists() || base.Disabled)
      return;

    if (oblerioData is OblerioActorEvent oblerioActorEvent)
    {
      // The received value is treated as an icon number and goes straight to SetVisuIcon. ActValue
      // is left unchanged and only ActTime is touched.
      var actValue = oblerioActorEvent.EventDataAsUInt16;
      base.LogAction("Icon Indicator change received [" + _memoryCloudIconIndicator.AddressReturn + "] -> " + actValue);

      SetVisuIcon(actValue);

      base.ActTime = DateTime.Now;
    }

    ProcessSpecificTelegram(oblerioData);
  }

  public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
  { }

  public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
  {
    // The lazy fill happens here, so the static sets stay null until some instance calls
    // HasChanges.
    if (ListHighPriorityFiles == null)
      ListHighPriorityFiles = GetAllFieldsFromClass(highPriorityFiles);

    if (ListLowPriorityFiles == null)
      ListLowPriorityFiles = GetAllFieldsFromClass(lowPriorityFiles);

    foreach (string f in ListHighPriorityFiles)
    {
      // Returns on the first changed high-priority file, so the remaining files are not passed to
      // HasFileChanged in this call.
      if (base.HasFileChanged(f, ".txt", listOfFileChanges))
      {
        return true;
      }
    }

    // With the last scan 2500 ms ago, the low-priority files are skipped; at 3100 ms they are
    // scanned. The timestamp is reset before scanning, so a scan that finds nothing still restarts
    // the 3000 ms wait.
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

  public List<OblerioData> CheckForChanges()
  {
    List<OblerioData> result = new List<OblerioData>();

    result.AddRange(CheckRules());
    // The timestamp is set after the rules run, so it marks the end of the rule evaluation.
    LastCheckedDateTime = DateTime.Now;

    CheckForSpecificChanges(result);

    return result;
  }

  public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
  { }

  public List<OblerioData> CheckRules()
  {
    List<OblerioData> result = new List<OblerioData>();

    if (!base.Exists() || base.Disabled)
      return result;

    int actValue = ActValue;
    int setValue = SetValue;
    int setRuleNr = 0;

    bool forceUpdate = false;

    // Both the external force flag and the first-run flag are cleared here, so each of them forces
    // exactly one emission.
    if (IsForceUpdate || _initIndicator)
    {
      _initIndicator = false;
      IsForceUpdate = false;
      forceUpdate = true;
    }

    bool ruleMatched = false;

    // Reads the files "Rule", "Rule2" and "Rule3", skipping blank ones, and evaluates each against
    // setValue. A later match overwrites an earlier one, so the highest-numbered true rule wins.
    // For example, rules 1 and 3 true gives setRuleNr 3.
    for (int i = 1; i <= 3; i++)
    {
      string r = ReadText("Rule" + (i == 1 ? "" : i.ToString()), "");
      if (r.Trim() != "")
      {
        if (ScriptRunnerWrapper.EvalBool(HouseBaseData.IOAccess.DetermineHouseBaseRoot(base.HouseBasePath), r, null, setValue))
        {
          setRuleNr = i;
          ruleMatched = true;
        }
      }
    }

    if (!ruleMatched)
    {
      setRuleNr = 0;
    }

    // ActValue holds the rule number, not the icon number. A telegram is emitted only when the
    // matching rule changes or an update is forced.
    if (actValue != setRuleNr || forceUpdate)
    {
      actValue = setRuleNr;
      forceUpdate = false;

      base.ActValue = setRuleNr;
      base.ActTime = DateTime.Now;

      int actIcon = 0;
      if (setRuleNr != 0)
      {
        // Rule n selects the file "Icon" for rule 1 or "Icon" plus n otherwise, with a default of
        // 0. When no rule matches, the icon is 0.
        actIcon = ReadIntegerText("Icon" + (setRuleNr == 1 ? "" : setRuleNr.ToString()), 0);
      }

      base.ActTime = DateTime.Now;

      // Caps the icon number at 999 before it is used for the visual and sent in the telegram.
      if (actIcon > 999)
        actIcon = 999;

      SetVisuIcon(actIcon);

      // The icon is sent to AddressSet as a Symbol function event, narrowed to ushort.
      OblerioActorEvent telegram_60_FunctionEvent =
        new OblerioActorEvent(
          AddressSet,
          EFunktionEvent.Symbol,
          (ushort)actIcon
        );

      result.Add(telegram_60_FunctionEvent);

      base.LogAction(string.Format(
                                    "Icon Indicator changed on HouseBase Addr[{0}] desc[{1}] -> Icon changed to {2})",
                                    _memoryCloudIconIndicator.AddressSet,
                                    Description,
                                    actIcon
                                  ));
    }

    CheckForSpecificRules(result);

    return result;
  }

  public virtual void CheckForSpecificRules(List<OblerioData> dataList)
  { }

  #endregion



  #region OblerioIconIndicator members

  /// <summary>
  /// Looks up the switch named by LinkSwitch under the house base root's Sensors/Switch folder and
  /// does nothing if it does not exist. Icon numbers without a case leave the colour and the sensor
  /// icon as they were.
  /// </summary>
  private void SetVisuIcon(int icon)
  {
    HBSwitch lsSensor = new HBSwitch(Path.Combine(HouseBaseData.IOAccess.DetermineHouseBaseRoot(base.HouseBasePath), "Sensors", "Switch", base.LinkSwitch));
    if (lsSensor == null || !lsSensor.Exists())
      return;

    switch (icon)
    {
      // Icon 0 clears the sensor's smart icon and sets the neutral colour also used by 100, 110,
      // 400 and 410.
      case 0:
        base.Color = "4F5D65";
        lsSensor.SmartIconType = "";
        break;

      case 100:
        base.Color = "4F5D65";
        lsSensor.SmartIconType = "tmi-lightblup";
        break;

      case 101:
        base.Color = "BFFF2F";
        lsSensor.SmartIconType = "tmi-lightblup";
        break;

      case 110:
        base.Color = "4F5D65";
        lsSensor.SmartIconType = "tmi-lightblup";
        break;

      case 111:
        base.Color = "BFFF2F";
        lsSensor.SmartIconType = "tmi-lightblup";
        break;

      case 191:
        base.Color = "D04545";
        lsSensor.SmartIconType = "tmi-light-on";
        break;

      case 192:
        base.Color = "D04545";
        lsSensor.SmartIconType = "tmi-alert";
        break;

      case 201:
        base.Color = "0b7391";
        lsSensor.SmartIconType = "tmi-shutter-1";
        break;

      case 202:
        base.Color = "0b7391";
        lsSensor.SmartIconType = "tmi-shutter-3";
        break;

      case 203:
        base.Color = "0b7391";
        lsSensor.SmartIconType = "tmi-shutter-5";
        break;

      case 211:
        base.Color = "0b7391";
        lsSensor.SmartIconType = "tmi-shutter-1";
        break;

      case 213:
        base.Color = "0b7391";
        lsSensor.SmartIconType = "tmi-shutter-5";
        break;

      case 291:
        base.Color = "0b7391";
        lsSensor.SmartIconType = "tmi-light-on";
        break;

      case 292:
        base.Color = "0b7391";
        lsSensor.SmartIconType = "tmi-alert";
        break;

      case 400:
        base.Color = "4F5D65";
        lsSensor.SmartIconType = "tmi-stop";
        break;

      case 410:
        base.Color = "4F5D65";
        lsSensor.SmartIconType = "tmi-scene-short";
        break;

    }
  }

  /// <summary>
  /// Returns an empty list when the root is missing. Otherwise it keeps icon indicators that pass
  /// CheckInterfaceAndDeviceAddress and are of type CloudIconIndicator, and wraps each one in a new
  /// instance at the same HouseBasePath.
  /// </summary>
  public static List<GalraTorIconIndicator> FindIconIndicators(HBRoot hbRoot, string deviceAddress, string interfaceName)
  {
    if (hbRoot == null || !hbRoot.Exists())
      return new List<GalraTorIconIndicator>();

    List<GalraTorIconIndicator> indicatorList = new List<GalraTorIconIndicator>();

    foreach (HBIconIndicator iconIndicator in HBIconIndicator.FindAll(hbRoot.HouseBasePath))
    {
      if (!CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, iconIndicator))
        continue;

      if (iconIndicator.HouseBaseType != HouseBaseType.CloudIconIndicator)
        continue;

      indicatorList.Add(new GalraTorIconIndicator(iconIndicator.HouseBasePath));
    }

    return indicatorList;
  }

  #endregion
}

}
