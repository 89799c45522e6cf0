using System;
using System.Collections.Generic;

namespace HouseBaseData.Controls.AlarmZones
{
    /// <summary>
    /// One section of an alarm zone, a folder under the zone's "Sections" node. Each property is a
    /// text entry of the same name.
    /// </summary>
    public class HBSection : HBNode
    {
        public HBSection(string houseBasePath) : base(houseBasePath) { }
        public HBSection(HBNode node) : base(node) { }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        /// <summary>
        /// Section is armed.
        /// </summary>
        public bool AlarmStatus
        {
            get { return ReadBooleanText("AlarmStatus"); }
            set { WriteText("AlarmStatus", value.ToString()); }
        }

        public bool AlarmStatusR
        {
            get { return ReadBooleanText("AlarmStatusR"); }
            set { WriteText("AlarmStatusR", value.ToString()); }
        }

        /// <summary>
        /// Section is armed whatever the zone's state.
        /// </summary>
        public bool AlwaysArmed
        {
            get { return ReadBooleanText("AlwaysArmed"); }
            set { WriteText("AlwaysArmed", value.ToString()); }
        }

        public bool BindAlarm
        {
            get { return ReadBooleanText("BindAlarm"); }
            set { WriteText("BindAlarm", value.ToString()); }
        }

        public bool BindPreAlarm
        {
            get { return ReadBooleanText("BindPreAlarm"); }
            set { WriteText("BindPreAlarm", value.ToString()); }
        }

        public bool BindTechAlarm
        {
            get { return ReadBooleanText("BindTechAlarm"); }
            set { WriteText("BindTechAlarm", value.ToString()); }
        }

        public int AutoResetTimeInSec
        {
            get { return ReadIntegerText("AutoResetTimeInSec", 0); }
            set { WriteText("AutoResetTimeInSec", value.ToString()); }
        }

        public string RedundanceCount
        {
            get { return ReadText("RedundanceCount"); }
            set { WriteText("RedundanceCount", value); }
        }

        /// <summary>
        /// Set to "1" to raise the section's alarm (the alarm zone test), for the alarm server to take.
        /// </summary>
        public string AlarmSet
        {
            get { return ReadText("AlarmSet"); }
            set { WriteText("AlarmSet", value); }
        }

        /// <summary>
        /// Set to "1" to clear the section's alarm (the alarm zone test).
        /// </summary>
        public string AlarmReset
        {
            get { return ReadText("AlarmReset"); }
            set { WriteText("AlarmReset", value); }
        }

        /// <summary>
        /// The section is switched off until this time; DateTime.MinValue when never set.
        /// </summary>
        public DateTime TempOffTill
        {
            get { return ReadDateTimeText("TempOffTill", DateTime.MinValue); }
            set { WriteDateTimeText("TempOffTill", value); }
        }

        /// <summary>
        /// Row (Key) and place in the row (Value), stored as "Key,Value"; (0, 0) when not set or
        /// not readable.
        /// </summary>
        public KeyValuePair<int, int> SectionPosition
        {
            get
            {
                string[] parts = ReadText("SectionPosition").Split(',');
                int key, value;
                if (parts.Length == 2 && int.TryParse(parts[0], out key) && int.TryParse(parts[1], out value))
                    return new KeyValuePair<int, int>(key, value);
                return new KeyValuePair<int, int>(0, 0);
            }
            set { WriteText("SectionPosition", value.Key + "," + value.Value); }
        }
    }
}
