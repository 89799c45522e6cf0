/*
 * Exposes one ready-to-assign device as an HBNode whose values are named text entries, read and
 * written through the inherited ReadText/WriteText family. Display texts are stored as JSON of
 * DisplayStringWithResourcesData, with an empty entry standing for null, and DisplayCanIdentify is
 * stored as plain JSON. Free-form parameters live in a separate node over the Parameters subfolder
 * of the device's path: ClearParameters empties it, and the typed getters parse its entries on
 * demand. MakeDeviceId builds the identifier string from address, type and channel.
 */
using HouseBaseData.Enum;
using HouseBaseData.Interface;
using Newtonsoft.Json;
using System;
using System.IO;
using System.IO.Compression;

namespace HouseBaseData.Controls.ReadyToAssign
{
    public class HBReadyToAssignDevice : HBNode, IHBReadyToAssignDevice
    {
        public HBReadyToAssignDevice(String houseBasePath) : base(houseBasePath)
        {
        }

        public HBReadyToAssignDevice(HBNode node) : base(node)
        {
        }

        public DisplayStringWithResourcesData DisplayTitle
        {
            // Blank or unparseable stored JSON yields null, because DeserializeObject catches
            // parse errors. The setter writes an empty string for null, so the two round-trip.
            get { return DisplayStringWithResourcesData.DeserializeObject(ReadLocalizedText("DisplayTitle", "")); }
            set { WriteText("DisplayTitle", value == null ? "" : value.SerializeObject(), false); }
        }

        public DisplayStringWithResourcesData DisplayDescription
        {
            get
            {
                DisplayStringWithResourcesData dspObject = DisplayStringWithResourcesData.DeserializeObject(ReadLocalizedText("DisplayDescription", ""));
                // With nothing usable stored, a fallback object whose Message is DeviceType is
                // returned. So this getter never returns null, and GetString on the fallback
                // returns the device type whenever that is not blank.
                if (dspObject == null)
                {
                    dspObject = new DisplayStringWithResourcesData()
                    {
                        Message = DeviceType
                    };
                }

                return dspObject;
            }
            set { WriteText("DisplayDescription", value == null ? "" : value.SerializeObject(), false); }
        }

        public DisplayStringWithResourcesData DisplayInfo1
        {
            get { return DisplayStringWithResourcesData.DeserializeObject(ReadLocalizedText("DisplayInfo1", "")); }
            set { WriteText("DisplayInfo1", value == null ? "" : value.SerializeObject(), false); }
        }

        public DisplayStringWithResourcesData DisplayInfo2
        {
            get { return DisplayStringWithResourcesData.DeserializeObject(ReadLocalizedText("DisplayInfo2", "")); }
            set { WriteText("DisplayInfo2", value == null ? "" : value.SerializeObject(), false); }
        }

        public string Info
        {
            get { return ReadLocalizedText("Info", ""); }
            set { WriteText("Info", value, false); }
        }

