using System;
using System.Collections.Generic;
using HouseBaseData;

namespace ScriptRunner.Engine
{
    /// <summary>
    /// What one run of a script sees: the data root, the node the script belongs to, the values
    /// TEXT, VALUE and P1..P9 handed in (and read back after the run), and its own variables.
    /// </summary>
    public class ScriptContext
    {
        /// <summary>VALUE when the caller hands in none.</summary>
        public const double NoValue = double.MinValue;

        private readonly Dictionary<string, object> _variables = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        private readonly string _houseBaseRoot;

        public ScriptContext(string houseBaseRoot, HBNode node)
        {
            Node = node;
            _houseBaseRoot = houseBaseRoot;
            Value = NoValue;
        }

        /// <summary>
        /// The data root given, else the node's own root, else the program's (read when a call
        /// first needs it, so scripts without device calls need none).
        /// </summary>
        public string HouseBaseRoot
        {
            get
            {
                if (!string.IsNullOrEmpty(_houseBaseRoot)) return _houseBaseRoot;
                string nodeRoot = Node != null ? Node.HouseBaseRootOrBestGuess : null;
                return !string.IsNullOrEmpty(nodeRoot) ? nodeRoot : HouseBaseData.GlobalParameters.HouseBaseRoot;
            }
        }

        public HBNode Node { get; private set; }

        public string Text { get; set; }

        public double Value { get; set; }

        /// <summary>P1..P9 at index 1..9.</summary>
        public string[] P { get; } = new string[10];

        /// <summary>Set by "Exit Sub": the rest of the script is skipped.</summary>
        public bool Exited { get; set; }

        /// <summary>
        /// Reads a variable: TEXT, VALUE, P1..P9 or one the script set. False if there is none.
        /// </summary>
        public bool TryGetVariable(string name, out object value)
        {
            int p = ParameterIndex(name);
            if (p > 0)
            {
                value = P[p];
                return true;
            }
            if (name.Equals("TEXT", StringComparison.OrdinalIgnoreCase))
            {
                value = Text;
                return true;
            }
            if (name.Equals("VALUE", StringComparison.OrdinalIgnoreCase))
            {
                // No value handed in reads as Empty.
                value = Value == NoValue ? null : (object)Value;
                return true;
            }
            return _variables.TryGetValue(name, out value);
        }

        public void SetVariable(string name, object value)
        {
            int p = ParameterIndex(name);
            if (p > 0)
                P[p] = Values.ToText(value);
            else if (name.Equals("TEXT", StringComparison.OrdinalIgnoreCase))
                Text = Values.ToText(value);
            else if (name.Equals("VALUE", StringComparison.OrdinalIgnoreCase))
                Value = value == null ? NoValue : Values.ToDouble(value);
            else
                _variables[name] = value;
        }

        private static int ParameterIndex(string name)
        {
            if (name.Length == 2 && (name[0] == 'P' || name[0] == 'p') && name[1] >= '1' && name[1] <= '9')
                return name[1] - '0';
            return 0;
        }
    }
}
