namespace HouseBaseData.Controls.Ecology.Energy
{
    /// <summary>
    /// The house based energy node.
    /// </summary>
    public class HBEnergy : HBNode
    {
        /// <summary>
        /// The house based energy node.
        /// </summary>
        /// <param name="houseBasePath">
        /// The house base path.
        /// </param>
        public HBEnergy(string houseBasePath)
            : base(houseBasePath)
        {
        }

        /// <summary>
        /// The house based energy node.
        /// </summary>
        /// <param name="node">
        /// The node.
        /// </param>
        public HBEnergy(HBNode node)
            : base(node)
        {
            // Creating the wrapper from a node creates the path; the string constructor does not.
            this.MakePath();
        }

        /// <summary>
        /// Gets or sets the emission.
        /// </summary>
        public string Emission
        {
            get
            {
                return this.ReadText("Emission", string.Empty, false);
            }

            set
            {
                this.WriteText("Emission", value, false);
            }
        }

        /// <summary>
        /// Gets or sets the price.
        /// </summary>
        public string Price
        {
            get
            {
                return this.ReadText("Price", string.Empty, false);
            }

            set
            {
                this.WriteText("Price", value, false);
            }
        }
    }
}