        public DateTime FirstSeen
        {
            // The getter parses the stored text with the pattern dd.MM.yyyy HH:mm:ss and passes
            // DateTime.MinValue as its default. WriteDateTimeText decides the written form.
            get { return ReadDateTimeText("FirstSeen", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("FirstSeen", value, false); }
        }

        public HouseBaseType TypeInHouseBase
        {
            get
            {
                try
                {
                    String typeString = ReadText("TypeInHouseBase", "", false);
                    HouseBaseType typeInHouseBase = HouseBaseType.None;
                    // Enum.IsDefined accepts only an exact, case-sensitive member name, so an
                    // empty or differently cased entry gives None rather than an exception.
                    // Unknown is returned only if reading or parsing throws.
                    if (System.Enum.IsDefined(typeof(HouseBaseType), typeString))
                      typeInHouseBase = (HouseBaseType)System.Enum.Parse(typeof(HouseBaseType), ReadText("TypeInHouseBase", "", false));

                    return typeInHouseBase;
                }
                catch (Exception)
                {
                    return HouseBaseType.Unknown;
                }
            }
            set { WriteText("TypeInHouseBase", value.ToString(), false); }
        }

        public String ImageType
        {
            get { return ReadText("ImageType", "", false); }
            set { WriteText("ImageType", value, false); }
        }

        public String SmartIconType
        {
            get { return ReadText("SmartIconType", "", false); }
            set { WriteText("SmartIconType", value, false); }
        }

        public String Interface
        {
            get { return ReadText("Interface", "", false); }
            set { WriteText("Interface", value, false); }
        }

        public String DeviceAddress
        {
            get { return ReadText("DeviceAddress", "", false); }
            set { WriteText("DeviceAddress", value, false); }
        }

        public String Address
        {
            get { return ReadText("Address", "", false); }
            set { WriteText("Address", value, false); }
        }

        public int Channel
        {
            get { return ReadIntegerText("Channel", 0); }
            set { WriteText("Channel", value.ToString(), false); }
        }

        public String InterfaceType
        {
            get { return ReadText("InterfaceType", "", false); }
            set { WriteText("InterfaceType", value, false); }
        }

        public String DeviceType
        {
            get { return ReadText("DeviceType", "", false); }
            set { WriteText("DeviceType", value, false); }
        }

        public String DeviceId
        {
            get { return ReadText("DeviceId", "", false); }
            set { WriteText("DeviceId", value, false); }
        }

        /// <summary>
        /// Joins the parts with underscores, e.g. address "A7", HouseBaseType.None and channel 3
        /// give "A7_None_3".
        /// </summary>
        public static String MakeDeviceId(String address, HouseBaseType houseBaseType, int channel)
        {
            return address + "_" + houseBaseType.ToString() + "_" + channel.ToString();
        }

        public bool IsHiddenByUser
        {
            get { return ReadBooleanText("IsHiddenByUser", false); }
            set { WriteBooleanText("IsHiddenByUser", value); }
        }

        public bool IsHiddenBySystem
        {
            get { return ReadBooleanText("IsHiddenBySystem", false); }
            set { WriteBooleanText("IsHiddenBySystem", value); }
        }

        public DisplayCanIdentifyData DisplayCanIdentify
        {
            // Deserialized directly by JsonConvert with no catch, so stored text that is not valid
            // JSON makes the getter throw instead of returning null.
            get { return JsonConvert.DeserializeObject<DisplayCanIdentifyData>(ReadText("DisplayCanIdentify", "", false)); }
            // Members at their default values, such as null, false or 0, are left out of the
            // stored JSON.
            set { WriteText("DisplayCanIdentify", JsonConvert.SerializeObject(value,
                new JsonSerializerSettings
                {
                    DefaultValueHandling = DefaultValueHandling.Ignore
                }), false); }
        }

        public String ParametersPath => Path.Combine(HouseBasePath, "Parameters");

        public void ClearParameters()
        {
            // Deleting recursively and then recreating leaves an empty Parameters folder whether
            // or not one existed before, so SetParameter can write into it afterwards.
            if (Directory.Exists(ParametersPath))
              IOAccess.DirectoryDelete(ParametersPath, true);
            IOAccess.DirectoryCreate(ParametersPath);
        }

        public void SetParameter(String paramName, String value)
        {
            // A fresh HBNode over the Parameters folder is built on each call, and each parameter
            // is one named text entry in it.
            HBNode paramNode = new HBNode(ParametersPath);
            paramNode.WriteText(paramName, value, false);
        }

        public String GetParameter(String paramName)
        {
            HBNode paramNode = new HBNode(ParametersPath);
            return paramNode.ReadText(paramName, "", false);
        }

        public int? GetParameterAsInt(String paramName)
        {
            int value;
            // Returns null when the entry is empty, non-numeric or outside the Int32 range, e.g.
            // "250" gives 250, but "2.5" or "" give null.
            if (Int32.TryParse(GetParameter(paramName), out value))
            {
                return value;
            }

            return null;
        }

        public ulong? GetParameterAsUlong(String paramName)
        {
            ulong value;
            // Works like GetParameterAsInt but for UInt64, so a negative value such as "-1" also
            // gives null.
            if (UInt64.TryParse(GetParameter(paramName), out value))
            {
                return value;
            }

            return null;
        }
    }
}
