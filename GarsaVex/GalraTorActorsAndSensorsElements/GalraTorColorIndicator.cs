/*
 * Drives a color indicator device from values stored as text under its HouseBase path, and feeds
 * device events back into those values. FindColorIndicators builds instances for matching
 * elements, HasChanges reports whether watched files changed, and CheckForChanges runs CheckRules
 * to build the OblerioActorEvent commands to send. CheckRules first evaluates an optional blink
 * rule; only when that sends nothing does it pick a color from up to five rules and map it to an
 * index in _colorMap. ProcessTelegram and CheckRules share _isBlinking and ActValue, so a device
 * event can trigger a resend on the next check.
 */
using HouseBaseData.Actors;
using altaVio.Graphics;
using ScriptRunner;
using System;
using System.Collections;
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using GarsaVex.GalraTorActorsAndSensorsElements.Garmefen;


namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public class GalraTorColorIndicator : HBColorIndicator, IGarsaVexActor, IGarsaVex, IGarsaVexWithRules
    {
        public static string ELEMENT_TYPE = "GalraTor.ColorIndicator";
        private readonly MemoryCloudColorIndicator _memoryCloudColorIndicator;
        /// <summary>
        /// Static, so these name sets are filled once by whichever instance first calls HasChanges,
        /// and are then shared by every instance of this class and its subclasses.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;
        public DateTime LastCheckedDateTime { get; set; }
        public TimeSpan TimeToCheck { get; set; }
        private const int _lowPriorityTimeIntervalInMs = 3000;
        /// <summary>
        /// Start of the current low-priority window; HasChanges resets it each time it scans the
        /// low-priority files.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;
        /// <summary>
        /// True until the regular color path has sent once, and set again after blinking stops, so
        /// the next CheckRules call resends the colors.
        /// </summary>
        private bool _initIndicator = true;
        /// <summary>
        /// While true, ProcessTelegram ignores device events and CheckRules does not send another
        /// blink-on.
        /// </summary>
        private bool _isBlinking = false;

        /// <summary>
        /// GetAllFieldsFromClass turns these fields into the file names that HasChanges checks on
        /// every call.
        /// </summary>
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public static string ActValue = "ActValue";
            public static string SetValue = "SetValue";
            public static string ForceUpdate = "ForceUpdate";
        }

        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
        }

        string IGarsaVex.Description { get => Description; set => Description = value; }
        string IGarsaVex.DeviceAddress { get => DeviceAddress; set => DeviceAddress = value; }
        string IGarsaVex.HouseBasePath => HouseBasePath;

        public GalraTorColorIndicator(string houseBasePath) : base (houseBasePath)
        {
            _memoryCloudColorIndicator = new MemoryCloudColorIndicator (this);
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
            LastCheckedDateTime = DateTime.Now;
            // Random.Next excludes its upper bound, so each instance gets an interval from 2000 to
            // 4999 ms.
            TimeToCheck = TimeSpan.FromMilliseconds((new Random()).Next(2000, 5000));
        }

        /// <summary>
        /// Caches the two addresses and re-reads them only when the cache is empty or
        /// HasFileChanged reports a change to Address.txt in ListOfFileChanges.
        /// </summary>
        public class MemoryCloudColorIndicator : GalraTorHelper.MemoryCloudDevice
        {
            private GalraTorAddress _addressSet = null;
            private GalraTorAddress _addressReturn = null;
            public MemoryCloudColorIndicator(GalraTorColorIndicator cloudColorIndicator) : base()
            {
                this.Type = HouseBaseData.Enum.HouseBaseType.ColorIndicator;
                this.CloudColorIndicator = cloudColorIndicator;
            }

            public GalraTorAddress AddressSet 
            { 
                get 
                { 
                    if (_addressSet == null || CloudColorIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges))
                        _addressSet = this.CloudColorIndicator.AddressSet; 
                    return _addressSet; 
                } 
                // Writes through to the owning indicator, then runs the same HasFileChanged check
                // that the getter uses.
                set 
                { 
                    _addressSet = value; 
                    CloudColorIndicator.AddressSet = value; 
                    CloudColorIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges); 
                }
            }
            public GalraTorAddress AddressReturn 
            {
                get 
                {
                    if (_addressReturn == null || CloudColorIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges))
                        _addressReturn = this.CloudColorIndicator.AddressReturn;
                    return _addressReturn; 
                } 
                set
                {
                    _addressReturn = value;
                    CloudColorIndicator.AddressReturn = value;
                    CloudColorIndicator.HasFileChanged("Address", ".txt", ListOfFileChanges);
                }
            }
            public GalraTorColorIndicator CloudColorIndicator { get; set; }
        }

        /// <summary>
        /// Both address properties read and write the same "Address" text, so they always parse to
        /// the same value, and setting one changes the other.
        /// </summary>
        public GalraTorAddress AddressSet { get => new GalraTorAddress().Parse(ReadText("Address", "")); set => WriteText("Address", value.ToString()); }
        public GalraTorAddress AddressReturn { get => new GalraTorAddress().Parse(ReadText("Address", "")); set => WriteText("Address", value.ToString()); }

        /// <summary>
        /// Returns one entry, the return address, which is the address that ProcessTelegram's log
        /// line reports events from.
        /// </summary>
        public List<GalraTorAddress> GetAddressToListen()
        {
            List<GalraTorAddress> addressList = new List<GalraTorAddress> ();
            addressList.Add (AddressReturn);
            return addressList;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> allowedListEntries = new List<AllowedListEntry>();
            allowedListEntries.Add(new AllowedListEntry() 
                { 
                    Id = AddressReturn.GetOblerioAddress(), 
                    Mode = AllowedListEntry.ModeEnum.pass.ToString()
                });
            return allowedListEntries;
        }

        /// <summary>
        /// Returns DateTime.MinValue when no HeartBeat value is stored.
        /// </summary>
        public DateTime HeartBeat { get => ReadDateTimeText("HeartBeat", DateTime.MinValue); set => WriteDateTimeText("HeartBeat", value); }

        /// <summary>
        /// Falls back to productId when description is null or empty, e.g. description "" and
        /// productId "X12" give "LED Anzeige X12".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            string desc = description;
            if (string.IsNullOrEmpty(description))
                desc = productId;
            Description = "LED Anzeige " + desc;
        }

        /// <summary>
        /// Index 0 is null and there are 16 entries, so every index fits in four bits, which
        /// CheckRules relies on when it packs foreground and background into one byte.
        /// </summary>
        private readonly altaVio.Graphics.Color[] _colorMap = 
            {
                null,
                new altaVio.Graphics.Color (255, 0, 0, 255),
                new altaVio.Graphics.Color (0, 255, 0, 255),
                new altaVio.Graphics.Color (0, 0, 255, 255),
                new altaVio.Graphics.Color (128, 128, 0, 255),
                new altaVio.Graphics.Color (128, 0, 128, 255),
                new altaVio.Graphics.Color (0, 128, 128, 255),
                new altaVio.Graphics.Color (255, 255, 255, 255),
                new altaVio.Graphics.Color (0, 0, 0, 255),
                new altaVio.Graphics.Color (128, 0, 0, 255),
                new altaVio.Graphics.Color (0, 128, 0, 255),
                new altaVio.Graphics.Color (0, 0, 128, 255),
                new altaVio.Graphics.Color (64, 64, 0, 255),
                new altaVio.Graphics.Color (64, 0, 64, 255),
                new altaVio.Graphics.Color (0, 64, 64, 255),
                new altaVio.Graphics.Color (128, 128, 128, 255)
            };

        public void ProcessTelegram(OblerioData oblerioData)
        {
            // Events are dropped while blinking so that a device report cannot overwrite ActValue,
            // which CheckRules set to 3 when blinking started.
            if (!Exists() || Disabled) return;
            if (_isBlinking) return;
            if (oblerioData is OblerioActorEvent colorIndicatorEvent)
            {
                // Only on/off is kept: any EventData1 above 0 counts as on. Example: ActValue 2
                // with EventData1 0 becomes 0, so the next CheckRules sees 0 != 2 and resends the
                // color.
                bool setNewValue = (colorIndicatorEvent.EventData1 > 0);
                bool actValueNew = (ActValue > 0);
                LogAction("ColorIndicator change received [" + _memoryCloudColorIndicator.AddressReturn + "] -> " + colorIndicatorEvent.EventData1);
                ActTime = DateTime.Now;
                if (actValueNew != setNewValue)
                {
                    ActValue = setNewValue ? 1 : 0;
                }
            }
            // Runs for every kind of OblerioData, not only actor events, but not while blinking or
            // when the element is missing or disabled.
            ProcessSpecificTelegram(oblerioData);
        }
        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
            // nothing todo
        }

        /// <summary>
        /// High-priority files are checked on every call. Low-priority files are checked only after
        /// more than 3000 ms since the last scan, or at once when forceNoPriorityCheck is true. The
        /// method returns on the first changed file found.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles);
            foreach (string fileName in ListHighPriorityFiles)
            {
                if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                {
                    return true;
                }
            }
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string fileName in ListLowPriorityFiles)
                {
                    if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        public List<OblerioData> CheckForChanges()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            dataList.AddRange (CheckRules());
            // The timestamp is set after CheckRules has run, so it marks the end of the rule pass.
            LastCheckedDateTime = DateTime.Now;
            CheckForSpecificChanges(dataList);
            return dataList;
        }

        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
            // nothing todo
        }

        /// <summary>
        /// _init turns true once any command has been sent. _indexOld and _backgroundIndexOld hold
        /// the last sent foreground and background indices, which are compared so that an unchanged
        /// color is not sent again.
        /// </summary>
        private bool _init = false;
        private byte _indexOld = 0;
        private byte _backgroundIndex = 0;
        private byte _backgroundIndexOld = 0;

        public List<OblerioData> CheckRules()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!Exists() || Disabled) return dataList;

            if (!_init)
            {
                // Until the first command is sent, the local flag is the inverse of the stored
                // IsBlinking. A stored "not blinking" with a false blink rule therefore sends
                // blink-off, and a stored "blinking" with a true blink rule sends blink-on.
                _isBlinking = !IsBlinking;
            }

            //If blinking, blink instead
            altaVio.Graphics.Color color = new altaVio.Graphics.Color();
            int setValue = SetValue;
            string blinkRule = ReadText("BlinkRule", "");
            // The blink rule is evaluated with SetValue. When it holds and blinking is already on,
            // the code falls through to the regular color rules below.
            if (!string.IsNullOrWhiteSpace(blinkRule) && ScriptRunnerWrapper.EvalBool(HouseBaseRootOrBestGuess, blinkRule, null, setValue, null))
            {
                if (!_isBlinking)
                {
                    // Math.Max keeps the blink time at 1 second or more, so a configured value of
                    // 0 is sent as 1.
                    byte blinkTimeInSec = (byte)Math.Max(BlinkTimeInSec, 1);
                    // Blinking always uses Color3 and records ActValue 3, so after blink-off the
                    // regular path compares its rule result against 3.
                    color.SetFromRgbHexString(ReadText("Color3", ""));
                    ActValue = 3;
                    byte colorByte = (byte) color.FindNearestColor (_colorMap);
                    dataList.Add (new OblerioActorEvent(AddressSet, EFunktionEvent.TurnOnBlinking, 1, colorByte, 8, blinkTimeInSec));
                    _isBlinking = true;
                    IsBlinking = true;
                    LogAction(string.Format("ColorIndicator changed on HouseBase Addr[{0}] desc[{1}]  -> IsBlinking on", _memoryCloudColorIndicator.AddressSet, Description));
                    _init = true;
                    return dataList;
                }
            }
            else
            {
                if (_isBlinking)
                {
                    dataList.Add (new OblerioActorEvent(AddressSet, EFunktionEvent.TurnOnBlinking, 0, 0, 0, 0)); // Blink aus
                    _isBlinking = false;
                    IsBlinking = false;
                    LogAction(string.Format("ColorIndicator changed on HouseBase Addr[{0}] desc[{1}]  -> IsBlinking off", _memoryCloudColorIndicator.AddressSet, Description));
                    _initIndicator = true;
                    _init = true;
                    // Returning here skips the color rules for this call; _initIndicator makes the
                    // next call resend the colors.
                    return dataList;
                }
            }

            // Now process the regular color rules
            int actValue = ActValue;
            // If no rule below holds, SetValue itself is used as the rule number, so ActValue
            // follows SetValue.
            int ij = setValue;
            bool first = false;

            if (IsForceUpdate || _initIndicator)
            {
                _initIndicator = false;
                IsForceUpdate = false;
                first = true;
            }

            // Rules 1 to 5 are all evaluated and the last one that holds wins, e.g. if Rule2 and
            // Rule4 are true, ij is 4.
            for (int i = 1; i < 6; i++)
            {
                // Rule 1 is stored as "Rule" with no suffix, and the others as "Rule2" to "Rule5";
                // empty or blank rules are skipped.
                string rule = ReadText("Rule" + (i == 1 ? "" : i.ToString()), "");
                if (rule.Trim() != "")
                {
                    if (ScriptRunnerWrapper.EvalBool(HouseBaseRootOrBestGuess, rule, null, setValue))
                    {
                        ij = i;
                    }
                }
            }
            // Colors are only recomputed when the chosen rule number differs from ActValue or when
            // a force update or reinitialization is pending.
            if (actValue != ij || first)
            {
                // Reads "Color" for rule 1 and "ColorN" otherwise. Any other ij, such as a
                // SetValue of 0 or 7, reads "Color0" or "Color7".
                color.SetFromRgbHexString(ReadText("Color" + (ij == 1 ? "" : ij.ToString()), ""));

                string backgroundrule = Rule;
                if (backgroundrule.Trim() != "")
                {
                    if (ScriptRunnerWrapper.EvalBool(base.HouseBaseRootOrBestGuess, backgroundrule, null, setValue))
                    {
                        var colorB = new altaVio.Graphics.Color();
                        colorB.SetFromRgbHexString(Color);
                        _backgroundIndex = (byte)colorB.FindNearestColor(_colorMap);
                    }
                    else
                    {
                        // Without a matching background rule, the background is index 8, the
                        // (0,0,0) entry of _colorMap; the same index is used when no background
                        // rule is set.
                        _backgroundIndex = (byte)(8);
                    }
                }
                else
                {
                    _backgroundIndex = (byte)(8);
                }

                actValue = ij;
                first = false;
                ActValue = ij;
                ActTime = DateTime.Now;

                byte newColor = (byte)color.FindNearestColor (_colorMap);
                // The indicator is switched on only when the foreground index differs from the
                // background index.
                bool sendSchalten = (newColor != _backgroundIndex);

                // The color command is sent if a visible foreground changed, if the background
                // changed, or if nothing has been sent yet.
                if ((sendSchalten && newColor != _indexOld) || _backgroundIndexOld != _backgroundIndex || !_init)
                {
                    LogAction(string.Format("ColorIndicator changed on HouseBase Addr[{0}] desc[{1}] -> Color changed Back(from {2} to {3}) Front(from {4} to {5})", _memoryCloudColorIndicator.AddressSet, Description, _backgroundIndexOld, _backgroundIndex, _indexOld, newColor));
                    _init = true;
                    _indexOld = newColor;
                    _backgroundIndexOld = _backgroundIndex;
                    // The foreground goes into the high four bits and the background into the low
                    // four, e.g. red index 1 on background 8 gives 0x18.
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.ColorIndicatorBlackAndWhite, (byte)(sendSchalten ? 1 : 0), (byte)((newColor << 4) | _backgroundIndex)));
                }
                LogAction(string.Format("ColorIndicator changed on HouseBase Addr[{0}] desc[{1}] ->  {2}", _memoryCloudColorIndicator.AddressSet, Description, sendSchalten ? "ein" : "aus"));
                // The on/off command is sent whenever the colors were recomputed, even when the
                // color command above was skipped.
                dataList.Add(new OblerioActorEvent(AddressSet, sendSchalten ? EFunktionEvent.Ein : EFunktionEvent.Aus));
            }

            // Not reached when a blink command returned early.
            CheckForSpecificRules(dataList);
            return dataList;
        }

        public virtual void CheckForSpecificRules(List<OblerioData> dataList)
        {
            // nothing todo
        }

        /// <summary>
        /// Returns an empty list for a null or missing root. It skips elements whose interface or
        /// device address does not match, elements that are not multi-rule, and elements that have
        /// an Icon2 text.
        /// </summary>
        public static List<GalraTorColorIndicator> FindColorIndicators (HouseBaseData.HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            if (hbRoot == null || ! hbRoot.Exists ())
                return new List<GalraTorColorIndicator>();
            List<GalraTorColorIndicator> colorIndicatorDevices = new List<GalraTorColorIndicator>();
            foreach (HBColorIndicator hbColorIndicator in HBColorIndicator.FindAll(hbRoot.HouseBasePath))
            {
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hbColorIndicator))
                    continue;
                if (!hbColorIndicator.IsMultiRule || hbColorIndicator.ExistsText("Icon2"))
                    continue;
                // Garmefen-typed and OblerioZeroConfig.RgbIndicator elements get the Garmefen subclass. Only
                // an exact ELEMENT_TYPE match gets this class, and other types are skipped.
                if (hbColorIndicator.Type.EndsWith(GalraTorColorIndicator_Garmefen.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) || String.Equals(hbColorIndicator.Type, "OblerioZeroConfig.RgbIndicator", StringComparison.CurrentCultureIgnoreCase))
                    colorIndicatorDevices.Add(new GalraTorColorIndicator_Garmefen (hbColorIndicator.HouseBasePath));
                else if (String.Equals(hbColorIndicator.Type, ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                    colorIndicatorDevices.Add(new GalraTorColorIndicator(hbColorIndicator.HouseBasePath));
            }
            return colorIndicatorDevices;
        }
    }
}
