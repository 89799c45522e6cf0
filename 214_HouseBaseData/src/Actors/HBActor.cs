using System;
using System.Linq;

namespace HouseBaseData.Actors
{
    /// <summary>
    /// Base of the actor nodes (relais, dimmers, shutters, indicators, ...).
    /// </summary>
    public class HBActor : HBDevice
    {
        public HBActor(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBActor(HBNode node)
            : base(node)
        {
        }

        /// <summary>
        /// Emergency-off setting: "Off" switches the actor off in an emergency, empty leaves it
        /// as it is.
        /// </summary>
        public string EmgOff
        {
            get { return ReadText("EmgOff"); }
            set { WriteText("EmgOff", value); }
        }

        /// <summary>
        /// Whether a program is set for a single click on the actor (Prg_SingleClick).
        /// </summary>
        public bool HasPrgSingleClickAction
        {
            get { return !string.IsNullOrWhiteSpace(ReadText("Prg_SingleClick")); }
        }

        /// <summary>
        /// Whether an actor with this zero-config identifier exists under the data root.
        /// </summary>
        public static new bool HasDevice(string zeroConfigIdentifier)
        {
            return FindAllActors().Any(device => device.ZeroConfigIdentifier.Equals(zeroConfigIdentifier, StringComparison.CurrentCultureIgnoreCase));
        }
    }
}
