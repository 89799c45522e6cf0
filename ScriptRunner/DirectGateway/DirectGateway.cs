using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using HouseBaseData;
using ScriptRunner.Engine;

namespace ScriptRunner.DirectGateway
{
    /// <summary>
    /// The direct gateway of one interface node: the queue of raw commands that scripts send to
    /// the interface (DirectGatewaySendValue), and the raw values the interface receives, each of
    /// which runs the interface's change script for that address.
    /// Layout under the interface node (shared with InterfacesAndClasses.DirectGateway, 224):
    /// DirectGateway/InQueue/&lt;one folder per command&gt; with NodeName, NumValue, StrValue
    /// (and Type); DirectGateway/Values/&lt;NodeName&gt; the last value received;
    /// Etc/DirektGateway/Prg_&lt;NodeName&gt;.prg the change scripts (written on the interface's
    /// configuration page).
    /// </summary>
    public class DirectGateway
    {
        private readonly HBNode _interfaceNode;

        public DirectGateway(HBNode interfaceNode)
        {
            _interfaceNode = interfaceNode;
        }

        private string QueuePath
        {
            get { return Path.Combine(_interfaceNode.HouseBasePath, "DirectGateway", "InQueue"); }
        }

        private HBNode ValuesNode
        {
            get { return new HBNode(Path.Combine(_interfaceNode.HouseBasePath, "DirectGateway", "Values")); }
        }

        private string ProgramsPath
        {
            get { return Path.Combine(_interfaceNode.HouseBasePath, "Etc", "DirektGateway"); }
        }

        /// <summary>
        /// The addresses that have a change script (Prg_&lt;address&gt;.prg), without prefix and
        /// extension.
        /// </summary>
        public List<string> GetPrgNames()
        {
            if (!Directory.Exists(ProgramsPath)) return new List<string>();
            return Directory.GetFiles(ProgramsPath)
                .Where(f => f.EndsWith(".prg", StringComparison.OrdinalIgnoreCase)
                            && Path.GetFileName(f).StartsWith("Prg_", StringComparison.OrdinalIgnoreCase))
                .Select(f => Path.GetFileNameWithoutExtension(f).Substring(4))
                .OrderBy(n => n, StringComparer.Ordinal)
                .ToList();
        }

        /// <summary>
        /// Puts one command into the queue: <paramref name="value"/> as StrValue, its number (0 if
        /// it is none) as NumValue.
        /// </summary>
        public void SendValue(string nodeName, string value, string type)
        {
            double number;
            if (!Values.TryParse(value, out number)) number = 0;
            Directory.CreateDirectory(QueuePath);
            string name = DateTime.Now.ToString("yyyyMMddHHmmssfff", CultureInfo.InvariantCulture) + "_" + Guid.NewGuid().ToString("N").Substring(0, 8);
            // Written under a "~" name and then renamed, so a reader never sees half a command.
            string temp = Path.Combine(QueuePath, "~" + name);
            var command = new HBNode(temp);
            command.WriteText("NodeName", nodeName ?? string.Empty);
            command.WriteText("NumValue", number.ToString(CultureInfo.InvariantCulture));
            command.WriteText("StrValue", value ?? string.Empty);
            command.WriteText("Type", type ?? string.Empty);
            Directory.Move(temp, Path.Combine(QueuePath, name));
        }

        /// <summary>
        /// Takes all queued commands, oldest first, out of the queue.
        /// </summary>
        public List<DirectGatewayCommand> GetAllOutCommands()
        {
            var commands = new List<DirectGatewayCommand>();
            if (!Directory.Exists(QueuePath)) return commands;
            foreach (string dir in Directory.GetDirectories(QueuePath).OrderBy(d => Path.GetFileName(d), StringComparer.Ordinal))
            {
                if (Path.GetFileName(dir).StartsWith("~")) continue;
                var node = new HBNode(dir);
                double number;
                Values.TryParse(node.ReadText("NumValue", "0"), out number);
                commands.Add(new DirectGatewayCommand
                {
                    NodeName = node.ReadText("NodeName"),
                    StrValue = node.ReadText("StrValue"),
                    RealValue = number,
                    Type = node.ReadText("Type", "STD", true)
                });
                Directory.Delete(dir, true);
            }
            return commands;
        }

        /// <summary>
        /// A number received for <paramref name="nodeName"/>: stored as its last value, then its
        /// change script runs with VALUE, TEXT and P1..P9 set. Returns the script's error text
        /// (empty on success or if there is no script).
        /// </summary>
        public string InNumValue(string nodeName, double value, string text = null, string p1 = null, string p2 = null, string p3 = null,
            string p4 = null, string p5 = null, string p6 = null, string p7 = null, string p8 = null, string p9 = null)
        {
            ValuesNode.WriteText(nodeName, value.ToString(CultureInfo.InvariantCulture));
            return RunChangeScript(nodeName, text, value, p1, p2, p3, p4, p5, p6, p7, p8, p9);
        }

        /// <summary>
        /// A text received for <paramref name="nodeName"/>: stored as its last value, then its
        /// change script runs with TEXT and VALUE set.
        /// </summary>
        public string InStringValue(string nodeName, double value, string text)
        {
            ValuesNode.WriteText(nodeName, text ?? string.Empty);
            return RunChangeScript(nodeName, text, value, null, null, null, null, null, null, null, null, null);
        }

        private string RunChangeScript(string nodeName, string text, double value, string p1, string p2, string p3,
            string p4, string p5, string p6, string p7, string p8, string p9)
        {
            string file = Path.Combine(ProgramsPath, "Prg_" + nodeName + ".prg");
            if (!File.Exists(file)) return string.Empty;
            string script = File.ReadAllText(file, System.Text.Encoding.Default);
            // Interfaces are kept in <root>/Interface/<name>.
            string root = _interfaceNode.HouseBaseRootOrBestGuess ?? Path.GetDirectoryName(Path.GetDirectoryName(_interfaceNode.HouseBasePath));
            return ScriptRunnerWrapper.RunScript(root, _interfaceNode, null, script, text, value,
                p1, p2, p3, p4, p5, p6, p7, p8, p9);
        }
    }

    /// <summary>
    /// One command of the direct gateway's queue.
    /// </summary>
    public class DirectGatewayCommand
    {
        /// <summary>The address the command is for (e.g. a group address).</summary>
        public string NodeName { get; set; }

        /// <summary>The value as sent.</summary>
        public string StrValue { get; set; }

        /// <summary>The value as a number (0 if it is none).</summary>
        public double RealValue { get; set; }

        /// <summary>The value rounded to a whole number.</summary>
        public int NumValue
        {
            get { return (int)Math.Round(RealValue, MidpointRounding.ToEven); }
        }

        /// <summary>How the interface encodes the value (STD, BIT, STR, ...).</summary>
        public string Type { get; set; }
    }
}
