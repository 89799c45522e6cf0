/*
 * On a random 5–10 s timer, asks LocalFunctionInterface whether the local function map must be
 * refreshed for the current devices. If it must, it emits DelSensorenAssignment followed by the
 * full, sorted list of sensor assignments, so the gateway's table is replaced rather than patched.
 * Each map entry is converted by finding the sensor and actor addresses, writing the gateway
 * number into them, mapping the action and function codes to gateway enums, and parsing up to
 * three byte parameters. GalraTorInterface.CheckForChanges calls this with its device list and
 * gateway number. Conversion errors drop single entries, while errors in the refresh are logged
 * for the whole check.
 */
using HouseBaseData;
using HouseBaseData.Log;
using HouseBaseData.LocalFunction;
using System;
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using HouseBaseData.Interface;
using GarsaVex.GalraTorActorsAndSensorsElements;

namespace GarsaVex
{
    /// <summary>
    /// Turns the house's local sensor-to-actor function map into OblerioSensorAssignment telegrams for
    /// the gateway.
    /// </summary>
    public class GalraTorLocalFunction
    {
        /// <summary>
        /// Built on first access from the interface and logger, then reused.
        /// </summary>
        private LocalFunctionInterface? _localFunctionInterface = null;
        private GalraTorInterface _hbInterface;
        private ILog? _logger = null;
        /// <summary>
        /// Chosen once per instance: Random.Next(5000, 10000) gives 5000 to 9999 ms between checks.
        /// </summary>
        private TimeSpan _timeToCheck;
        /// <summary>
        /// Starting at construction time means the first check waits a full interval.
        /// </summary>
        private DateTime _lastCheckedDateTime = DateTime.Now;

        public GalraTorLocalFunction(GalraTorInterface houseBaseInterface, ILog? logger = null)
        {
            _hbInterface = houseBaseInterface;
            _logger = logger;
            _timeToCheck = TimeSpan.FromMilliseconds((new Random()).Next(5000, 10000));
        }

        public LocalFunctionInterface LocalFunctionInterface
        {
            get
            {
                if (_localFunctionInterface == null) // Lazy initialization
                {
                    _localFunctionInterface = new LocalFunctionInterface(_hbInterface, _logger);
                }

                return _localFunctionInterface;
            }
        }

        public List<OblerioData> CheckForChanges(IList<HBDevice> actorsAndSensors, uint galraTorSpsNumber)
        {
            List<OblerioData> oblerioOutData = new List<OblerioData>();

            TimeSpan timeSinceLastChecked = DateTime.Now.Subtract(_lastCheckedDateTime);
            // Throttle: an early return sends nothing and leaves the timestamp unchanged.
            if (timeSinceLastChecked <= _timeToCheck)
            {
                return oblerioOutData;
            }
            _lastCheckedDateTime = DateTime.Now;

            try
            {
                // Only when the refresh reports a change is anything sent: first the delete
                // command, then every assignment. If an exception escapes, it is logged and
                // whatever was added so far is returned.
                if (LocalFunctionInterface.ForceUpdateLocalFunctionMap(actorsAndSensors))
                {
                    oblerioOutData.Add(new OblerioCommand(ETypCommand.DelSensorenAssignment, 0, 0, 0, 0));
                    oblerioOutData.AddRange(GetLocalFunctionMap(galraTorSpsNumber));
                }
            }
            catch (Exception ex)
            {
                _logger?.LogAction($"Exception in HasChanges() LocalFunctionMap:  ({ex.Message})  stacktrace{ex.StackTrace}");
            }

            return oblerioOutData;
        }

