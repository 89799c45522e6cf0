using System;
using System.Collections.Specialized;
using System.Linq;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.LocalFunction;
using HouseBaseData.Panel;
using InterfacesAndClasses;

/// <summary>
/// The program builder of a relation drawn on the map (~/Panels/Computer/Map/PopUpCreateRelation.aspx):
/// the commands a sensor's program can send to an actor, and their local-function form.
/// </summary>
public static partial class HouseBaseHelper
{
    /// <summary>
    /// The macro that puts the actor's on command in the sensor's "on" program and its off command
    /// in the "off" program (a rocker switch).
    /// </summary>
    private const string MACRO_ON_OFF = "#MacroOnOff";

    /// <summary>
    /// The script command of a relation → the local function the gateway runs instead
    /// (<see cref="ELocalFunctionCode"/>).
    /// </summary>
    private static readonly (string Command, ELocalFunctionCode Code)[] LocalFunctionCodes =
    {
        ("RelaisOn", ELocalFunctionCode.ON),
        ("RelaisOff", ELocalFunctionCode.OF),
        ("ToggleRelais", ELocalFunctionCode.TG),
        ("DimmerOff", ELocalFunctionCode.OF),
        ("ToggleDimmerX", ELocalFunctionCode.TG),
        ("ToggleDimmer", ELocalFunctionCode.TG),
        ("ShutterUp", ELocalFunctionCode.UP),
        ("ShutterDown", ELocalFunctionCode.DN),
        ("ShutterStop", ELocalFunctionCode.SP)
    };

    /// <summary>
    /// The commands the sensor's program can send to the actor (text → URL-encoded command), from
    /// the panel buttons' command lists of the actor's type, with the actor named and without the
    /// button's state test ("|..."); a command is listed once. A switch with an on and an off
    /// program gets the on/off macro first.
    /// </summary>
    public static OrderedDictionary GetPopularCommands(HouseBaseAccess actor, HouseBaseAccess sensor)
    {
        var commands = new OrderedDictionary();
        if (GetHouseBaseType(actor.HauseBasePath) == HouseBaseType.Relais && sensor.ExistsText("Prg_On") && sensor.ExistsText("Prg_Off"))
        {
            commands.Add(MACRO_ON_OFF, MACRO_ON_OFF);
        }
        foreach (ListItem item in new HBPanelNodeButton(actor.HauseBasePath).GetCommandsForType(GetHouseBaseType(actor.HauseBasePath)))
        {
            if (String.IsNullOrEmpty(item.Value))
            {
                continue;
            }
            string command;
            string stateTest;
            HBPanelNode.CreateCommandWithReturn(actor.EntryName, item.Value.Replace("%speed%", "0"), out command, out stateTest);
            command = command.Trim();
            var encodedCommand = Visi2Helper.UrlEncode(command);
            if (commands.Values.Cast<string>().Contains(encodedCommand))
            {
                continue;
            }
            // A list item without text shows its value; the command with the actor named stands for it then.
            var text = item.Text == item.Value || commands.Contains(item.Text) ? command : item.Text;
            commands.Add(text, encodedCommand);
        }
        return commands;
    }

    /// <summary>
    /// The programs a macro fills (program → command): the on/off macro puts "RelaisOn" in Prg_On and
    /// "RelaisOff" in Prg_Off. Any other name fills nothing.
    /// </summary>
    public static OrderedDictionary GetMacroCommands(string macro, HouseBaseAccess actor)
    {
        var commands = new OrderedDictionary();
        if (macro == MACRO_ON_OFF)
        {
            commands.Add("Prg_On", "RelaisOn \"" + actor.EntryName + "\"");
            commands.Add("Prg_Off", "RelaisOff \"" + actor.EntryName + "\"");
        }
        return commands;
    }

    /// <summary>
    /// True when the gateway can run the command itself: both devices support local functions on
    /// gateways of the same type (<see cref="LocalFunctionHelper"/>) and the command (or, for a macro,
    /// each of its commands) has a local function.
    /// </summary>
    public static bool IsLocalFunctionSupported(HouseBaseAccess actor, HouseBaseAccess sensor, string command)
    {
        if (String.IsNullOrEmpty(command) || !LocalFunctionHelper.IsLocalFunctionSupported(new HBDevice(actor.HauseBasePath), new HBDevice(sensor.HauseBasePath)))
        {
            return false;
        }
        if (command.StartsWith("#Macro"))
        {
            var macroCommands = GetMacroCommands(command, actor);
            return macroCommands.Count > 0 && macroCommands.Values.Cast<string>().All(c => GetLocalFunctionCode(c) != ELocalFunctionCode.None);
        }
        return GetLocalFunctionCode(command) != ELocalFunctionCode.None;
    }

    /// <summary>
    /// The local-function line for a command: "LocalFunction "&lt;actor's path in the data root&gt;", "&lt;code&gt;"",
    /// as the gateway's local-function map reads it; a command without a local function stays as it is.
    /// </summary>
    public static string ConvertFunctionToLocalFunction(HouseBaseAccess actor, string command)
    {
        var code = GetLocalFunctionCode(command);
        if (code == ELocalFunctionCode.None)
        {
            return command;
        }
        return "LocalFunction \"" + new HBNode(actor.HauseBasePath).HouseBasePathRelative + "\", \"" + code + "\"";
    }

    private static ELocalFunctionCode GetLocalFunctionCode(string command)
    {
        var name = command.Trim().Split(' ', '(')[0];
        return LocalFunctionCodes.FirstOrDefault(c => c.Command.Equals(name, StringComparison.OrdinalIgnoreCase)).Code;
    }
}
