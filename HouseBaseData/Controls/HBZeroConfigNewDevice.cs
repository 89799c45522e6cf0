/*
 * Manages a queue of newly detected devices. Each device is a folder named
 * "<interface>_<deviceId>" under Controls/ZeroConfig/NewDeviceQueue, holding its attributes, a
 * Parameters subfolder and optional display images. CreateNewDeviceInQueue fills an entry from a
 * template found by its ZeroConfigType. InstantiateDevice later copies that template into the
 * category tree, carries the parameters across and removes the entry. One static node on the
 * ZeroConfig folder holds the shared Counter and LastInsert values, which HasNewDevices reads and
 * which creation, deletion and instantiation adjust. Folders whose names begin with "_" are
 * generic: listing and counting skip them, and instantiating locks them instead of removing them.
 */
using System;
using System.Collections.Generic;
using System.IO;
using HouseBaseData.Interface;
using HouseBaseData.Enum;
using System.Runtime.InteropServices;

namespace HouseBaseData.Controls
{
    public class HBZeroConfigNewDevice : HBNode
    {

        /// <summary>
        /// Shared by every instance and created on first use by InitZeroConfigNode; it stores the
        /// Counter and LastInsert values for the whole queue.
        /// </summary>
        static HBNode zeroConfigNode;

        /// <summary>
        /// Private, so instances come only from the static factory methods and the listing loops.
        /// Each construction makes sure the queue folder exists, even when the path given is a
        /// single entry inside it.
        /// </summary>
        HBZeroConfigNewDevice(string houseBasePath) : base(houseBasePath)
        {
            InitPath();
        }

        static void InitZeroConfigNode()
        {
            if (zeroConfigNode == null)
                zeroConfigNode = new HBNode(ZeroConfigPath);
        }

        public static string ZeroConfigPath
        {
            get
            {
                return Path.Combine(HouseBaseRoot, "Controls", "ZeroConfig");
            }
        }