        /// <summary>
        /// Entries that cannot be converted are logged and skipped, so one bad entry does not block
        /// the rest. The result is sorted according to OblerioSensorAssignment's comparison.
        /// </summary>
        public List<OblerioSensorAssignment> GetLocalFunctionMap(uint galraTorSpsNumber)
        {
            // The map is read at call time, after ForceUpdateLocalFunctionMap may have refreshed
            // it.
            var localFunction = LocalFunctionInterface.LocalFunctionMap;

            var ret = new List<OblerioSensorAssignment>();

            foreach (var mapEntry in localFunction)
            {
                // Null entries are skipped without logging.
                if (mapEntry != null)
                {
                    try
                    {
                        ret.Add(ConvertToOblerio(mapEntry, galraTorSpsNumber));
                    }
                    catch (Exception ex) when (ex is OblerioException || ex is FormatException || ex is OverflowException || ex is InvalidCastException)
                    {
                        _logger?.LogAction("[ERR] " + ex.Message);
                    }
                }
            }

            // Sorting gives the same map the same telegram order each time it is sent.
            ret.Sort();

            return ret;
        }

        /// <summary>
        /// Builds one assignment. The sensor must be a known device, or OblerioException is thrown.
        /// Its address gets the given gateway number.
        /// </summary>
        private OblerioSensorAssignment ConvertToOblerio(LocalFunctionMapEntry mapEntry, uint galraTorSpsNumber)
        {
            GalraTorAddress? sensor;
            // A direct cast: a device found here that does not implement IGarsaVexSensor
            // throws InvalidCastException, which the per-entry skip above also takes.
            var deviceSensor = (IGarsaVexSensor)_hbInterface.GalraTorActorsAndSensors.GetActorOrSensorByPath(mapEntry.Sensor.ToString()); // wird beim Sensor verwendet
            if (deviceSensor != null)
            {
                sensor = deviceSensor.Address;
                sensor.SetGatewayNumberInOblerioAddress(galraTorSpsNumber);
            }
            else throw new OblerioException("[ERR] LocalFunctionMap entry cannot be converted, sensor '" + mapEntry.Sensor?.ToString() + "' not found");




            // Actions not listed stay Unbekannt. Analog_Push and Analog_Release map to the same
            // Press and Release as the digital ones.
            EAktionDi aktion = EAktionDi.Unbekannt;
            switch (mapEntry.LocalFunctionAction)
            {
                case ELocalFunctionAction.Single_Click: aktion = EAktionDi.SingleClick; break;
                case ELocalFunctionAction.Long_Click: aktion = EAktionDi.LongClick; break;
                case ELocalFunctionAction.Xlong_Click: aktion = EAktionDi.XlongClick; break;
                case ELocalFunctionAction.Push: aktion = EAktionDi.Press; break;
                case ELocalFunctionAction.Release: aktion = EAktionDi.Release; break;
                case ELocalFunctionAction.Set_IstWert: aktion = EAktionDi.SetIstWert; break;
                case ELocalFunctionAction.Analog_Push: aktion = EAktionDi.Press; break;
                case ELocalFunctionAction.Analog_Release: aktion = EAktionDi.Release; break;
            }

            GalraTorAddress? actor;
            var deviceActor = (IGarsaVexActor)_hbInterface.GalraTorActorsAndSensors.GetActorOrSensorByPath(mapEntry.Actor.ToString());
            // A known actor supplies its AddressSet. Otherwise the actor path is looked up as a
            // device folder under the house path, and its interface must exist and have this
            // interface's Type.
            if (deviceActor != null)
            {
                actor = deviceActor.AddressSet;
                actor.SetGatewayNumberInOblerioAddress(galraTorSpsNumber); // überschreibt die Gateway Nummer im String mit "Address" im Interface
            }
            else
            {
                var tmp = System.IO.Path.Combine(_hbInterface.HouseBaseRootClass.HouseBasePath, mapEntry.Actor.ToString());
                var actorDevice = new HBDevice(tmp);

                if (!actorDevice.Exists()) throw new OblerioException("[ERR] LocalFunctionMap entry cannot be converted, actor '" + mapEntry.Actor?.ToString() + "' not found. --> Check the program: '" + mapEntry.LocalFunctionAction.ToString() + "' from sensor: '" + mapEntry.Sensor?.ToString() + "'");

                HBZalsazoGatewayInterface interf = HBZalsazoGatewayInterface.FindByName(_hbInterface.HouseBaseRootClass.HouseBasePath, actorDevice.Interface);

                if (!interf.Exists()) throw new OblerioException("[ERR] LocalFunctionMap entry cannot be converted, Interface '" + actorDevice.Interface + "' not found. --> Check the program: '" + mapEntry.LocalFunctionAction.ToString() + "' from sensor: '" + mapEntry.Sensor?.ToString() + "'");
                if (!string.Equals(interf.Type, _hbInterface.Type, StringComparison.CurrentCultureIgnoreCase)) throw new OblerioException("[ERR] LocalFunctionMap entry cannot be converted, Interface '" + interf.EntryName + "' is not the same type. --> Check the program: '" + mapEntry.LocalFunctionAction.ToString() + "' from sensor: '" + mapEntry.Sensor?.ToString() + "'");

                actor = new GalraTorAddress().Parse(actorDevice.Address); // DaliGroups haben nur eine Adr und keine AdrSet!

                // The gateway number comes from the actor's own interface, so an actor behind
                // another gateway of the same type is addressed there. A number that is not 0..63
                // leaves the parsed address unchanged.
                if (uint.TryParse(interf.Address, out uint number) && number <= 63)
                {
                    actor.SetGatewayNumberInOblerioAddress(number);
                }
            }
            // Subtype stays 1 unless a 6, 8, 12 or 16-bit set value selects 10, 11, 12 or 13.
            // Codes not listed leave evt as Unbekannt.
            byte subtype = 1;
            EFunktionEvent evt = EFunktionEvent.Unbekannt;
            switch (mapEntry.LocalFunctionCode)
            {
                case ELocalFunctionCode.Einschalten: evt = EFunktionEvent.Ein; break;
                case ELocalFunctionCode.Ausschalten: evt = EFunktionEvent.Aus; break;
                case ELocalFunctionCode.Toggeln: evt = EFunktionEvent.Toggle; break;
                case ELocalFunctionCode.Heller: evt = EFunktionEvent.AufHeller; break;
                case ELocalFunctionCode.Dunkler: evt = EFunktionEvent.AbDunkler; break;
                case ELocalFunctionCode.Hell_Dunkel: evt = EFunktionEvent.HellerDunkler; break;
                case ELocalFunctionCode.Stopp: evt = EFunktionEvent.Stopp; break;
                case ELocalFunctionCode.Set_Wert_4bit: evt = EFunktionEvent.Set; break;
                case ELocalFunctionCode.Set_Wert_6bit: subtype = 10; evt = EFunktionEvent.Set; break;
                case ELocalFunctionCode.Set_Wert_8bit: subtype = 11; evt = EFunktionEvent.Set; break;
                case ELocalFunctionCode.Set_Wert_12bit: subtype = 12; evt = EFunktionEvent.Set; break;
                case ELocalFunctionCode.Set_Wert_16bit: subtype = 13; evt = EFunktionEvent.Set; break;
                case ELocalFunctionCode.Set_IstWert: evt = EFunktionEvent.SetIstWert; break;
                case ELocalFunctionCode.Get_IstWert: evt = EFunktionEvent.GetIstWert; break;
            }

            // Byte.Parse throws FormatException or OverflowException for text that is not a number
            // or is above 255. The skip in GetLocalFunctionMap catches both, so only this entry is
            // left out.
            var p1 = !string.IsNullOrWhiteSpace(mapEntry.P1) ? Byte.Parse(mapEntry.P1) : (byte)0;
            var p2 = !string.IsNullOrWhiteSpace(mapEntry.P2) ? Byte.Parse(mapEntry.P2) : (byte)0;
            var p3 = !string.IsNullOrWhiteSpace(mapEntry.P3) ? Byte.Parse(mapEntry.P3) : (byte)0;

            var funcParameter = (byte)0;
            // For "S." actor addresses with a Set event, the parameters are shifted. Example:
            // Set_Wert_8bit with P1=5, P2=200 gives p1=11, p2=5, p3=11 and funcParameter=200.
            // Otherwise funcParameter stays 0.
            if (actor.GetAltaVioAddress().StartsWith("S.") && evt == EFunktionEvent.Set)
            {
                funcParameter = p2;
                p2 = p1;
                p1 = subtype;
                p3 = subtype;
            }

            return new OblerioSensorAssignment(sensor, aktion, actor, evt, p1, p2, p3, funcParameter);
        }
    }
}
