using System.Collections.Generic;

namespace InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper
{
    /// <summary>
    /// One function of the script assistant's catalogue. An element whose FunctionName and
    /// Categories are null stands for a name the catalogue does not know.
    /// </summary>
    public class FunctionElement
    {
        public FunctionElement()
        {
            Parameters = new List<ParamStruct>();
            Parameternames = new List<string>();
            Difficulty = 1;
        }

        /// <summary>
        /// The name scripts call the function by.
        /// </summary>
        public string FunctionName { get; set; }

        /// <summary>
        /// The text of the function's button.
        /// </summary>
        public string Caption { get; set; }

        /// <summary>
        /// The groups it is listed under (Dimmer, Shutter, Relais, Time, ...; Getter for the ones
        /// that give a value).
        /// </summary>
        public List<string> Categories { get; set; }

        /// <summary>
        /// 1 for every user; higher ones are shown in the advanced mode.
        /// </summary>
        public int Difficulty { get; set; }

        public string FunctionDescription { get; set; }

        public string FunctionLongDescription { get; set; }

        /// <summary>
        /// The text the assistant inserts for the call.
        /// </summary>
        public string FunctionInserter { get; set; }

        public string ReturnType { get; set; }

        public string ReturnDescription { get; set; }

        public List<ParamStruct> Parameters { get; set; }

        public List<string> Parameternames { get; set; }
    }

    /// <summary>
    /// One parameter of a catalogue function.
    /// </summary>
    public class ParamStruct
    {
        public string Parametername { get; set; }

        public string ParameterType { get; set; }

        public string ParameterDisplayName { get; set; }

        public string ParameterDescription { get; set; }

        public List<string> ParameterHelpers { get; set; }
    }

    /// <summary>
    /// The catalogue in one language.
    /// </summary>
    public class FunctionCatalogue
    {
        private readonly List<FunctionElement> _functions;

        public FunctionCatalogue(List<FunctionElement> functions)
        {
            _functions = functions;
        }

        /// <summary>
        /// A copy of the list, which the pickers sort and filter.
        /// </summary>
        public List<FunctionElement> GetFunctionList()
        {
            return new List<FunctionElement>(_functions);
        }
    }
}
