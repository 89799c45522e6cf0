using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Enum;

namespace HouseBaseData.Actors.MediaMixers
{
	/// <summary>
	/// Entry under the MediaMixer node. The parameterless constructor wraps the MediaMixer node
	/// itself so that its children can be listed.
	/// </summary>
	public class HBMediaMixer : HBActor
    {
        #region Constructor

        /// <summary>
        /// Initializes a new instance of the <see cref="HBMediaMixer"/> class.
        /// </summary>
        /// <param name="houseBasePath">The house base path.</param>
        public HBMediaMixer(string houseBasePath) : base(houseBasePath)
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="HBMediaMixer"/> class.
        /// </summary>
        /// <param name="node">The node.</param>
        public HBMediaMixer(HBNode node) : base(node)
		{
		}

        /// <summary>
        /// Initializes a new instance of the <see cref="HBMediaMixer"/> class.
        /// Creates a new instance of the <see cref="HBMediaMixer"/> class for media mixers which is needed to access Inputs and Outputs
        /// </summary>
        public HBMediaMixer() : base(HBNode.GetNode(HouseBaseType.MediaMixer))
        {
        }
#endregion

        /// <summary>
        /// Finds all media mixer instances.
        /// </summary>
        /// <returns>All media mixer instances.</returns>
        public static List<HBMediaMixer> FindAll()
        {
            // Uses SubNodesSorted, unlike the other actors, so the list keeps the stored sort
            // order.
            return (from subNode in HBNode.GetNode(HouseBaseType.MediaMixer).SubNodesSorted
                    select new HBMediaMixer(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Find a media mixer instance by its entry name.
        /// </summary>
        /// <param name="name">name of the entry</param>
        /// <returns>the found instance or null</returns>
		public static HBMediaMixer FindbyName(string name)
		{
			// The name is searched twice, first with Any and then with First. Only the first match
			// is returned, or null if there is none.
			var homeNodes = new HBMediaMixer().SubNodes;
			return homeNodes.Any(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase)) ? new HBMediaMixer(homeNodes.First(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase))) : null;
        }

        /// <summary>
        /// Get all the media mixer inputs
        /// </summary>
        public List<HBMediaMixerInputs> Inputs =>
            (from subNode in GetSubNode(@"InputsSelectable").SubNodesSorted
                    select new HBMediaMixerInputs(subNode.HouseBasePath)).ToList();

        /// <summary>
        /// Get all tha media mixer outputs
        /// </summary>
		public List<HBMediaMixersOutputs> Outputs =>
			(from subNode in GetSubNode(@"Outputs").SubNodesSorted
					select new HBMediaMixersOutputs(subNode.HouseBasePath)).ToList();

        /// <summary>
        /// Gets or sets the description. Is usually the type of the media mixer ic kind of
        /// </summary>
        /// <value>The description.</value>
        public string Description
        {
            get => ReadText(nameof(Description));
            set => WriteText(nameof(Description), value);
        }
    }

	public class HBMediaMixerInputs: HBNode
    {
        #region Constructor

        /// <summary>
        /// Initializes a new instance of the <see cref="HBMediaMixerInputs"/> class.
        /// </summary>
        /// <param name="houseBasePath">The house base path.</param>
        public HBMediaMixerInputs(string houseBasePath) : base(houseBasePath)
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="HBMediaMixerInputs"/> class.
        /// </summary>
        /// <param name="node">The node.</param>
        public HBMediaMixerInputs(HBNode node) : base(node)
		{
		}

        #endregion

        /// <summary>
        /// Get or sets the key for a human-readable description which were localized in all supported languages in the design help system
        /// </summary>
        public string LocalizedDescription
        {
	        // The stored text is a localisation key; reading translates it, while writing stores
	        // the raw key.
	        get => GetLocalizedText(ReadText("Description"), "");
	        set => WriteText("Description", value);
        }
    }

    public class HBMediaMixersOutputs: HBNode
    {
        #region Constructor

        /// <summary>
        /// Initializes a new instance of the <see cref="HBMediaMixersOutputs"/> class.
        /// </summary>
        /// <param name="houseBasePath">The house base path.</param>
        public HBMediaMixersOutputs(string houseBasePath) : base(houseBasePath)
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="HBMediaMixersOutputs"/> class.
        /// </summary>
        /// <param name="node">The node.</param>
        public HBMediaMixersOutputs(HBNode node) : base(node)
        {
        }

        #endregion

        /// <summary>
        /// Get or sets the key for a human-readable description which were localized in all supported languages in the design help system
        /// </summary>
        public string LocalizedDescription
		{
			// As with inputs, the getter returns localised text but the setter expects the key, so
			// the two are not symmetric.
			get => GetLocalizedText(ReadText("Description"), "");
			set => WriteText("Description", value);
        }
	}
}
