using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace HouseBaseData.Controls.Messaging
{
    /// <summary>
    /// A message group under Controls/Messageing/Groups: its folder name is the entry name, its
    /// Description the name the user gave it, and its "Members" property one "type;recipient" line
    /// per member (e.g. "MAIL;a@b.de", "LOCAL;Alert", "phone;+49 170 1234567").
    /// </summary>
    public class HBMessageingGroup : HBNode
    {
        /// <summary>
        /// How a recipient is reached: a local inbox channel, a mail address, an SMS number or a
        /// number to call (stored only, never detected); NONE when the text is none of these.
        /// </summary>
        public enum MessageType
        {
            NONE,
            LOCAL,
            MAIL,
            SMS,
            PHONE
        }

        private static readonly string[] LocalChannels = { "alert", "warning", "info", "message", "archive" };

        /// <summary>
        /// The folder that holds the groups.
        /// </summary>
        public HBMessageingGroup() : base(Path.Combine(HouseBaseRoot, "Controls", "Messageing", "Groups"))
        {
        }

        public HBMessageingGroup(string houseBasePath) : base(houseBasePath)
        {
        }

        public static List<HBMessageingGroup> FindAll()
        {
            var groups = new HBMessageingGroup();
            return groups.Exists() ? groups.SubNodes.Select(o => new HBMessageingGroup(o.HouseBasePath)).ToList() : new List<HBMessageingGroup>();
        }

        /// <summary>
        /// Creates a group of that name in the groups folder and returns it.
        /// </summary>
        public HBMessageingGroup Add(string name)
        {
            var groups = new HBMessageingGroup();
            groups.MakePath();
            var group = new HBMessageingGroup(CreateNonExistingFullPath(groups.HouseBasePath, name, true));
            group.WriteText("Description", name);
            return group;
        }

        /// <summary>
        /// Deletes the group with that entry name.
        /// </summary>
        public void Remove(string entryName)
        {
            new HBMessageingGroup(Path.Combine(new HBMessageingGroup().HouseBasePath, entryName)).Delete();
        }

        /// <summary>
        /// The members as type (key) and recipient (value).
        /// </summary>
        public List<KeyValuePair<string, string>> Members
        {
            get
            {
                return ReadAllLines("Members").Where(line => line.Contains(";"))
                    .Select(line => new KeyValuePair<string, string>(line.Substring(0, line.IndexOf(';')), line.Substring(line.IndexOf(';') + 1)))
                    .ToList();
            }
        }

        /// <summary>
        /// Adds a recipient with the type its text shows; false when the type is NONE or the
        /// recipient is a member already.
        /// </summary>
        public bool AddMember(string member)
        {
            MessageType type = DetermineMessageType(member);
            return type != MessageType.NONE && AddTypeMember(member, type.ToString());
        }

        /// <summary>
        /// Adds a recipient with the given type; false when it is blank or a member already.
        /// </summary>
        public bool AddTypeMember(string member, string type)
        {
            if (string.IsNullOrWhiteSpace(member) || Members.Any(o => o.Value.Equals(member, StringComparison.CurrentCultureIgnoreCase)))
                return false;
            var lines = ReadAllLines("Members");
            lines.Add(type + ";" + member);
            return WriteAllLines("Members", lines);
        }

        public void RemoveMember(string member)
        {
            WriteAllLines("Members", Members.Where(o => !o.Value.Equals(member, StringComparison.CurrentCultureIgnoreCase)).Select(o => o.Key + ";" + o.Value).ToList());
        }

        /// <summary>
        /// The type a recipient's text shows: a local channel name (Alert, Warning, Info,
        /// Message, Archive), a mail address or a number (SMS).
        /// </summary>
        public static MessageType DetermineMessageType(string text)
        {
            text = (text ?? string.Empty).Trim();
            if (LocalChannels.Contains(text.ToLowerInvariant()))
                return MessageType.LOCAL;
            if (Regex.IsMatch(text, @"^[^@\s]+@[^@\s]+\.[^@\s]+$"))
                return MessageType.MAIL;
            if (Regex.IsMatch(text, @"^\+?[0-9][0-9 /()-]{2,}$"))
                return MessageType.SMS;
            return MessageType.NONE;
        }
    }
}
