using System;
using System.Linq;
using HouseBaseData.Enum;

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
        /// Whether a single click on the actor does something (see PrgSingleClickOrDefault).
        /// </summary>
        public bool HasPrgSingleClickAction
        {
            get { return !string.IsNullOrWhiteSpace(PrgSingleClickOrDefault); }
        }

        /// <summary>
        /// The program a single click runs: the kind's default (relais and dimmers toggle, shutters
        /// go up, stop or down) when UseSingleClickDefault is set (by default on for relais and
        /// dimmers, off for shutters, as the visualisation tab of the configuration shows it), else
        /// Prg_SingleClick.
        /// </summary>
        public string PrgSingleClickOrDefault
        {
            get
            {
                string method = HouseBaseType == HouseBaseType.Relais ? "ToggleRelais"
                    : HouseBaseType == HouseBaseType.Dimmer ? "ToggleDimmerX"
                    : HouseBaseType == HouseBaseType.Shutter ? "ShutterTriState" : null;
                if (method != null && ReadBooleanText("UseSingleClickDefault", HouseBaseType != HouseBaseType.Shutter))
                {
                    return method + " \"" + EntryName + "\"";
                }
                return ReadText("Prg_SingleClick");
            }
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
