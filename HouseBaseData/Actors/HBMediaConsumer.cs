/*
 * Wraps media consumer entries of the house-base store. A consumer is located by entry name under
 * the MediaConsumer type node, and the children of its Sources node become HBMediaConsumerSource
 * objects that each carry a localized description.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using HouseBaseData.Enum;

namespace HouseBaseData.Actors
{
    public class HBMediaConsumer : HBActor
    {
        public HBMediaConsumer(string houseBasePath)
            : base(houseBasePath)
        {

        }

        public HBMediaConsumer()
            : base(HBNode.GetNode(HouseBaseType.MediaConsumer))
        {
            
        }
        public HBMediaConsumer(HBNode node)
            : base(node)
        {

        }

        public static HBMediaConsumer Get(string entryName)
        {
            // Builds the path directly from GlobalParameters.HouseBaseRoot and the entry name,
            // without looking for an existing entry first.
            return new HBMediaConsumer(Path.Combine(GlobalParameters.HouseBaseRoot, "Actors", "MediaConsumer", entryName));
        }

        public static List<HBMediaConsumer> FindAll()
        {
            return HBNode.GetNode(HouseBaseType.MediaConsumer).SubNodesSorted.
                Select(subNode => new HBMediaConsumer(subNode.HouseBasePath)).ToList();
        }

        public static HBMediaConsumer FindbyName(string name)
        {
            // The parameterless constructor binds to the MediaConsumer type node, so its SubNodes
            // are the consumer entries; the name match ignores case under the current culture, and
            // null is returned when nothing matches.
            var subnodes = new HBMediaConsumer().SubNodes;
            return !subnodes.Any(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase))
                ? null
                : new HBMediaConsumer(
                    subnodes.First(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase)));
        }

        public List<HBMediaConsumerSource> Sources
        {
            get
            {

                // Children of the Sources node are read in SubNodesSorted order and rebuilt on
                // each access.
                return GetSubNode("Sources").SubNodesSorted.
                    Select(subNode => new HBMediaConsumerSource(subNode.HouseBasePath)).ToList();
            }
        }

        public string LocalizedDescription => GetLocalizedText(this.DisplayName, "");
    }

    public class HBMediaConsumerSource : HBNode
    {
        public HBMediaConsumerSource(string houseBasePath)
            : base(houseBasePath)
        {

        }

        public HBMediaConsumerSource(HBNode node)
            : base(node)
        {

        }

        public string LocalizedDescription
        {
            get { return GetLocalizedText(this.ReadText("Description", ""), ""); }
            set { this.WriteText("Description", value); }
        }

    }

}
