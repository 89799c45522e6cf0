/*
 * Represents a processor configured as a node under Controls/Processors. Its settings
 * (description, interval, last run time and result, refresh flag, Prg, nine parameter values with
 * descriptions, and a long description) are stored as separate text entries and read back with
 * defaults. The static members locate that container for a root, list its sub-nodes as processors,
 * look one up by name or create one. They also compare a fresh listing with an earlier one to find
 * processors that were added or removed.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls
{
    public class HBProcessor : HBNode
    {
        /// <summary>
        /// Binds to the container node of the default root rather than to a single processor.
        /// </summary>
        public HBProcessor() : this(new HBRoot(HouseBaseRoot))
        {
        }
        public HBProcessor(HBRoot rootNode) : base(Path.Combine(rootNode.HouseBasePath, "Controls", "Processors"))
        {
        }

        public HBProcessor(string houseBasePath) : base(houseBasePath)
        { }

        public HBProcessor(HBNode node) : base(node)
        { }

        public string Description
        {
            get
            {
                return ReadText("Description", "");
            }
            set
            {
                WriteText("Description", value);
            }
        }
        /// <summary>
        /// Ten seconds is the fallback passed to ReadIntegerText.
        /// </summary>
        public int IntervalInSec
        {
            get
            {
                return ReadIntegerText("IntervalInSec", 10);
            }
            set
            {
                WriteText("IntervalInSec", value.ToString());
            }
        }
        /// <summary>
        /// Read with the format dd.MM.yyyy HH:mm:ss and a fallback of two days before the current
        /// time. The setter uses WriteDateTimeText, whose output must fit that read format for a
        /// stored value to come back.
        /// </summary>
        public DateTime LastRun
        {
            get
            {
                return ReadDateTimeText("LastRun", DateTime.Now.Subtract(new TimeSpan(2, 0, 0, 0)), "dd.MM.yyyy HH:mm:ss");
            }
            set
            {
                WriteDateTimeText("LastRun", value);
            }
        }
        /// <summary>
        /// Stored under the key LastRun_Result, not under the property name.
        /// </summary>
        public string LastRunResult
        {
            get
            {
                return ReadText("LastRun_Result", "");
            }
            set
            {
                WriteText("LastRun_Result", value);
            }
        }

        /// <summary>
        /// Written as bool.ToString(), that is True or False, and read back with false as the
        /// fallback.
        /// </summary>
        public bool Refresh
        {
            get
            {
                return ReadBooleanText("Refresh", false);
            }
            set
            {
                WriteText("Refresh", value.ToString());
            }
        }
        public string Prg
        {
            get
            {
                return ReadText("Prg", "");
            }
            set
            {
                WriteText("Prg", value);
            }
        }

        /// <summary>
        /// Each ParN value is written with an extra true argument to WriteText, while its ParNDesc
        /// is not. Values live under ParN_Value and descriptions under ParN_Description, for N from
        /// 1 to 9.
        /// </summary>
        public string Par1
        {
            get
            {
                return ReadText("Par1_Value", "");
            }
            set
            {
                WriteText("Par1_Value", value, true);
            }
        }
        public string Par1Desc
        {
            get
            {
                return ReadText("Par1_Description", "");
            }
            set
            {
                WriteText("Par1_Description", value);
            }
        }
        public string Par2
        {
            get
            {
                return ReadText("Par2_Value", "");
            }
            set
            {
                WriteText("Par2_Value", value, true);
            }
        }
        public string Par2Desc
        {
            get
            {
                return ReadText("Par2_Description", "");
            }
            set
            {
                WriteText("Par2_Description", value);
            }
        }
        public string Par3
        {
            get
            {
                return ReadText("Par3_Value", "");
            }
            set
            {
                WriteText("Par3_Value", value, true);
            }
        }
        public string Par3Desc
        {
            get
            {
                return ReadText("Par3_Description", "");
            }
            set
            {
                WriteText("Par3_Description", value);
            }
        }
        public string Par4
        {
            get
            {
                return ReadText("Par4_Value", "");
            }
            set
            {
                WriteText("Par4_Value", value, true);
            }
        }
        public string Par4Desc
        {
            get
            {
                return ReadText("Par4_Description", "");
            }
            set
            {
                WriteText("Par4_Description", value);
            }
        }
        public string Par5
        {
            get
            {
                return ReadText("Par5_Value", "");
            }
            set
            {
                WriteText("Par5_Value", value, true);
            }
        }
        public string Par5Desc
        {
            get
            {
                return ReadText("Par5_Description", "");
            }
            set
            {
                WriteText("Par5_Description", value);
            }
        }
        public string Par6
        {
            get
            {
                return ReadText("Par6_Value", "");
            }
            set
            {
                WriteText("Par6_Value", value, true);
            }
        }
        public string Par6Desc
        {
            get
            {
                return ReadText("Par6_Description", "");
            }
            set
            {
                WriteText("Par6_Description", value);
            }
        }
        public string Par7
        {
            get
            {
                return ReadText("Par7_Value", "");
            }
            set
            {
                WriteText("Par7_Value", value, true);
            }
        }
        public string Par7Desc
        {
            get
            {
                return ReadText("Par7_Description", "");
            }
            set
            {
                WriteText("Par7_Description", value);
            }
        }
        public string Par8
        {
            get
            {
                return ReadText("Par8_Value", "");
            }
            set
            {
                WriteText("Par8_Value", value, true);
            }
        }
        public string Par8Desc
        {
            get
            {
                return ReadText("Par8_Description", "");
            }
            set
            {
                WriteText("Par8_Description", value);
            }
        }
        public string Par9
        {
            get
            {
                return ReadText("Par9_Value", "");
            }
            set
            {
                WriteText("Par9_Value", value, true);
            }
        }
        public string Par9Desc
        {
            get
            {
                return ReadText("Par9_Description", "");
            }
            set
            {
                WriteText("Par9_Description", value);
            }
        }

        public string LongDesc
        {
            get
            {
                return ReadText("LongDesc", "");
            }
            set
            {
                WriteText("LongDesc", value);
            }
        }

        /// <summary>
        /// A null root falls back to the inherited HouseBaseRoot path.
        /// </summary>
        public static List<HBProcessor> FindAll(HBRoot hbRoot = null)
        {
            return FindAll(hbRoot != null ? hbRoot.HouseBasePath : HouseBaseRoot);
        }

        /// <summary>
        /// Creates Controls/Processors under rootPath if it is missing, then wraps each sub-node as
        /// an HBProcessor bound to its own path.
        /// </summary>
        public static List<HBProcessor> FindAll(string rootPath)
        {
            var processorNode = new HBNode(rootPath).GetSubNode("Controls").GetSubNode("Processors");
            if (!processorNode.Exists())
                processorNode.MakePath();
            var list = new List<HBProcessor>(new HBNode(processorNode).SubNodes.ToList().Select(subNode => new HBProcessor(subNode.HouseBasePath)));
            return list;
        }

        /// <summary>
        /// Only builds the node for rootPath/Controls/Processors; unlike FindAll, it does not
        /// create it.
        /// </summary>
        public static HBNode GetProcessorNode(string rootPath)
        {
            return new HBNode(rootPath).GetSubNode("Controls").GetSubNode("Processors");
        }

        /// <summary>
        /// Returns a processor.
        /// </summary>
        /// <param name="name"></param>
        /// <param name="rootPath"></param>
        /// <returns></returns>
        public static HBProcessor FindByName(string name, string rootPath = "")
        {
            // A blank rootPath falls back to GlobalParameters.HouseBaseRoot. Existence is not
            // checked, so an unknown name still yields a processor bound to that path.
            if (string.IsNullOrWhiteSpace(rootPath)) rootPath = GlobalParameters.HouseBaseRoot;
            return new HBProcessor(GetProcessorNode(rootPath).GetSubNode(name));
        }

        /// <summary>
        /// Creates a new pprocessor node.
        /// </summary>
        /// <param name="name"></param>
        /// <returns></returns>
        public static HBProcessor CreateNewProcessor(string name, string houseBaseRoot = "")
        {
            // A blank root falls back to the inherited HouseBaseRoot, whereas FindByName uses
            // GlobalParameters.HouseBaseRoot.
            if (string.IsNullOrWhiteSpace(houseBaseRoot)) houseBaseRoot = HouseBaseRoot;
            // CreateSubNode gets false here, while CreateNewLogAndRecord passes true; MakePath is
            // then called on the new processor.
            var temp = new HBProcessor(new HBProcessor(HBProcessor.GetProcessorNode(houseBaseRoot)).CreateSubNode(name, false));
            temp.MakePath();
            return temp;
        }

        /// <summary>
        /// Lists processors under the default root and keeps those not in oldList. List.Contains
        /// uses the type's Equals, so the result depends on how HBProcessor or HBNode define
        /// equality.
        /// </summary>
        public static List<HBProcessor> FindAddedProcessors(List<HBProcessor> oldList)
        {
            var processors = FindAll();
            return processors.Where(hbPros => !oldList.Contains(hbPros)).ToList();
        }

        /// <summary>
        /// The reverse check: entries of oldList that are missing from a fresh listing of the
        /// default root, with the same dependence on Equals.
        /// </summary>
        public static List<HBProcessor> FindRemovedProcessors(List<HBProcessor> oldList)
        {
            var processors = FindAll();
            return oldList.Where(hbPros => !processors.Contains(hbPros)).ToList();
        }
    }
}
