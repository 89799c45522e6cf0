/*
 * Creates demo entries for the dimmer, relais, shutter, director and meteo types without any
 * endpoint. Each entry goes under the first free name of "Demo", "Demo_1", "Demo_2" and so on.
 * Every method builds the node, makes its path and writes fixed text values for type, interface,
 * description, start values, icon and the given position, then returns the chosen entry name.
 * Position values are stored as passed, with no default for blanks. Only the dimmer varies,
 * through an optional color mode that picks one of two preset colors.
 */
namespace HouseBaseData.Controls.Endpoints.Instantiate
{
    using System;

    using HouseBaseData.Enum;

    /// <summary>
    /// The instantiate demo.
    /// </summary>
    [Obsolete("use ReadyToAssign")]
    public class InstantiateDemo
    {
        /// <summary>
        /// The instantiate demo dimmer.
        /// </summary>
        /// <param name="posP">
        /// The pos p.
        /// </param>
        /// <param name="posX">
        /// The pos x.
        /// </param>
        /// <param name="posY">
        /// The pos y.
        /// </param>
        /// <param name="isColor">
        /// The is color.
        /// </param>
        /// <returns>
        /// The <see cref="string"/>.
        /// </returns>
        public static string InstantiateDemoDimmer(string posP, string posX, string posY, bool isColor = false)
        {
            int index = 0;
            HBNode node = HBNode.GetNode(HouseBaseType.Dimmer, GlobalParameters.HouseBaseRoot).GetSubNode("Demo");
            // The probe starts at "Demo" and steps through "Demo_1" up to "Demo_100". If "Demo"
            // and "Demo_1" exist, index ends at 2 and "Demo_2" is used. When all 101 names exist,
            // the loop stops at index 100 and the writes below go to the existing "Demo_100".
            while (node.Exists() && index < 100)
            {
                // The prefix increment makes the first retry "Demo_1", never "Demo_0".
                node = HBNode.GetNode(HouseBaseType.Dimmer, GlobalParameters.HouseBaseRoot).GetSubNode("Demo_" + ++index);
            }

            // The path is made only after the name is chosen, so the Exists checks above see only
            // entries that were already there.
            node.MakePath();

            node.WriteText("Type", "Demo.Dimmer", false);
            node.WriteText("Interface", "Demo.Dimmer", false);
            // Without color the ColorChanger key is still written, as an empty string.
            node.WriteText("ColorChanger", isColor ? "rgb256" : string.Empty, false);
            // Without color this gives "Demo  Licht" with two spaces, since the empty part sits
            // between two spaces; with color it is "Demo Farb Licht".
            node.WriteText("Description", "Demo " + (isColor ? "Farb" : "") + " Licht", false);
            node.WriteText("ProcValue", "128", false);
            node.WriteText("ActValue", "128", false);
            node.WriteText("SmartIconType", "light", false);
            node.WriteText("PosP", posP, false);
            node.WriteText("PosX", posX, false);
            node.WriteText("PosY", posY, false);

            if (isColor)
            {
                // The seed is the current millisecond, 0 to 999, so two calls in the same
                // millisecond choose the same preset.
                Random random = new Random(DateTime.Now.Millisecond);
                // Next(1, 10) returns 1 to 9, so 2, 4, 6 or 8 (four of the nine values) pick the
                // first preset and the other five pick the second.
                if (random.Next(1, 10) % 2 == 0)
                {
                    // Sonne
                    node.WriteText("ProcColorR", "255", false);
                    node.WriteText("ProcColorG", "226", false);
                    node.WriteText("ProcColorB", "20", false);
                    node.WriteText("ActColorR", "255", false);
                    node.WriteText("ActColorG", "226", false);
                    node.WriteText("ActColorB", "20", false);
                }
                else
                {
                    node.WriteText("ProcColorR", "5", false);
                    node.WriteText("ProcColorG", "140", false);
                    node.WriteText("ProcColorB", "255", false);
                    node.WriteText("ActColorR", "5", false);
                    node.WriteText("ActColorG", "140", false);
                    node.WriteText("ActColorB", "255", false);
                }
            }

            // The returned value is the chosen entry name, for example "Demo_2", not the
            // "Type;UniqueId" key that InstantiateDefault returns.
            return node.EntryName;
        }

        /// <summary>
        /// The instantiate demo relais.
        /// </summary>
        /// <param name="posP">
        /// The pos p.
        /// </param>
        /// <param name="posX">
        /// The pos x.
        /// </param>
        /// <param name="posY">
        /// The pos y.
        /// </param>
        /// <returns>
        /// The <see cref="string"/>.
        /// </returns>
        public static string InstantiateDemoRelais(string posP, string posX, string posY)
        {
            int index = 0;
            HBNode node = HBNode.GetNode(HouseBaseType.Relais, GlobalParameters.HouseBaseRoot).GetSubNode("Demo");
            // This is the same free-name search as the dimmer's, here among relais nodes; each
            // type counts its own Demo names, so a demo dimmer and a demo relais can both be
            // "Demo".
            while (node.Exists() && index < 100)
            {
                node = HBNode.GetNode(HouseBaseType.Relais, GlobalParameters.HouseBaseRoot).GetSubNode("Demo_" + ++index);
            }

            node.MakePath();

            node.WriteText("Type", "Demo.Relais", false);
            node.WriteText("Interface", "Demo.Relais", false);
            node.WriteText("Description", "Demo Lampe", false);
            // Both switch values are written as the text "1", whereas InstantiateRelais sets them
            // to false through the typed property.
            node.WriteText("ProcValue", "1", false);
            node.WriteText("ActValue", "1", false);
            node.WriteText("SmartIconType", "light", false);
            node.WriteText("PosP", posP, false);
            node.WriteText("PosX", posX, false);
            node.WriteText("PosY", posY, false);
            return node.EntryName;
        }

