namespace HouseBaseData.Controls.Ecology
{
    using System.IO;

    using HouseBaseData.Controls.Ecology.Energy;
    using HouseBaseData.Controls.Ecology.Heating;

    /// <summary>
    /// The house based ecology node.
    /// </summary>
    public class HBEcology : HBNode
    {
        /// <summary>
        /// The house based ecology node.
        /// </summary>
        /// <param name="houseBasePath">
        /// The house base path.
        /// </param>
        public HBEcology(string houseBasePath)
            : base(houseBasePath)
        {
        }

        /// <summary>
        /// The house based ecology node.
        /// </summary>
        /// <param name="node">
        /// The node.
        /// </param>
        public HBEcology(HBNode node)
            : base(node)
        {
        }

        /// <summary>
        /// The house based ecology node.
        /// </summary>
        /// <param name="rootNode">
        /// The root node.
        /// </param>
        public HBEcology(HBRoot rootNode)
            : base(Path.Combine(rootNode.HouseBasePath, "Controls", "Ecology"))
        {
        }

        /// <summary>
        /// Gets or sets the size.
        /// </summary>
        public string Size
        {
            get
            {
                return this.ReadText("Size", string.Empty, false);
            }

            set
            {
                this.WriteText("Size", value, false);
            }
        }

        /// <summary>
        /// Gets or sets a value indicating whether is assistant disabled.
        /// </summary>
        public bool IsAssistantDisabled
        {
            get
            {
                // The stored key is spelled "DisableAssisatnt"; keep that spelling or existing
                // values will no longer be read.
                return this.ReadBooleanText("DisableAssisatnt", false);
            }

            set
            {
                // Booleans are stored as bool.ToString(), that is "True" or "False".
                this.WriteText("DisableAssisatnt", value.ToString(), false);
            }
        }

        /// <summary>
        /// Gets or sets a value indicating whether is import disabled.
        /// </summary>
        public bool IsImportDisabled
        {
            get
            {
                return this.ReadBooleanText("ImportDisabled", false);
            }

            set
            {
                this.WriteText("ImportDisabled", value.ToString(), false);
            }
        }

        /// <summary>
        /// Gets or sets a value indicating whether is manual edit disabled.
        /// </summary>
        public bool IsManualEditDisabled
        {
            get
            {
                return this.ReadBooleanText("ManualEditDisabled", false);
            }

            set
            {
                this.WriteText("ManualEditDisabled", value.ToString(), false);
            }
        }

        /// <summary>
        /// Gets the energy.
        /// </summary>
        public HBEnergy Energy
        {
            get
            {
                // A new wrapper is created on each access; HBEnergy's node constructor creates the
                // subnode path, so reading this property writes to the tree.
                return new HBEnergy(this.GetSubNode("Energy"));
            }
        }

        /// <summary>
        /// Gets the heating.
        /// </summary>
        public HBHeating Heating
        {
            get
            {
                // As with Energy, each access creates the Heating path on the tree.
                return new HBHeating(this.GetSubNode("Heating"));
            }
        }
    }
}