        static DateTime ZeroConfigLastInsert
        {
            get
            {
                InitZeroConfigNode();
                // LastInsert is parsed with the "dd.MM.yyyy HH:mm:ss" pattern. A missing value
                // gives DateTime.MinValue, so HasNewDevices with a day window then finds nothing
                // recent.
                return zeroConfigNode.ReadDateTimeText("LastInsert", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
            }
            set
            {
                InitZeroConfigNode();
                zeroConfigNode.WriteDateTimeText("LastInsert", value);
            }
        }

        static int ZeroConfigCounter
        {
            get
            {
                InitZeroConfigNode();
                // Reading the counter may first recount the queue through UpdateCounter, so
                // ZeroConfigCounter++ and -- adjust a freshly recounted value rather than only the
                // stored one.
                UpdateCounter();
                return zeroConfigNode.ReadIntegerText("Counter", 0);
            }
            set
            {
                InitZeroConfigNode();
                zeroConfigNode.WriteText("Counter", value.ToString());
            }
        }

        public static string NewDeviceQueuePath
        {
            get
            {
                return Path.Combine(ZeroConfigPath, "NewDeviceQueue");
            }
        }

        void InitPath()
        {
            if (!Directory.Exists(NewDeviceQueuePath))
            IOAccess.DirectoryCreate(NewDeviceQueuePath);
        }
        /// <summary>
        /// Queue entry name: interface "Bus" and device "17" give "Bus_17"; EntryNameSuggestion
        /// uses two underscores instead.
        /// </summary>
        static string CreateName(string interfaceName, string deviceId)
        {
            return interfaceName + "_" + deviceId;
        }

        public static HBZeroConfigNewDevice GetNewDeviceInQueue(string name)
        {
            // Builds the handle from the name alone without checking that the entry folder exists;
            // the two-argument ExistDeviceInQueue tests for the folder.
            string path = Path.Combine(NewDeviceQueuePath, name);

            return new HBZeroConfigNewDevice(path);
        }

        public static HBZeroConfigNewDevice GetNewDeviceInQueue(string interfaceName, string deviceId)
        {
            string name = CreateName(interfaceName, deviceId);
            return GetNewDeviceInQueue(name);
        }

        public static HBZeroConfigNewDevice CreateNewDeviceInQueue(string interfaceName, string deviceId, string zeroConfigType, string hardwareAddress = default(string), bool isHidden = false)
        {
            HBZeroConfigNewDevice node = GetNewDeviceInQueue(interfaceName, deviceId);
            // Interface and IsHidden are set before the interface lookup, so an unknown interface
            // throws DirectoryNotFoundException after these two values have been written to the
            // entry.
            node.Interface = interfaceName;
            node.IsHidden = isHidden;
            HBInterface intf = HBInterface.FindByName(interfaceName);
            if (!intf.Exists())
                throw new DirectoryNotFoundException("Interface " + interfaceName + " not found!");

            node.ZeroConfigType = zeroConfigType;
            node.DeviceIdString = deviceId;
            // The raw device id and an auto-created flag go into the Parameters folder, which
            // InstantiateDevice copies into the final node.
            node.SetParameter("ZeroConfigIdentifier", deviceId);
            node.SetParameter("ZeroConfigAutoCreated", "True");

            if (!string.IsNullOrEmpty(hardwareAddress))
                node.SetParameter("ZeroConfigHardwareAddress", hardwareAddress);

            HBNode templateNode = new HBNode(LocateTemplate(zeroConfigType));
            // Display texts and images are filled only when a matching template exists. The header
            // comes from HouseBaseType, which locates the template again and maps its category
            // name. Images are copied without overwriting any already in the entry.
            if (templateNode.Exists())
            {
                node.DisplayHeader = node.HouseBaseType.ToString();
                node.DisplayTitle = templateNode.DisplayName;
                node.DisplayFooter = hardwareAddress;
                node.DisplayInfo = interfaceName;

                string srcImage = Path.Combine(templateNode.HouseBasePath, "DisplayPicture.jpg");
                if (File.Exists(srcImage))
                {
                    IOAccess.FileCopy(srcImage, node.DisplayPictureFullPath, false);
                }

                string srcThumbnail = Path.Combine(templateNode.HouseBasePath, "DisplayThumbnail.jpg");
                if (File.Exists(srcThumbnail))
                {
                    IOAccess.FileCopy(srcThumbnail, node.DisplayThumbnailFullPath, false);
                }
            }

            // LastInsert is updated for every new entry, but only visible ones raise the counter,
            // matching UpdateCounter, which skips hidden entries.
            ZeroConfigLastInsert = DateTime.Now;
            if(!node.IsHidden)
                ZeroConfigCounter++;

            return node;
        }

        public static bool ExistDeviceInQueue(string zeroConfigIdentifier)
        {
            return true;
        }

        public static bool ExistDeviceInQueue(string interfaceName, string deviceId)
        {
            string name = CreateName(interfaceName, deviceId);
            // The same folder as NewDeviceQueuePath combined with the entry name, tested for
            // existence without creating anything.
            string targetQueue = Path.Combine(new string[] { HouseBaseRoot, "Controls", "ZeroConfig", "NewDeviceQueue", name });
            return Directory.Exists(targetQueue);
        }

        public string EntryNameSuggestion
        {
            get
            {
                return Interface + "__" + DeviceIdString;
            }
        }

        public string DisplayHeader
        {
            get
            {
                // Getters read through ReadLocalizedText while setters store plain text; the same
                // holds for DisplayFooter, DisplayTitle and DisplayInfo.
                return ReadLocalizedText("DisplayHeader");
            }
            set
            {
                WriteText("DisplayHeader", value);
            }
        }

        public string DisplayFooter
        {
            get
            {
                return ReadLocalizedText("DisplayFooter");
            }
            set
            {
                WriteText("DisplayFooter", value);
            }
        }

        public string DisplayTitle
        {
            get
            {
                return ReadLocalizedText("DisplayTitle");
            }
            set
            {
                WriteText("DisplayTitle", value);
            }
        }

        public string DisplayInfo
        {
            get
            {
                return ReadLocalizedText("DisplayInfo");
            }
            set
            {
                WriteText("DisplayInfo", value);
            }
        }

        public string Interface
        {
            get
            {
                return ReadText("Interface");
            }
            set
            {
                WriteText("Interface", value);
            }
        }

        public bool IsLocked
        {
            get
            {
                return ReadBooleanText("IsLocked", false);
            }
            set
            {
                WriteBooleanText("IsLocked", value);
            }
        }

        /// <summary>
        /// An entry whose folder name starts with "_" is generic. GetAllNewDevices and
        /// UpdateCounter skip it, and InstantiateDevice locks it instead of deleting it, so it
        /// stays in the queue and can be instantiated again even while locked.
        /// </summary>
        public bool IsGenericDevice
        {
            get
            {
                return EntryName.StartsWith("_");
            }
        }

        public string ZeroConfigType
        {
            get
            {
                return ReadText("ZeroConfigType");
            }
            set
            {
                WriteText("ZeroConfigType", value);
            }
        }

        public string DeviceIdString
        {
            get
            {
                return ReadText("DeviceIdString");
            }
            set
            {
                WriteText("DeviceIdString", value);
            }
        }

        /// <summary>
        /// Bildname an Relativen Pfad.
        /// </summary>
        public string DisplayPictureDesc
        {
            get
            {
                // Stored under the attribute name DisplayPicture. When set, InstantiateDevice uses
                // it as the file name (plus .jpg) for the picture copied into the new node's
                // $DocsAndTools folder.
                return ReadText("DisplayPicture");
            }
            set
            {
                WriteText("DisplayPicture", value);
            }
        }

        /// <summary>
        /// Bildname mit Pfad für die FullPath.
        /// </summary>
        public string DisplayPictureFullPath
        {
            get
            {
                return Path.Combine(HouseBasePath, DisplayPictureFileName);
            }
        }

        /// <summary>
        /// Bildname vom  Bild.
        /// </summary>
        public string DisplayPictureFileName
        {
            get
            {
                return "DisplayPicture.jpg";
            }
        }
        /// <summary>
        /// Bildname mit Pfad für die FullPath.
        /// </summary>
        public string DisplayThumbnailFullPath
        {
            get
            {
                return Path.Combine(HouseBasePath, DisplaythumbnailFileName);
            }
        }

        /// <summary>
        /// Bildname vom thumbnail.
        /// </summary>
        public string DisplaythumbnailFileName
        {
            get
            {
                return "DisplayThumbnail.jpg";
            }
        }

        public bool IsHidden
        {
            get
            {
                return ReadBooleanText("IsHidden", false);
            }
            set
            {
                WriteBooleanText("IsHidden", value);
            }
        }
        /// <summary>
        /// Parameters subfolder of this entry; InstantiateDevice copies every *.txt file found here
        /// into the created node, overwriting files of the same name.
        /// </summary>
        public string ParametersPath
        {
            get
            {
                return Path.Combine(HouseBasePath, "Parameters");
            }
        }

        public void ClearParameters()
        {
            // Deletes the folder with all its contents and recreates it, so parameters set
            // afterwards start from an empty folder.
            if (Directory.Exists(ParametersPath))
                IOAccess.DirectoryDelete(ParametersPath, true);
            IOAccess.DirectoryCreate(ParametersPath);
        }

        public void SetParameter(string paramName, string value)
        {
            // Each call opens a fresh node on the Parameters folder; nothing is cached between
            // SetParameter and GetParameter.
            HBNode paramStore = new HBNode(ParametersPath);
            paramStore.WriteText(paramName, value);
        }

        public string GetParameter(string paramName)
        {
            HBNode paramStore = new HBNode(ParametersPath);
            return paramStore.ReadText(paramName);
        }

        /// <summary>
        /// With days == 0, the method asks whether any counted entry is waiting. If the counter is
        /// zero, or days is positive, the answer falls back to whether the last insert lies within
        /// that many days: days 1.5 with an insert 20 hours ago gives true. A missing queue folder
        /// means no new devices.
        /// </summary>
        public static bool HasNewDevices(float days = 0)
        {
            if (!Directory.Exists(NewDeviceQueuePath))
                return false;

            if (days == 0 && ZeroConfigCounter > 0)
                return true;

            return ZeroConfigLastInsert.AddDays(days) > DateTime.Now;

        }

        static void UpdateCounter()
        {
            // Recounting is skipped while Counter.txt in the ZeroConfig folder was written within
            // the last five minutes. File.GetLastWriteTime reports a year-1601 time for a missing
            // file, so a missing file always leads to a recount.
            if (File.GetLastWriteTime(Path.Combine(ZeroConfigPath, "Counter.txt")).AddMinutes(5) > DateTime.Now)
            {
                return;
            }
            int sum = 0;
            foreach (var dir in Directory.GetDirectories(NewDeviceQueuePath))
            {
                HBZeroConfigNewDevice node = new HBZeroConfigNewDevice(dir);
                string name = Path.GetFileName(dir);
                // Only visible, complete entries count; the checks skip generic "_" folders,
                // entries missing ZeroConfigType, DeviceIdString or Interface, and locked or
                // hidden entries.
                if (name == null || name.StartsWith("_"))
                {
                    continue;
                }

                if (string.IsNullOrEmpty(node.ZeroConfigType) || string.IsNullOrEmpty(node.DeviceIdString) ||
                    string.IsNullOrEmpty(node.Interface))
                {
                    continue;
                }

                if (node.IsLocked || node.IsHidden)
                {
                    continue;
                }

                sum++;
            }
            // Storing the sum goes through the setter only, so no further recount is triggered.
            ZeroConfigCounter = sum;
        }

        public override void Delete()
        {
            // Hidden entries were never counted, so only visible ones lower the counter before the
            // folder is removed.
            if (!this.IsHidden)
                ZeroConfigCounter--;
            base.Delete();
        }

        public static IList<HBZeroConfigNewDevice> GetAllNewDevices(string interfaceName, bool includingLockedAndHidden = false)
        {
            List<HBZeroConfigNewDevice> newDevices = new List<HBZeroConfigNewDevice>();
            foreach (HBZeroConfigNewDevice device in GetAllNewDevices(includingLockedAndHidden))
            {
                // Interface names are compared ignoring case under the current culture; the full
                // list comes from GetAllNewDevices with the same locked/hidden flag.
                if (String.Equals(device.Interface, interfaceName, StringComparison.CurrentCultureIgnoreCase))
                    newDevices.Add(device);
            }
            return newDevices;
        }

        public static void DeleteCorruptAndNonExistingDevices()
        {
                // Covers locked and hidden entries too, though GetAllNewDevices never returns
                // generic "_" folders. An entry is removed when its type, id or interface is
                // empty, or when no folder for its interface exists under Interface. A failing
                // delete is ignored so the remaining entries are still checked.
                foreach (HBZeroConfigNewDevice newDevice in GetAllNewDevices(true))
                {
                    // Leere oder ungünstige Devices löschen
                    if (string.IsNullOrEmpty(newDevice.ZeroConfigType) || string.IsNullOrEmpty(newDevice.DeviceIdString) ||
                        string.IsNullOrEmpty(newDevice.Interface) || !(new HBInterface(Path.Combine(GlobalParameters.HouseBaseRoot, "Interface", newDevice.Interface))).Exists())
                    {
                        try
                        {
                            newDevice.Delete();
                        }
                        catch (Exception)
                        {
                        }
                    }
                }

        }


        public static IList<HBZeroConfigNewDevice> GetAllNewDevices(bool includingLockedAndHidden = false)
        {
            List<HBZeroConfigNewDevice> newDevices = new List<HBZeroConfigNewDevice>();

            string path = NewDeviceQueuePath;

            // The queue folder is created if missing, so first use yields an empty list rather
            // than an exception.
            if (!Directory.Exists(path)) IOAccess.DirectoryCreate(path);
            string[] directories = Directory.GetDirectories(path);

            try
            {
                // StrCmpLogicalW orders embedded numbers numerically, so "Bus_2" comes before
                // "Bus_10". If the native call cannot be made, the exception lands here and the
                // whole array is sorted again with the default string comparison.
                Array.Sort(directories, new IntelligentComparer());
            }
            catch
            {   
                Array.Sort(directories);
            }

            foreach (var dir in directories)
            {
                HBZeroConfigNewDevice node = new HBZeroConfigNewDevice(dir);
                string name = Path.GetFileName(dir);
                if (name == null || name.StartsWith("_"))
                {
                    continue;
                }

                // Generic "_" folders are always skipped; locked and hidden entries are included
                // only when requested.
                if (includingLockedAndHidden || !node.IsLocked && !node.IsHidden)
                    newDevices.Add(node);
            }

            return newDevices;

        }

        /// <summary>
        /// Makes two passes over the template folders. The first checks any ZeroConfigType.txt
        /// holding a ';'-separated list of types, each trimmed and compared case-insensitively, so
        /// "DimA; DimB" matches "dimb". Only if no folder matches there is Type.txt compared as a
        /// single value. Returns null when neither pass matches.
        /// </summary>
        public static string LocateTemplate(string zeroConfigType)
        {
            foreach (string templatePath in Directory.GetDirectories(GlobalParameters.TemplatesRoot))
            {
                if (!File.Exists(Path.Combine(templatePath, "ZeroConfigType.txt")))
                    continue;

                string[] types = File.ReadAllText(Path.Combine(templatePath, "ZeroConfigType.txt")).Split(';');
                foreach (string type in types)
                {
                    if (String.Equals(type.Trim(), zeroConfigType.Trim(), StringComparison.InvariantCultureIgnoreCase))
                    {
                        return templatePath;
                    }
                }
            }
            foreach (string templatePath in Directory.GetDirectories(GlobalParameters.TemplatesRoot))
            {
                if (!File.Exists(Path.Combine(templatePath, "Type.txt")))
                    continue;

                string type = File.ReadAllText(Path.Combine(templatePath, "Type.txt"));
                if (String.Equals(type.Trim(), zeroConfigType.Trim(), StringComparison.InvariantCultureIgnoreCase))
                    return templatePath;
            }
            return null;
        }

        public HBNode InstantiateDevice(string desc, string entryName = null)
        {
            // A locked regular entry cannot be instantiated; a generic entry is locked here but
            // never rejected for being locked.
            if (!IsGenericDevice && IsLocked)
                throw new Exception("Gerät ist momentan gesperrt.");

            HBNode node;
            string hbPath = null;
            if (IsGenericDevice)
                IsLocked = true;

            string templatePath = LocateTemplate(ZeroConfigType);
            if (string.IsNullOrEmpty(templatePath))
                throw new Exception("Es konnte kein entsprechendes Template für ZeroConfigType '" + ZeroConfigType + "' gefunden werden.");

            string templateName = Path.GetFileName(templatePath);
            // The template folder name needs at least two dot-separated segments: the first names
            // the top folder under HouseBaseRoot and the second the category. For example,
            // template "Base.Dimmer" targets <HouseBaseRoot>/Base/Dimmer. Fewer segments throw
            // IndexOutOfRangeException.
            string[] tempSegments = templateName.Split(new [] { '.' });

            string catPrefix = tempSegments[0];
            string destCategoryName = tempSegments[1];

            if (string.IsNullOrEmpty(entryName))
                entryName = desc;
            // Without an entryName, the description doubles as the new entry's name.
            hbPath = CreateNonExistingFullPath(Path.Combine(GlobalParameters.HouseBaseRoot, catPrefix, destCategoryName), entryName, false);

            try
            {
                node = InstantiateFromTemplate(templatePath, hbPath, desc);
                node.WriteText("Interface", Interface);

                // Parameters gathered in the queue entry are copied into the new node, replacing
                // any template files of the same name.
                foreach (var fromNode in Directory.GetFiles(ParametersPath, "*.txt"))
                    IOAccess.FileCopy(fromNode, Path.Combine(node.HouseBasePath, Path.GetFileName(fromNode)), true);

                HBNode docsAndTools = new HBNode(Path.Combine(node.HouseBasePath, "$DocsAndTools"));
                docsAndTools.MakePath();

                // The queue entry's picture goes to the new node's $DocsAndTools folder, renamed
                // to DisplayPictureDesc plus .jpg when that is set.
                if (File.Exists(DisplayPictureFullPath))
                {
                    string dst = Path.Combine(docsAndTools.HouseBasePath, DisplayPictureFileName);
                    if (!string.IsNullOrEmpty(DisplayPictureDesc))
                        dst = Path.Combine(docsAndTools.HouseBasePath, DisplayPictureDesc + Path.GetExtension(DisplayPictureFileName));

                    IOAccess.FileCopy(DisplayPictureFullPath, dst, true);
                }


                // Wenn nicht generisch, Eintrag aus ZeroConfigQueue löschen
                if (!IsGenericDevice)
                    IOAccess.DirectoryDelete(HouseBasePath, true);
                if(!IsHidden)
                    ZeroConfigCounter--;
            }
            catch (Exception)
            {
                // On any failure the partly created target folder is removed, errors from that
                // delete are ignored, the entry is unlocked and the original exception is
                // rethrown.
                try
                {
                    if (hbPath != null)
                        if (Directory.Exists(hbPath))
                            IOAccess.DirectoryDelete(hbPath, true);
                }
                catch
                {
                }
                IsLocked = false;
                throw;
            }
            return node;
        }

        public HouseBaseType HouseBaseType
        {
            get
            {
                string templatePath = LocateTemplate(ZeroConfigType);
                if (string.IsNullOrEmpty(templatePath))
                    throw new Exception("Es konnte kein entsprechendes Template für ZeroConfigType '" + ZeroConfigType + "' gefunden werden.");

                string templateName = Path.GetFileName(templatePath);
                string[] tempSegments = templateName.Split(new [] { '.' });

                string catPrefix = tempSegments[0];
                string destCategoryName = tempSegments[1];

                // Maps the category segment of the template folder name to a HouseBaseType. Plural
                // folder names such as Directors, Detectors and Indicators map to the singular
                // members, and any other name yields Unknown. A missing template throws.
                switch (destCategoryName)
                {
                    case "Relais": return HouseBaseType.Relais;
                    case "Dimmer": return HouseBaseType.Dimmer;
                    case "Directors": return HouseBaseType.Director;
                    case "Shutter": return HouseBaseType.Shutter;
                    case "Switch": return HouseBaseType.Switch;
                    case "Detectors": return HouseBaseType.Detector;
                    case "Alarm": return HouseBaseType.Alarm;
                    case "Meteo": return HouseBaseType.Meteo;
                    case "Indicators": return HouseBaseType.Indicator;
                }

                return HouseBaseType.Unknown;
            }
        }

        /// <summary>
        /// Compares two strings using the intelligent comparer from the Shell.
        /// </summary>
        private class IntelligentComparer : IComparer<string>
        {
            /// <summary>
            /// Wraps StrCmpLogicalW from the Windows shell library, which compares digit runs by
            /// numeric value and ignores case. Where that library cannot be loaded the call throws
            /// and GetAllNewDevices falls back to a plain sort.
            /// </summary>
            [DllImport("shlwapi.dll", CharSet = CharSet.Unicode)]
            private static extern int StrCmpLogicalW(string x, string y);

            public int Compare(string x, string y)
            {
                return StrCmpLogicalW(x, y);
            }
        }
    }
}
