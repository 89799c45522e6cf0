/*
 * Maps a shutter entry of the house-base store to typed properties and keeps the force and display
 * rules built on them. Setting a commanded position also writes a display value that VisiHeight
 * and VisiLamPos return for one minute before falling back to the actual positions. Force requests
 * are stored as concatenated bracketed keys in the ForceUp and ForceDown entries, and the force
 * methods add, remove and list them. ShutterType infers and stores a type on first read, and
 * SetDefaultValues applies per-type presets.
 */
using HouseBaseData.Actors.Shutter;
using HouseBaseData.Enum;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace HouseBaseData.Actors
{
    public class HBShutter : HBActor
    {
        /// <summary>
        /// Cached on first access of Weather and reused for the life of this instance.
        /// </summary>
        private HBWeather _hbWeather;

        public HBShutter(string houseBasePath)
            : base(houseBasePath)
        {

        }

        /// <summary>
        /// A null root falls back to HBNode.HouseBaseRoot; both routes end in the string overload.
        /// </summary>
        public static List<HBShutter> FindAll(HBRoot hbRoot = null)
        {
            if (hbRoot == null)
                return FindAll(HBNode.HouseBaseRoot);
            else
                return FindAll(hbRoot.HouseBasePath);
        }

        public static List<HBShutter> FindAll(string houseBaseRoot)
        {
            // Every child of the Shutter type node under the given root becomes a new HBShutter
            // built from its path; nothing is cached between calls.
            return HBDevice.GetNode(HouseBaseType.Shutter, houseBaseRoot).SubNodes.
                Select(subNode => new HBShutter(subNode.HouseBasePath)).ToList();
        }

        public static HBShutter FindByName(string shutterName)
        {
            return FindByName(shutterName, HBNode.HouseBaseRoot);
        }

        public static HBShutter FindByName(string shutterName, string houseBaseRoot)
        {
            // Enumerates all shutters under the root and returns the first whose entry name
            // matches, ignoring case under the current culture, or null when none does.
            return FindAll(houseBaseRoot).FirstOrDefault(o => o.EntryName.Equals(shutterName, StringComparison.CurrentCultureIgnoreCase));
        }

        public int ProcHeight
        {
            get
            {
                // Returns -1 when no ProcHeight entry exists, so an unset target can be told apart
                // from position 0.
                return ReadIntegerText("ProcHeight", -1);
            }
            set
            {
                WriteText("ProcHeight", value.ToString() ?? "");
                // Also drives the display value. A value of 0 or more is written to VisiHeight, -1
                // deletes it so VisiHeight falls back to ActHeight, and any other negative value
                // leaves VisiHeight untouched. For example, ProcHeight = 40 stores 40 in both
                // entries, and VisiHeight returns 40 for the next minute.
                VisiHeight = value;
            }
        }

        public int ProcLamPos
        {
            get
            {
                return ReadIntegerText("ProcLamPos", -1);
            }
            set
            {
                WriteText("ProcLamPos", value.ToString() ?? "");
                // Mirrors ProcHeight: the target lamella position is copied to VisiLamPos under
                // the same rules for 0 or more and for -1.
                VisiLamPos = value;
            }
        }
        public int ActHeight
        {
            get
            {
                return ReadIntegerText("ActHeight", 0);
            }
            set
            {
                WriteText("ActHeight", value.ToString() ?? "");
            }
        }

        public int ActLamPos
        {
            get
            {
                return ReadIntegerText("ActLamPos", 0);
            }
            set
            {
                WriteText("ActLamPos", value.ToString() ?? "");
            }
        }

        public float TimeToHeightDn
        {
            get
            {
                // Travel times are stored as float text; 60 is used for either direction of height
                // when no entry exists.
                return ReadFloatText("TimeToHeightDn", 60.0f);
            }
            set
            {
                WriteText("TimeToHeightDn", value.ToString() ?? "");
            }
        }

        public float TimeToHeightUp
        {
            get
            {
                return ReadFloatText("TimeToHeightUp", 60.0f);
            }
            set
            {
                WriteText("TimeToHeightUp", value.ToString() ?? "");
            }
        }
        public float TimeToLamPosDn
        {
            get
            {
                // Missing lamella times default to 1.1, so a shutter with no stored times counts
                // as having lamellas when ShutterType infers a type.
                return ReadFloatText("TimeToLamPosDn", 1.1f);
            }
            set
            {
                WriteText("TimeToLamPosDn", value.ToString() ?? "");
            }
        }
        public float TimeToLamPosUp
        {
            get
            {
                return ReadFloatText("TimeToLamPosUp", 1.1f);
            }
            set
            {
                WriteText("TimeToLamPosUp", value.ToString() ?? "");
            }
        }

        public int VisiHeight
        {
            get
            {
                // The display value counts only for one minute after it was written; its age is
                // taken from the last write time of the file VisiHeight.txt in the node's
                // directory.
                if (ExistsText("VisiHeight"))
                {
                    var lastUpdate = File.GetLastWriteTime(Path.Combine(this.HouseBasePath, "VisiHeight.txt"));
                    // An entry written 30 seconds ago is returned. One written 90 seconds ago is
                    // deleted here, and the actual height is returned below instead.
                    if (DateTime.Now.Subtract(lastUpdate).TotalMinutes >= 1.0)
                    {
                        // delete older than one minute
                        DeleteText("VisiHeight");
                    }
                    else
                    {
                        return ReadIntegerText("VisiHeight", 0);
                    }
                }
                // Reached when no fresh display value exists, so the display follows the actual
                // height.
                return ReadIntegerText("ActHeight", 0);
            }
            set
            {
                // Values below -1 are ignored, so only -1 clears the display value.
                if (value >= 0)
                {
                    WriteText("VisiHeight", value.ToString() ?? "");
                }
                else if (value == -1)
                {
                    DeleteText("VisiHeight");
                }
            }
        }

        public int VisiLamPos
        {
            get
            {
                // Same one-minute rule as VisiHeight, using the last write time of VisiLamPos.txt
                // and falling back to ActLamPos.
                if (ExistsText("VisiLamPos"))
                {
                    var lastUpdate = File.GetLastWriteTime(Path.Combine(this.HouseBasePath, "VisiLamPos.txt"));
                    if (DateTime.Now.Subtract(lastUpdate).TotalMinutes >= 1.0)
                    {
                        // delete older than one minute
                        DeleteText("VisiLamPos");
                    }
                    else
                    {
                        return ReadIntegerText("VisiLamPos", 0);
                    }
                }
                return ReadIntegerText("ActLamPos", 0);
            }
            set
            {
                if (value >= 0)
                {
                    WriteText("VisiLamPos", value.ToString() ?? "");
                }
                else if (value == -1)
                {
                    DeleteText("VisiLamPos");
                }
            }
        }

        public bool AttendSim
        {
            get { return ReadBooleanText("AttendSim", false); }
            // Booleans here are written with bool.ToString, so the stored text is True or False.
            set { WriteText("AttendSim", value.ToString()); }
        }

        public bool HeightDisabled
        {
            get { return ReadBooleanText("HeightDisabled", false); }
            set { WriteText("HeightDisabled", value.ToString()); }
        }

        public bool LamPosDisabled
        {
            get { return ReadBooleanText("LamPosDisabled", false); }
            set { WriteText("LamPosDisabled", value.ToString()); }
        }

        public bool LamPosManual
        {
            get { return ReadBooleanText("LamPosManual", false); }
            set { WriteText("LamPosManual", value.ToString()); }
        }
        public bool LamPos180
        {
            get { return ReadBooleanText("LamPos180", false); }
            set { WriteText("LamPos180", value.ToString()); }
        }
        public bool LamPosDownTilt
        {
            get { return ReadBooleanText("LamPosDownTilt", false); }
            set { WriteText("LamPosDownTilt", value.ToString()); }
        }

        public bool ClosePopUpOnUpStopDown
        {
            get { return ReadBooleanText("ClosePopUpOnUpStopDown", false); }
            set { WriteText("ClosePopUpOnUpStopDown", value.ToString()); }
        }


        public bool IsForceUpOrDown
        {
            // True when either force entry holds any non-blank text, whatever keys it contains.
            get { return this.IsForceUp || this.IsForceDown; }
        }

        public bool IsForceUp
        {
            get { return (this.ReadText("ForceUp", string.Empty)).Trim() != string.Empty; }
        }

        public bool IsForceDown
        {
            get { return this.ReadText("ForceDown", string.Empty).Trim() != string.Empty; }
        }

        public List<string> GetForcedList()
        {
            List<string> ret = new List<string>();
            try
            {
                // Non-greedy capture of the text inside each pair of brackets, so "[WIND][RAIN]"
                // yields WIND and RAIN as separate matches.
                const string pattern = @"\[(.*?)\]";
                MatchCollection mc = Regex.Matches(this.ReadText("ForceUp", string.Empty), pattern);
                // Each up key becomes an entry of the form 'Zwangs-Auf|KEY'. All up keys are
                // listed before the down keys, which carry 'Zwangs-Ab|'.
                foreach (Match m in mc) ret.Add("Zwangs-Auf|" + m.Groups[1]?.ToString());
                mc = Regex.Matches(this.ReadText("ForceDown", string.Empty), pattern);
                foreach (Match m in mc) ret.Add("Zwangs-Ab|" + m.Groups[1]?.ToString());
            }
            catch
            {
                // Any exception during reading or matching yields an empty list rather than a
                // partial one.
                ret = new List<string>();
            }
            return ret;
        }

        public void AddForceUp(string key)
        {
            // Blank or null keys are ignored, so no empty brackets are ever stored.
            if (string.IsNullOrWhiteSpace(key)) return;

            // Keys are upper-cased and bracketed, so adding "wind" to a stored "[RAIN]" yields
            // "[RAIN][WIND]"; a key already present is not added twice.
            var k = "[" + key.ToUpper() + "]";
            var l = this.ReadText("ForceUp", string.Empty);
            if (l.Contains(k)) return;
            l += k;
            this.WriteText("ForceUp", l);
        }

        public void AddForceDown(string key)
        {
            if (string.IsNullOrWhiteSpace(key)) return;

            var k = "[" + key.ToUpper() + "]";
            var l = this.ReadText("ForceDown", string.Empty);
            if (l.Contains(k)) return;
            l += k;
            this.WriteText("ForceDown", l);
        }

        public void RemoveForce(string key = "*")
        {
            // The default "*" clears both force entries completely; a specific key is removed from
            // each list where present.
            RemoveForceUp(key);
            RemoveForceDown(key);
        }

        public void RemoveForceUp(string key = "*")
        {
            // are there any keys to remove
            if (string.IsNullOrWhiteSpace(key) || key == "*")
            {
                // A blank key or "*" empties the whole ForceUp entry, which makes IsForceUp false.
                this.WriteText("ForceUp", "");
                return;

            }
            // Keys are matched in upper case, so removing "wind" takes out "[WIND]". Replace
            // removes every occurrence, and the entry is written back even when nothing changed.
            var k = "[" + key.ToUpper() + "]";
            var l = this.ReadText("ForceUp", string.Empty);
            if (l.Contains(k))
                l = l.Replace(k, "");
            this.WriteText("ForceUp", l);
        }

        public void RemoveForceDown(string key = "*")
        {
            // are there any keys to remove
            if (string.IsNullOrWhiteSpace(key) || key == "*")
            {
                this.WriteText("ForceDown", "");
                return;

            }
            // Same steps as RemoveForceUp, applied to the ForceDown entry.
            var k = "[" + key.ToUpper() + "]";
            var l = this.ReadText("ForceDown", string.Empty);
            if (l.Contains(k))
                l = l.Replace(k, "");
            this.WriteText("ForceDown", l);
        }


        public string Direction
        {
            // The direction fields return "--" when no entry is stored.
            get { return ReadText("Direction", "--"); }
            set { WriteText("Direction", value); }
        }

        public string ActDirection
        {
            get { return ReadText("ActDirection", "--"); }
            set { WriteText("ActDirection", value); }
        }
        
        public string LastDirection
        {
            get { return ReadText("LastDirection", "--"); }
            set { WriteText("LastDirection", value); }
        }

        public string Prg_Height
        {
            get { return ReadText("Prg_Height", string.Empty); }
            set { WriteText("Prg_Height", value); }
        }

        public string Prg_LamPos
        {
            get { return ReadText("Prg_LamPos", string.Empty); }
            set { WriteText("Prg_LamPos", value); }
        }

        public string Prg_SingleClick
        {
            get { return ReadText("Prg_SingleClick", string.Empty); }
            set { WriteText("Prg_SingleClick", value); }
        }
        public bool UseSingleClickDefault
        {
            get { return ReadBooleanText("UseSingleClickDefault", false); }
            set { WriteText("UseSingleClickDefault", value.ToString()); }
        }

        public enum ShutterTypeEnum
        {
            None = 0,
            Shutter = 1,
            Awning = 2,
            Windows = 3,
            RollerBlind = 4,
            SkyLight = 5,
            ProjectorScreen = 6,
            NONE = 7
        }

        public ShutterTypeEnum ShutterType
        {
            get
            {
                // A missing or blank entry triggers inference below; any stored text is parsed
                // case-insensitively.
                var type = ReadText("ShutterType", "");
                var result = ShutterTypeEnum.Shutter;
                if (string.IsNullOrWhiteSpace(type))
                {
                    // no type set - calculate it
                    if (this.TimeToLamPosDn == 0 && this.TimeToLamPosUp == 0)
                    {
                        // Both lamella times equal to zero, as the non-lamella presets in
                        // SetDefaultValues set them, mean an awning. Anything else gives None, so
                        // a node with no stored times (defaults 1.1) becomes None.
                        result = ShutterTypeEnum.Awning;
                    }
                    else
                    {
                        result = ShutterTypeEnum.None;
                    }

                    // The inferred type is written back, so later reads parse the stored value
                    // instead of inferring again.
                    ShutterType = result;
                }
                else
                {
                    // Text that parses neither as a member name nor as a number falls back to
                    // Shutter.
                    if (!System.Enum.TryParse(type, true, out result)) result = ShutterTypeEnum.Shutter;
                }
                return result;
            }
            set
            {
                WriteText("ShutterType", value.ToString());
            }
        }

        /// <summary>
        /// Writes each preset value as its own entry. The type itself is not stored here, so
        /// ShutterType has to be set separately.
        /// </summary>
        public void SetDefaultValues(ShutterTypeEnum shutterType)
        {
            switch (shutterType)
            {
                case ShutterTypeEnum.Shutter:
                    HeightDisabled = false;
                    LamPosDisabled = false;
                    LamPosDownTilt = true;
                    TimeToHeightUp = 50;
                    TimeToHeightDn = 50;
                    TimeToLamPosUp = 1.1f;
                    TimeToLamPosDn = 1.1f;
                    SmartIconType = "shutter";
                    break;
                // Awning, Windows, RollerBlind and SkyLight share the same flags, 60-second height
                // times and zero lamella times, and differ only in icon type.
                case ShutterTypeEnum.Awning:
                    HeightDisabled = false;
                    LamPosDisabled = true;
                    LamPosDownTilt = false;
                    TimeToHeightUp = 60;
                    TimeToHeightDn = 60;
                    TimeToLamPosUp = 0;
                    TimeToLamPosDn = 0;
                    SmartIconType = "shuttermarquee";
                    break;
                case ShutterTypeEnum.Windows:
                    HeightDisabled = false;
                    LamPosDisabled = true;
                    LamPosDownTilt = false;
                    TimeToHeightUp = 60;
                    TimeToHeightDn = 60;
                    TimeToLamPosUp = 0;
                    TimeToLamPosDn = 0;
                    SmartIconType = "shutterwindow";
                    break;
                case ShutterTypeEnum.RollerBlind:
                    HeightDisabled = false;
                    LamPosDisabled = true;
                    LamPosDownTilt = false;
                    TimeToHeightUp = 60;
                    TimeToHeightDn = 60;
                    TimeToLamPosUp = 0;
                    TimeToLamPosDn = 0;
                    SmartIconType = "shuttermarqueevertical";
                    break;
                case ShutterTypeEnum.SkyLight:
                    HeightDisabled = false;
                    LamPosDisabled = true;
                    LamPosDownTilt = false;
                    TimeToHeightUp = 60;
                    TimeToHeightDn = 60;
                    TimeToLamPosUp = 0;
                    TimeToLamPosDn = 0;
                    SmartIconType = "shutterdormer";
                    break;
                case ShutterTypeEnum.ProjectorScreen:
                    // Only this preset also disables height.
                    HeightDisabled = true;
                    LamPosDisabled = true;
                    LamPosDownTilt = false;
                    TimeToHeightUp = 60;
                    TimeToHeightDn = 60;
                    TimeToLamPosUp = 0;
                    TimeToLamPosDn = 0;
                    SmartIconType = "shutterscreen";
                    break;
                // Any other value, including None and NONE, gets the same values as the Shutter
                // preset.
                default:
                    HeightDisabled = false;
                    LamPosDisabled = false;
                    LamPosDownTilt = true;
                    TimeToHeightUp = 50;
                    TimeToHeightDn = 50;
                    TimeToLamPosUp = 1.1f;
                    TimeToLamPosDn = 1.1f;
                    SmartIconType = "shutter";
                    break;
            }
        }

        /// <summary>
        /// Lazily creates one HBWeather on the shutter's own path and caches it in _hbWeather.
        /// </summary>
        public HBWeather Weather => _hbWeather ?? ( _hbWeather = new HBWeather(this.HouseBasePath));
    }

}
