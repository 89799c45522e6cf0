using System.IO;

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
        /// The interface of this name below the global house base root; the folder need not exist.
        /// </summary>
        public static HBInterface FindByName(string interfaceName)
        {
            return new HBInterface(Path.Combine(HouseBaseRoot, "Interface", interfaceName));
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
