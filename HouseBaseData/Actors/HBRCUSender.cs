/*
 * Reads and writes an HBRCUSender node's command list, stored as text under "CommandList" with one
 * "key;value" pair per line. FindAll makes one instance per sub-node of the RcuSender node. The
 * getter parses the whole text on each read, and the setter rewrites it in full.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using HouseBaseData.Enum;

namespace HouseBaseData.Actors
{
    internal class HBRCUSender : HBActor
    {
        #region Constructors

        public HBRCUSender(string houseBasePath) : base(houseBasePath)
        {
        }

        #endregion


        #region Static FindAll

        public static List<HBRCUSender> FindAll()
        {
			return (from subNode in HBNode.GetNode(HouseBaseType.RcuSender).SubNodes
                    select new HBRCUSender(subNode.HouseBasePath)).ToList();
        }
        #endregion

        #region Special properties

        public List<KeyValuePair<string, string>> CommandList
        {
            get
            {
                var commands = new List<KeyValuePair<string, string>>();
                var lines = Regex.Split(ReadText("CommandList", ""), Environment.NewLine);
                for (var i = 0; i < lines.Count(); i++)
                {
                    try
                    {
                        // Empty pieces are dropped, so a blank line, or one with no value, has
                        // fewer than two parts. Indexing it then throws, and the catch skips that
                        // line. Parts after the second are ignored, so "A;B;C" gives the pair A
                        // and B.
                        var command = lines[i].Split(new[] {';'}, StringSplitOptions.RemoveEmptyEntries);
                        var keyValuePair = new KeyValuePair<string, string>(command[0], command[1]);
                        commands.Add(keyValuePair);
                    }
                    catch (Exception)
                    {
                    }
                }
                return commands;
            }
            set
            {
                var value1 = string.Empty;
                foreach (var command in value)
                {
                    // Each pair ends with a newline, so the text ends in an empty line, which the
                    // getter skips.
                    value1 += command.Key + ";" + command.Value + Environment.NewLine;
                }
                WriteText("CommandList", value1);
            }
        }

        #endregion
    }
}
