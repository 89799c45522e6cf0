namespace HouseBaseData.Controls.Ecology.Heating
{
    /// <summary>
    /// The house based heating node.
    /// </summary>
    public class HBHeating : HBNode
    {
        /// <summary>
        /// The house based heating node.
        /// </summary>
        /// <param name="houseBasePath">
        /// The house base path.
        /// </param>
        public HBHeating(string houseBasePath)
            : base(houseBasePath)
        {
        }

        /// <summary>
        /// The house based heating node.
        /// </summary>
        /// <param name="node">
        /// The node.
        /// </param>
        public HBHeating(HBNode node)
            : base(node)
        {
            // Creating the wrapper from a node creates the path; the string constructor does not.
            this.MakePath();
        }

        /// <summary>
        /// Gets or sets the energy usage.
        /// </summary>
        public string EnergyUsage
        {
            get
            {
                return this.ReadText("EnergyUsage", string.Empty, false);
            }

            set
            {
                this.WriteText("EnergyUsage", value, false);
            }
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

        /// <summary>
        /// Gets or sets the bio percentage.
        /// </summary>
        public string BioPercentage
        {
            get
            {
                return this.ReadText("BioPercentage", string.Empty, false);
            }

            set
            {
                // value is already a string; ToString throws on null, whereas the other setters
                // pass null through.
                this.WriteText("BioPercentage", value.ToString(), false);
            }
        }

        /// <summary>
        /// Gets or sets the jaz.
        /// </summary>
        public string Jaz
        {
            get
            {
                return this.ReadText("Jaz", string.Empty, false);
            }

            set
            {
                this.WriteText("Jaz", value.ToString(), false);
            }
        }

        /// <summary>
        /// Gets or sets the temperaturefactor.
        /// </summary>
        public int Temperaturefactor
        {
            get
            {
                // If the entry is missing, the factor defaults to 6.
                return this.ReadIntegerText("Temperaturefactor", 6);
            }

            set
            {
                this.WriteText("Temperaturefactor", value.ToString(), false);
            }
        }
    }
}
