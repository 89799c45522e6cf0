using System;
using System.Collections.Generic;
using HouseBaseData.Actors;
using VBScriptParser;

namespace HouseBaseData.LocalFunction
{
    /// <summary>
    /// The local-function rules of one sensor: its trigger programs ("Prg_Press", "Prg_Input", ...)
    /// hold "LocalFunction actor, code, p1, p2, p3" lines, which the gateway runs itself, without
    /// the server. Each program gives the action its name stands for.
    /// </summary>
    public class LocalFunctionSensor
    {
        /// <summary>
        /// Trigger program → action the controller reports for it.
        /// </summary>
        private static readonly Dictionary<string, ELocalFunctionAction> Actions = new Dictionary<string, ELocalFunctionAction>(StringComparer.InvariantCultureIgnoreCase)
        {
            { "Prg_Short", ELocalFunctionAction.Single_Click },
            { "Prg_Long", ELocalFunctionAction.Long_Click },
            { "Prg_XLong", ELocalFunctionAction.Xlong_Click },
            { "Prg_Press", ELocalFunctionAction.Push },
            { "Prg_Rel", ELocalFunctionAction.Release },
            { "Prg_Input", ELocalFunctionAction.Set_IstWert },
            { "Prg_Alarm1", ELocalFunctionAction.Analog_Push },
            { "Prg_Alarm1Reset", ELocalFunctionAction.Analog_Release }
        };

        private readonly HBDevice _sensor;
        private readonly List<string> _programs;

        public LocalFunctionSensor(string houseBasePath, List<string> programs)
        {
            _sensor = new HBDevice(houseBasePath);
            _programs = programs;
        }

        /// <summary>
        /// A wind sensor: every shutter that names it as wind-speed sensor (and has wind
        /// protection on) gets the measured value, so the controller can close it by itself.
        /// </summary>
        public bool ToCheckWindSpeedMeteoLinkInShutter { get; set; }

        public bool IsLocalFunctionSupported => _sensor.IsLocalFunctionSupported;

        public List<LocalFunctionMapEntry> GetLocalFunctionMap()
        {
            var map = new List<LocalFunctionMapEntry>();
            string sensor = _sensor.HouseBasePathRelative;
            foreach (string program in _programs)
            {
                Actions.TryGetValue(program, out ELocalFunctionAction action);
                foreach (VBParser.LocalFunctionData data in VBParser.ParseLocalFunction(_sensor.ReadText(program)))
                {
                    System.Enum.TryParse(data.FunctionCode?.Trim('"'), true, out ELocalFunctionCode code);
                    map.Add(new LocalFunctionMapEntry
                    {
                        Sensor = sensor,
                        Actor = data.Actor?.Trim('"'),
                        LocalFunctionAction = action,
                        LocalFunctionCode = code,
                        P1 = data.P1,
                        P2 = data.P2,
                        P3 = data.P3
                    });
                }
            }

            if (ToCheckWindSpeedMeteoLinkInShutter)
            {
                foreach (HBShutter shutter in HBShutter.FindAll(_sensor.HouseBaseRootOrBestGuess))
                {
                    if (!shutter.IsLocalFunctionSupported || !shutter.Weather.WindSpeedActivated) continue;
                    if (!string.Equals(shutter.Weather.WindSpeedMeteoLink, _sensor.EntryName, StringComparison.InvariantCultureIgnoreCase)) continue;
                    map.Add(new LocalFunctionMapEntry
                    {
                        Sensor = sensor,
                        Actor = shutter.HouseBasePathRelative,
                        LocalFunctionAction = ELocalFunctionAction.Set_IstWert,
                        LocalFunctionCode = ELocalFunctionCode.Set_IstWert
                    });
                }
            }
            return map;
        }
    }
}
