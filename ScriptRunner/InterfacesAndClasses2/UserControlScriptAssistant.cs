using System;
using System.Collections.Generic;
using System.Linq;
using InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper;

namespace InterfacesAndClasses2.ScriptRunner
{
    /// <summary>
    /// The script assistant's function catalogue. Its source, a function list per language, is
    /// not in the tree; the catalogue lists what the engine implements
    /// (<see cref="global::ScriptRunner.Engine.Functions.Names"/>), by name, in every language.
    /// </summary>
    public static class UserControlScriptAssistant
    {
        private static readonly string[] TimeFunctions =
            { "Now", "Date", "Time", "Hour", "Minute", "Second", "Day", "Month", "Year", "Weekday" };

        private static readonly string[] DeviceKinds = { "Dimmer", "Shutter", "Relais" };

        private static readonly FunctionCatalogue Catalogue = new FunctionCatalogue(Build());

        public static FunctionCatalogue XmlToFunctionMaperDe
        {
            get { return Catalogue; }
        }

        public static FunctionCatalogue XmlToFunctionMaperEn
        {
            get { return Catalogue; }
        }

        public static FunctionCatalogue XmlToFunctionMaperFr
        {
            get { return Catalogue; }
        }

        /// <summary>
        /// The catalogue's entry for the function a script calls (name case ignored); for a name
        /// it does not know, an element with no name and no categories.
        /// </summary>
        public static FunctionElement UserSelectedCommand(string functionName, string language)
        {
            return Catalogue.GetFunctionList().FirstOrDefault(f => string.Equals(f.FunctionName, functionName, StringComparison.OrdinalIgnoreCase))
                ?? new FunctionElement();
        }

        private static List<FunctionElement> Build()
        {
            var functions = new List<FunctionElement>();
            foreach (string name in global::ScriptRunner.Engine.Functions.Names.OrderBy(n => n, StringComparer.OrdinalIgnoreCase))
            {
                var categories = new List<string>();
                categories.AddRange(DeviceKinds.Where(kind => name.IndexOf(kind, StringComparison.OrdinalIgnoreCase) >= 0));
                if (TimeFunctions.Contains(name, StringComparer.OrdinalIgnoreCase))
                {
                    categories.Add("Time");
                }
                // The VBScript functions all give a value; of the device functions, those named
                // Get... and Is... do.
                if (global::ScriptRunner.Engine.Functions.BuiltIn.Contains(name) || name.StartsWith("Get") || name.StartsWith("Is"))
                {
                    categories.Add("Getter");
                }
                functions.Add(new FunctionElement { FunctionName = name, Caption = name, FunctionInserter = name, Categories = categories });
            }
            return functions;
        }
    }
}
