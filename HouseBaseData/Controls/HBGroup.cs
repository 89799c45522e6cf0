/*
 * Keeps the list of device groups as one "Groups" text entry under Controls/Groups, each item
 * written as "Name,HouseBaseType;". When the node is first created, the list is seeded from the
 * group memberships of dimmer, relay, shutter and media devices. FindByHouseBaseType merges the
 * groups found on devices with the stored ones. RemoveGroup also removes the group from the
 * devices of that type.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.IO;

using HouseBaseData.Controls.Groups;
using HouseBaseData.Enum;

namespace HouseBaseData.Controls
{
    /// <summary>
    /// Stores information which groups exist an which devices are in which group.
    /// </summary>
    public class HBGroup : HBNode
    {
        public HBGroup() : base(Path.Combine(HouseBaseRoot, "Controls", "Groups"))
        {
            if(!Exists())
            {
                // MakePath must run before migrating, because the migration builds new HBGroup
                // instances; without it, their constructors would see no node and migrate again.
                MakePath();
                MigrateToNewerVersion();
            }
        }

        public List<GroupEntry> Groups
        {
            get
            {
                var groups = new List<GroupEntry>();
                // Reads from a fresh HBGroup rather than this instance, so the result always
                // reflects what is stored.
                var val = new HBGroup().ReadText("Groups").Split(new []{';'}, StringSplitOptions.RemoveEmptyEntries);
                foreach (var line in val)
                {
                    var step = line.Split(new[] {','}, StringSplitOptions.RemoveEmptyEntries);
                    GroupEntry group = new GroupEntry {Name = step[0]};
                    // Items without a type part are dropped, as are items whose type is Unknown.
                    // Duplicates are dropped according to GroupEntry equality.
                    if (step.Length > 1)
                    {
                        HouseBaseType type = HouseBaseType.Unknown;
                        System.Enum.TryParse(step[1], true, out type);
                        group.HouseBaseType = type;
                        if(type != HouseBaseType.Unknown && !groups.Contains(group))
                            groups.Add(group);
                    }
                }
                return groups;
            }
            // Overwrites the whole stored list. Writing an empty list stores an empty string.
            set
            {
                var val = string.Empty;
                foreach (var group in value)
                {
                    val += group.Name + "," + group.HouseBaseType.ToString() + ";";
                }
                WriteText("Groups", val);
            }
        }

        private void MigrateToNewerVersion()
        {
            var groups = FindByHouseBaseType(HouseBaseType.Dimmer);
            groups.AddRange(FindByHouseBaseType(HouseBaseType.Relais));
            groups.AddRange(FindByHouseBaseType(HouseBaseType.Shutter));
            groups.AddRange(FindByHouseBaseType(HouseBaseType.MediaTube));
            

            var val = string.Empty;
            foreach (var group in groups)
            {
                val += group.Name + "," + group.HouseBaseType.ToString() + ";";
            }
            WriteText("Groups", val);
        }

        /// <summary>
        /// The getter rereads storage on each call, so the Contains check runs on a second copy
        /// that holds the same data.
        /// </summary>
        public void AddGroup(GroupEntry newGroup)
        {
            var groups = Groups;
            if(!Groups.Contains(newGroup))
                groups.Add(newGroup);
            Groups = groups;
        }

        public void RemoveGroup(GroupEntry removeGroup)
        {
            var groups = Groups;
            if(Groups.Contains(removeGroup))
                groups.Remove(removeGroup);
            Groups = groups;


            // Only devices of the group's type are updated; a device whose InGroups is null is
            // left untouched.
            foreach (var device in HBDevice.FindByHouseBaseType(removeGroup.HouseBaseType))
            {
                var l = device.InGroups;
                if (l == null)
                    continue;

                l.Remove(removeGroup.Name);
                device.InGroups = l;
            }
        }

        /// <summary>
        /// These groups should be already existing, but might be, due to i.e. manual modification. This makes sure that analyzed groups are added correctly. It won't update entries already existing.
        /// </summary>
        /// <param name="houseBaseType"></param>
        /// <returns></returns>
        private static IEnumerable<GroupEntry> GetAdditionalGroups(HouseBaseType houseBaseType)
        {
            List<GroupEntry> newGroups = new List<GroupEntry>();
            // The Where runs lazily, so newGroups.Contains sees items added earlier in this loop
            // and skips duplicates.
            foreach (var group in new HBGroup().Groups.Where(entry => entry.HouseBaseType == houseBaseType && !newGroups.Contains(entry)))
            {
                 newGroups.Add(group);
            }
            return newGroups;
        }

        /// <summary>
        /// Device memberships are collected first, then stored groups that no device references are
        /// added. The result is de-duplicated and sorted by name.
        /// </summary>
        public static List<GroupEntry> FindByHouseBaseType(HouseBaseType type)
        {
            var groups = new List<GroupEntry>();

            foreach (var device in HBDevice.FindByHouseBaseType(type))
            {
                foreach (var group in device.GroupEntries)
                {
                    if (!groups.Contains(group))
                        groups.Add(group);
                }
            }

            foreach (var addGroup in GetAdditionalGroups(type))
            {
                if (!groups.Contains(addGroup))
                    groups.Add(addGroup);
            }

            return new List<GroupEntry>(groups.OrderBy(o=>o.Name));
        }
    }
}
