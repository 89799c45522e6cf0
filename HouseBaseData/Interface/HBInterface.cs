using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Interface
{
    /// <summary>
    /// One device interface, stored as a folder under &lt;root&gt;/Interface named after the interface.
    /// </summary>
    public class HBInterface : HBNode
    {
        public HBInterface(string houseBasePath) : base(houseBasePath)
        {
        }

        /// <summary>
        /// Type of the interface, e.g. "altavio.talriLin".
        /// </summary>
        public string Type
        {
            get { return ReadText("Type"); }
            set { WriteText("Type", value); }
        }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        /// <summary>
        /// The actors whose Interface names this interface (compared ignoring case), in the order
        /// of HBDevice.FindAllActors.
        /// </summary>
        public List<HBDevice> Actors
        {
            get { return HBDevice.FindAllActors(HouseBaseRootOrBestGuess).Where(IsOwnDevice).ToList(); }
        }

        /// <summary>
        /// The sensors whose Interface names this interface, in the order of
        /// HBDevice.FindAllSensors.
        /// </summary>
        public List<HBDevice> Sensors
        {
            get { return HBDevice.FindAllSensors(HouseBaseRootOrBestGuess).Where(IsOwnDevice).ToList(); }
        }

        private bool IsOwnDevice(HBDevice device)
        {
            return string.Equals(device.Interface, EntryName, StringComparison.CurrentCultureIgnoreCase);
        }

        /// <summary>
        /// The interface of this name below the global house base root; the folder need not exist.
        /// </summary>
        public static HBInterface FindByName(string interfaceName)
        {
            return new HBInterface(Path.Combine(HouseBaseRoot, "Interface", interfaceName));
        }

        /// <summary>
        /// Every interface below the house base root (the global one when none is given); disabled
        /// ones only when ignoreDisableFlag is set.
        /// </summary>
        public static List<HBInterface> FindAll(bool ignoreDisableFlag = false, string houseBaseRoot = null)
        {
            return new HBNode(Path.Combine(houseBaseRoot ?? HouseBaseRoot, "Interface")).SubNodes
                .Where(node => ignoreDisableFlag || !node.ReadBooleanText("Disabled", false))
                .Select(node => new HBInterface(node.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Same node as <see cref="FindByName"/>; callers check Exists() before they use it.
        /// </summary>
        public static HBInterface Create(string interfaceName)
        {
            return FindByName(interfaceName);
        }
    }
}