        /// <summary>
        /// The instantiate demo shutter.
        /// </summary>
        /// <param name="posP">
        /// The pos p.
        /// </param>
        /// <param name="posX">
        /// The pos x.
        /// </param>
        /// <param name="posY">
        /// The pos y.
        /// </param>
        /// <returns>
        /// The <see cref="string"/>.
        /// </returns>
        public static string InstantiateDemoShutter(string posP, string posX, string posY)
        {
            int index = 0;
            HBNode node = HBNode.GetNode(HouseBaseType.Shutter, GlobalParameters.HouseBaseRoot).GetSubNode("Demo");
            // This is the same free-name search, among shutter nodes.
            while (node.Exists() && index < 100)
            {
                node = HBNode.GetNode(HouseBaseType.Shutter, GlobalParameters.HouseBaseRoot).GetSubNode("Demo_" + ++index);
            }

            node.MakePath();

            node.WriteText("Type", "Demo.Shutter", false);
            node.WriteText("Interface", "Demo.Shutter", false);
            node.WriteText("Description", "Demo Store", false);
            // The height keys are 40 and the LamPos keys are 60, each written with equal Proc and
            // Act values.
            node.WriteText("ProcHeight", "40", false);
            node.WriteText("ActHeight", "40", false);
            node.WriteText("ActLamPos", "60", false);
            node.WriteText("ProcLamPos", "60", false);
            node.WriteText("SmartIconType", "shutter", false);
            node.WriteText("PosP", posP, false);
            node.WriteText("PosX", posX, false);
            node.WriteText("PosY", posY, false);
            return node.EntryName;
        }

        /// <summary>
        /// The instantiate demo director.
        /// </summary>
        /// <param name="posP">
        /// The pos p.
        /// </param>
        /// <param name="posX">
        /// The pos x.
        /// </param>
        /// <param name="posY">
        /// The pos y.
        /// </param>
        /// <returns>
        /// The <see cref="string"/>.
        /// </returns>
        public static string InstantiateDemoDirector(string posP, string posX, string posY)
        {
            int index = 0;
            HBNode node = HBNode.GetNode(HouseBaseType.Director, GlobalParameters.HouseBaseRoot).GetSubNode("Demo");
            // This is the same free-name search, among director nodes.
            while (node.Exists() && index < 100)
            {
                node = HBNode.GetNode(HouseBaseType.Director, GlobalParameters.HouseBaseRoot).GetSubNode("Demo_" + ++index);
            }

            node.MakePath();

            node.WriteText("Type", "Demo.Director", false);
            node.WriteText("Interface", "Demo.Director", false);
            node.WriteText("Description", "Demo Sollwertgeber", false);
            node.WriteText("ProcTemperature", "40", false);
            node.WriteText("IsHeating", "1", false);
            node.WriteText("IsCooling", "0", false);
            node.WriteText("ValveInPercent", "40", false);
            // The actual value 21 and the process value 22 differ by one, unlike the other demos,
            // where both are equal.
            node.WriteText("ActValue", "21", false);
            node.WriteText("ProcValue", "22", false);
            node.WriteText("SmartIconType", "temperature", false);
            node.WriteText("PosP", posP, false);
            node.WriteText("PosX", posX, false);
            node.WriteText("PosY", posY, false);

            return node.EntryName;
        }

        /// <summary>
        /// The instantiate demo meteo temp.
        /// </summary>
        /// <param name="posP">
        /// The pos p.
        /// </param>
        /// <param name="posX">
        /// The pos x.
        /// </param>
        /// <param name="posY">
        /// The pos y.
        /// </param>
        /// <returns>
        /// The <see cref="string"/>.
        /// </returns>
        public static string InstantiateDemoMeteoTemp(string posP, string posX, string posY)
        {
            int index = 0;
            HBNode node = HBNode.GetNode(HouseBaseType.Meteo, GlobalParameters.HouseBaseRoot).GetSubNode("Demo");
            // This is the same free-name search, among meteo nodes.
            while (node.Exists() && index < 100)
            {
                node = HBNode.GetNode(HouseBaseType.Meteo, GlobalParameters.HouseBaseRoot).GetSubNode("Demo_" + ++index);
            }

            node.MakePath();

            node.WriteText("Type", "Demo.Meteo", false);
            node.WriteText("Interface", "Demo.Meteo", false);
            node.WriteText("Description", "Demo Temperatur", false);
            // Unit, format and value type are written directly; the ValueFormat "0.0" matches the
            // one-decimal ActValue "20.3" below.
            node.WriteText("Unit", "°C", false);
            node.WriteText("ValueFormat", "0.0", false);
            node.WriteText("ValueType", "TEMP", false);
            node.WriteText("ValueDescription", "Temperatur", false);
            // The meteo demo also carries the director's ProcTemperature, heating, cooling and
            // valve keys with the same values.
            node.WriteText("ProcTemperature", "40", false);
            node.WriteText("IsHeating", "1", false);
            node.WriteText("IsCooling", "0", false);
            node.WriteText("ValveInPercent", "40", false);
            node.WriteText("ActValue", "20.3", false);
            node.WriteText("SmartIconType", "temperature", false);
            node.WriteText("PosP", posP, false);
            node.WriteText("PosX", posX, false);
            node.WriteText("PosY", posY, false);

            return node.EntryName;
        }
    }
}
