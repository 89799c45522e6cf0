using System;
using HouseBaseData.Enum;

namespace HouseBaseData.Controls.Groups
{
    /// <summary>
    /// A device group: its name and the device type it groups. Two entries are equal when both
    /// name and type are.
    /// </summary>
    public class GroupEntry : IEquatable<GroupEntry>
    {
        public GroupEntry()
        {
        }

        public GroupEntry(string name, HouseBaseType houseBaseType)
        {
            Name = name;
            HouseBaseType = houseBaseType;
        }

        public string Name { get; set; }

        public HouseBaseType HouseBaseType { get; set; }

        public string Description => Name;

        public bool Equals(GroupEntry other)
        {
            return other != null && string.Equals(Name, other.Name) && HouseBaseType == other.HouseBaseType;
        }

        public override bool Equals(object obj)
        {
            return Equals(obj as GroupEntry);
        }

        public override int GetHashCode()
        {
            return ((Name ?? string.Empty).GetHashCode() * 397) ^ (int)HouseBaseType;
        }
    }
}
