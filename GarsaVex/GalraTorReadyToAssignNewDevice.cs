/*
 * Builds ready-to-assign entries for one gateway interface from the device tree a cloud gateway
 * reports, so that new actors and sensors can be offered for assignment. UpdateReadyToAssign first
 * has the queue drop corrupt and non-existing entries. CreateDevices then walks every device,
 * sends each relay, dimmer, director, shutter, indicator, switch, alarm, meteo and meter element
 * to a Create method chosen by device type, and recurses into nested devices with the parent
 * address as card index. Each Create method parses the element address and skips elements the
 * interface or the queue already holds. It then builds display labels, identify data and extra
 * parameters and calls CreateOrMergeNewDeviceInQueue. All methods share one queue, created lazily
 * from the root path and the interface entry name, and DeleteReadyToAssignQueue removes this
 * interface's entries before the queue itself.
 */
using System;
using System.Collections.Generic;

using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Controls.CloudGateways;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Enum;
using HouseBaseData.Log;

using GarsaVex.DataStructure;
using GarsaVex.Helper;
using GarsaVex.GalraTorActorsAndSensorsElements;
using GarsaVex.GalraTorActorsAndSensorsElements.Garmefen;
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex
{
    /// <summary>
    /// Automatische Generierung einer Upnp Componente anhand der Oblerio Cloud Gateway 750-830.
    /// </summary>
    public class GalraTorReadyToAssignNewDevice
    {
        #region Felder

        /// <summary>
        /// GarsaVex Wurzelpfad
        /// </summary>
        readonly private string _houseBaseRootPath;

        /// <summary>
        /// altaVioDevice mit welchem diese Erweiterung verbunden ist
        /// </summary>
        readonly private GalraTorInterface _interface;

        /// <summary>
        /// Readyto Assign Device Queue
        /// </summary>
        private HBReadyToAssignQueue _hbReadyToAssignQueue = null;

        /// <summary>
        /// Logger
        /// </summary>
        readonly private ILog _logger = null;

        #endregion Felder


        #region Konstruktor

        /// <summary>
        /// Konstruktor 
        /// </summary>
        /// <param name="houseBaseRootPath">houseBaseRootPath</param>
        /// <param name="interfaceClass">oblerio75xInterface</param>
        /// <param name="logger">Logger</param>
        public GalraTorReadyToAssignNewDevice(string houseBaseRootPath, GalraTorInterface interfaceClass, ILog logger = null)
        {
            // The root path is stored unchanged and used only when the queue is first built, where
            // it becomes the first segment of the queue directory and is also passed to the queue
            // itself. A null root path therefore fails on the first read of HBReadyToAssignQueue,
            // because Path.Combine rejects null arguments, and not here.
            this._houseBaseRootPath = houseBaseRootPath;
            // The interface supplies every per-interface value used later: the entry name for the
            // queue directory and for filtering on delete, the actor and sensor collection for
            // duplicate checks, and the Description, DisplayName, DeviceAddress and Type copied
            // into each queued entry. It has to be set before the queue property or any Create
            // method is used.
            this._interface = interfaceClass;
            // The logger may be null, in which case CreateDevices skips logging its errors.
            this._logger = logger;
        }

        #endregion Konstruktor

        #region Properties

        /// <summary>
        /// ReadyToAssign Queue 
        /// </summary>
        public HBReadyToAssignQueue HBReadyToAssignQueue
        {
            // The getter builds the queue on first access and caches it in the field. Every method
            // here goes through this property rather than the field, so none of them can see a
            // null queue.
            get
            {
                // Only the first read creates the queue. Later reads return the same instance,
                // also after DeleteReadyToAssignQueue, because nothing in this class sets the
                // field back to null.
                if (_hbReadyToAssignQueue == null)
                {
                    // The directory is root, then "Controls", then "ReadyToAssign", then the
                    // interface entry name. With root "C:\hb" and entry name "GW1" on Windows the
                    // result is "C:\hb\Controls\ReadyToAssign\GW1", so each interface gets its own
                    // folder beneath the shared ReadyToAssign folder.
                    string directoryPath = System.IO.Path.Combine(_houseBaseRootPath, "Controls", "ReadyToAssign", _interface.EntryName);
                    // Besides the directory, the queue receives the root path and the entry name
                    // separately, so the queue knows which interface it belongs to and does not
                    // have to work that out from the path.
                    _hbReadyToAssignQueue = new HBReadyToAssignQueue(directoryPath, _houseBaseRootPath, _interface.EntryName);
                }
                // The same cached instance is returned to all callers, so entries created by one
                // Create method are visible to the ExistDeviceInQueue checks of the next.
                return _hbReadyToAssignQueue;
            }
        }

        #endregion Properties

        #region Public Methods

        /// <summary>
        /// ReadyToAssign 
        /// </summary>
        /// <param name="devices">neue Cloud Gateway</param>
        public void UpdateReadyToAssign(List<Device> devices)
        {
            // Cleanup runs before anything is created. Entries the queue drops here are gone by
            // the time the Create methods call ExistDeviceInQueue, so an element whose entry was
            // removed can be queued again in this same call.
            HBReadyToAssignQueue.DeleteCorruptAndNonExistingDevices();
            // The top-level call passes no card index, so cardIndex is the empty string for
            // devices in the given list and becomes a device address only for nested devices. When
            // devices is null, the cleanup above still runs and CreateDevices returns at once.
            CreateDevices(devices);
        }

        /// <summary>
        /// Löscht die ReadyToAssignElements
        /// </summary>
        private void DeleteReadyToAssign()
        {
            // This is the same cleanup UpdateReadyToAssign runs. Running it first means the loop
            // below enumerates only the entries the queue still keeps.
            HBReadyToAssignQueue.DeleteCorruptAndNonExistingDevices();
            // The argument true is passed to GetAllNewDevices as it stands. The loop does not
            // assume that the result holds only this interface's entries, so the name test below
            // is what limits the deletion.
            foreach (HBReadyToAssignDevice d in HBReadyToAssignQueue.GetAllNewDevices(true))
            {
                // Both names are trimmed and compared with the invariant culture, ignoring case,
                // so an entry whose Interface is " gw1 " matches an interface entry name of "GW1".
                // Entries of other interfaces are left untouched.
                if (string.Equals(d.Interface.Trim(), _interface.EntryName.Trim(), StringComparison.InvariantCultureIgnoreCase))
                {
                    // Each deletion has its own try block. A failing entry is skipped silently and
                    // the loop goes on with the rest, so one bad entry cannot block the deletion
                    // of the others.
                    try
                    {
                        // Only entries that passed the interface filter reach this call. Any
                        // exception it throws is discarded by the empty catch below and is not
                        // logged.
                        d.Delete();
                    }
                    catch (Exception)
                    {
                    }
                }
            }
        }

        /// <summary>
        /// Löscht die Sender-Device-Queue
        /// </summary>
        public void DeleteReadyToAssignQueue()
        {
            // Order matters here: first the entries of this interface are deleted one by one, then
            // the queue as a whole. Reversing the two would make DeleteReadyToAssign work on a
            // queue that has already been deleted.
            DeleteReadyToAssign();
            // The queue object stays cached in the field after this call. A later read of
            // HBReadyToAssignQueue therefore returns this deleted instance and does not build a
            // fresh one.
            HBReadyToAssignQueue.Delete();
        }

        #endregion Public Methods

        #region CreateReadyToAssign

        /// <summary>
        /// Erzeugt ein Einlern Geräte
        /// </summary>
        /// <param name="devices">Vorhandene Geräte in der Cloud-Station</param>
        /// <param name="cardIndex">Index des Moduls</param>
        private void CreateDevices(List<Device> devices, string cardIndex = "")
        {
            // A null list is ignored without logging and an empty list does nothing. This also
            // ends the recursion, although the recursive call below is only made for non-null
            // child lists.
            if (devices == null) return;
            // Each device is handled section by section in a fixed order: relays, dimmers,
            // directors, shutters, indicators, switches, alarms, meteos, meters, and finally
            // nested devices. A device's own elements are therefore queued before those of its
            // children. A null entry in the top-level list throws at c.Relays, outside the
            // per-element try blocks, and the exception leaves this method.
            foreach (Device c in devices)
            {

                // Every element collection is checked for null on its own, so a device that
                // reports only some kinds of elements is handled without error.
                if (c.Relays != null)
                {
                    // Each relay of the device is handled separately. The device type is tested
                    // once for each element, so an unsupported type logs one line for every relay,
                    // not one per device.
                    foreach (Relay r in c.Relays)
                    {
                        // The try block wraps a single element. An OblerioException from an
                        // unparseable address, or any other failure, is logged with the device and
                        // its message, and the loop continues with the next relay.
                        try
                        {
                            // Device types are compared with the current culture, ignoring case,
                            // so "RELAIS_750_530" is accepted too. A null DeviceType compares as
                            // unequal and ends up in the NotImplemented log below.
                            if (string.Equals(c.DeviceType, "relais_750_530", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // For 750 modules the device's own Address is passed as the third
                                // argument, which the Create method names cardIndex. The label
                                // therefore shows this module's address, not the cardIndex of the
                                // surrounding call.
                                CreateRelay_750_530(r, c.DeviceType, c.Address);
                            }
                            else
                            {
                                // The device is written with its ToString form and its type, so
                                // the log shows which device type has no handler. No entry is
                                // queued for this element.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Relay: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // Only ex.Message is logged, without stack trace or inner exception.
                            // The element is skipped and the rest of the device is still
                            // processed.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Relay: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Dimmers are dispatched on two levels. For Dimmer_750_559 the device type
                // decides; for 753_647 the element's own DeviceType picks the DALI variant.
                if (c.Dimmers != null)
                {
                    foreach (Dimmer r in c.Dimmers)
                    {
                        try
                        {
                            // A Dimmer_750_559 device keeps c.DeviceType as the queued device
                            // type, like the other 750 modules.
                            if (string.Equals(c.DeviceType, "Dimmer_750_559", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The module address is again passed as the cardIndex argument
                                // that appears in the output label.
                                CreateDimmer_750_559(r, c.DeviceType, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "753_647", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // Inside the 753_647 branch the queued device type is a fixed name
                                // chosen from r.DeviceType, not c.DeviceType. DALI_LS and DALI_LG
                                // both become "Dimmer_Dali" and go through CreateDimmer_DALI.
                                if (string.Equals(r.DeviceType, "DALI_LS", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // The DALI_LS element is queued as a plain DALI dimmer with
                                    // the gateway module address as card index.
                                    CreateDimmer_DALI(r, "Dimmer_Dali", c.Address);
                                }
                                // This test starts a new if/else chain. A DALI_LS element, already
                                // handled above, is also compared against the names below, but
                                // none of them equals DALI_LS, so it is queued once.
                                if (string.Equals(r.DeviceType, "DALI_LG", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DALI_LG produces exactly the same call as DALI_LS.
                                    CreateDimmer_DALI(r, "Dimmer_Dali", c.Address);
                                }
                                else if (string.Equals(r.DeviceType, "DALI_RGB", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DALI_RGB and DALI_RGBW share the type name
                                    // "ColorDimmer_RgbwDali". Both go to CreateColorDimmer_DALI,
                                    // which reads the per-colour addresses from AdditionalInfo.
                                    CreateColorDimmer_DALI(r, "ColorDimmer_RgbwDali", c.Address);
                                }
                                else if (string.Equals(r.DeviceType, "DALI_RGBW", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // RGBW is queued with the same device type as RGB, so the two
                                    // cannot be told apart by type name in the queue.
                                    CreateColorDimmer_DALI(r, "ColorDimmer_RgbwDali", c.Address);
                                }
                                else if (string.Equals(r.DeviceType, "DALI_DT8_RGB", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DT8 colour devices get their own type names. DALI_DT8_RGB
                                    // becomes "ColorDimmer_DT8Dali", still through the colour
                                    // dimmer method.
                                    CreateColorDimmer_DALI(r, "ColorDimmer_DT8Dali", c.Address);
                                }
                                else if (string.Equals(r.DeviceType, "DALI_DT8_RGBW", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DALI_DT8_RGBW becomes "ColorWithWhiteDimmer_DT8Dali", but it
                                    // is still built as a colour dimmer with the same key mapping.
                                    CreateColorDimmer_DALI(r, "ColorWithWhiteDimmer_DT8Dali", c.Address);
                                }
                                else if (string.Equals(r.DeviceType, "DALI_DT8_CT", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // Tunable white goes to CreateCtDimmer_DALI, which maps ct_min
                                    // and ct_max to temperature limits.
                                    CreateCtDimmer_DALI(r, "TunableWhiteDimmer_DT8Dali", c.Address);
                                }
                                else if (string.Equals(r.DeviceType, "DALI_DT8_CCT", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // CCT goes to its own method with the same key mapping but a
                                    // different class check and HouseBaseType. A 753_647 element
                                    // whose type matches none of these names is neither queued nor
                                    // logged, because this inner chain has no final else.
                                    CreateCctDimmer_DALI(r, "CctDimmer_DT8Dali", c.Address);
                                }
                            }
                            else
                            {
                                // The log text names the device type, not the element type.
                                // Unknown element types on a 753_647 device never reach this line.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Dimmer: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // Failures in any of the DALI Create methods land here, including a
                            // duplicate key added to additionalParameter.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Dimmer: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }


                // Directors are supported only on Director_750_504 devices. Any other device type
                // logs one NotImplemented line for each director.
                if (c.Directors != null)
                {
                    foreach (Director r in c.Directors)
                    {
                        try
                        {
                            // The comparison works like the relay test: current culture, ignoring
                            // case, with null treated as unequal.
                            if (string.Equals(c.DeviceType, "Director_750_504", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The director is queued with the module address as cardIndex,
                                // which appears in the output label.
                                CreateDirector_750_504(r, c.DeviceType, c.Address);
                            }
                            else
                            {
                                // Nothing is queued for directors on other device types. Only the
                                // log line is written.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Director: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // An exception from CreateDirector_750_504 skips this director only.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Director: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Shutters are supported only on Shutterintelligent_750_1504 devices.
                if (c.Shutters != null)
                {
                    foreach (Shutter r in c.Shutters)
                    {
                        try
                        {
                            // The exact name "Shutterintelligent_750_1504" is required, ignoring
                            // case.
                            if (string.Equals(c.DeviceType, "Shutterintelligent_750_1504", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The Create method turns the shutter's channel into a pair of
                                // output numbers for its label.
                                CreateShutterIntelligent_750_1504(r, c.DeviceType, c.Address);
                            }
                            else
                            {
                                // For unsupported shutter devices each element is logged and
                                // skipped.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Shutter: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // The error is logged and the loop moves on to the next shutter.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Shutter: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Indicators are handled for Garmefen BK08/BK04 and for Cello2. Unlike the 750
                // modules, these pass the surrounding cardIndex and put the device address in the
                // busIndex argument.
                if (c.Indicators != null)
                {
                    foreach (Indicator r in c.Indicators)
                    {
                        try
                        {
                            // Garmefen BK08 and BK04 are handled the same way. An element of type
                            // "RGB" becomes a colour indicator, and every other element becomes a
                            // plain indicator.
                            if (string.Equals(c.DeviceType, "GARMEFEN_BK08", StringComparison.CurrentCultureIgnoreCase) || string.Equals(c.DeviceType, "GARMEFEN_BK04", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The element type is compared with the invariant culture,
                                // ignoring case, while device types use the current culture. "rgb"
                                // therefore selects the colour indicator as well.
                                if (string.Equals(r.DeviceType, "RGB", StringComparison.InvariantCultureIgnoreCase))
                                {
                                    // The queued device type is the ELEMENT_TYPE constant of the
                                    // colour indicator class, not c.DeviceType. BK08 and BK04
                                    // colour indicators are therefore queued under the same type.
                                    // For a BK08 with Address "5" nested under a device with
                                    // Address "2", the label receives cardIndex "2" and busIndex
                                    // "5".
                                    CreateColorIndicator_Garmefen(r, GalraTorColorIndicator_Garmefen.ELEMENT_TYPE, cardIndex, c.Address);
                                }
                                else
                                {
                                    // Plain indicators get the ELEMENT_TYPE of the Garmefen
                                    // indicator class. A top-level Garmefen device has cardIndex
                                    // "" here, because only nested calls receive a parent address.
                                    CreateIndicator_Garmefen(r, GalraTorIndicator_Garmefen.ELEMENT_TYPE, cardIndex, c.Address);
                                }
                            }
                            else if (string.Equals(c.DeviceType, "Cello2", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // Cello2 indicators use the fixed type "Indicator_Cello2" and the
                                // same cardIndex/busIndex pair as Garmefen.
                                CreateIndicator_Cello2(r, "Indicator_Cello2", cardIndex, c.Address);
                            }
                            else
                            {
                                // Indicators on any other device type are logged and not queued.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Indicator: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // The failure is logged and the remaining indicators are still tried.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Indicator: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Switches exist on 750-1405 modules, Garmefen BK08/BK04 and Cello2. Each has its
                // own Create method with different label resources and link parameters.
                if (c.Switches != null)
                {
                    foreach (Switch r in c.Switches)
                    {
                        try
                        {
                            // A 750-1405 switch is matched on the device type alone.
                            if (string.Equals(c.DeviceType, "Switch_750_1405", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The module address serves as the card index, as with the other
                                // 750 modules.
                                CreateSwitch_750_1405(r, c.DeviceType, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "GARMEFEN_BK08", StringComparison.CurrentCultureIgnoreCase) || string.Equals(c.DeviceType, "GARMEFEN_BK04", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // A Garmefen switch keeps c.DeviceType (BK08 or BK04) as its
                                // queued type, unlike Garmefen indicators, which use the
                                // ELEMENT_TYPE constants.
                                CreateSwitch_Garmefen(r, c.DeviceType, cardIndex, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "Cello2", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // A Cello2 switch also keeps c.DeviceType and receives the
                                // surrounding cardIndex plus the device address as busIndex.
                                CreateSwitch_Cello2(r, c.DeviceType, cardIndex, c.Address);
                            }
                            else
                            {
                                // Switches on unsupported device types are logged and skipped.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Switch: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // The exception message is logged for this switch and the loop
                            // continues.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Switch: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Alarms are dispatched on the device type. For 753_647 the element's ProductType
                // also decides.
                if (c.Alarms != null)
                {
                    foreach (Alarm r in c.Alarms)
                    {
                        try
                        {
                            // Alarm_750_430 devices produce plain input alarms.
                            if (string.Equals(c.DeviceType, "Alarm_750_430", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The module address is used as the card index in the input label.
                                CreateAlarm_750_430(r, c.DeviceType, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "WS_Elsner", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // WS_Elsner alarms get the rain image and a label built from the
                                // alarm's Description.
                                CreateAlarm_WS_Elsner(r, c.DeviceType, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "753_647", StringComparison.CurrentCultureIgnoreCase))
                            {

                                // For 753_647 the element's ProductType decides, not its
                                // DeviceType as with dimmers. Both recognised product types go
                                // through the same Create method.
                                if (string.Equals(r.ProductType, "DALI_TRIDONIC_TYP2", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DALI_TRIDONIC_TYP2 is queued with the type name
                                    // "Alarm_DaliMSensor".
                                    CreateAlarm_DALI_TRIDONIC_TYP2(r, "Alarm_DaliMSensor", c.Address);
                                }
                                else if (string.Equals(r.ProductType, "DALI2_SENSOR", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DALI2_SENSOR uses the same method with the type name
                                    // "Alarm_Dali2Sensor". Any other ProductType on a 753_647
                                    // alarm is neither queued nor logged.
                                    CreateAlarm_DALI_TRIDONIC_TYP2(r, "Alarm_Dali2Sensor", c.Address);
                                }

                            }
                            else
                            {
                                // Alarms on device types not listed above are logged as not
                                // implemented.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Alarm: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // A failure in any alarm Create method is logged, and the next alarm
                            // is still processed.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Alarm: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Meteo elements, meaning sensor values, are supported on six device types. Each
                // Create method chooses unit, value type, image and icon in its own way.
                if (c.Meteos != null)
                {
                    foreach (Meteo r in c.Meteos)
                    {
                        try
                        {
                            // Meteo_750_463 sets a unit only for temperature values.
                            if (string.Equals(c.DeviceType, "Meteo_750_463", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The module address is passed as the card index for the input
                                // label.
                                CreateMeteo_750_463(r, c.DeviceType, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "GARMEFEN_BK08", StringComparison.CurrentCultureIgnoreCase) || string.Equals(c.DeviceType, "GARMEFEN_BK04", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // Garmefen BK08/BK04 meteo values get icons and images that depend
                                // on the value type.
                                CreateMeteo_Garmefen(r, c.DeviceType, cardIndex, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "Cello2", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // Cello2 meteo values follow a similar mapping with extra value
                                // types.
                                CreateMeteo_Cello2(r, c.DeviceType, cardIndex, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "Mbus_Meter", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // Mbus_Meter also appears in the meters section below. One
                                // Mbus_Meter device can therefore queue both meteo and meter
                                // entries, each from its own collection.
                                CreateMeteo_MBus(r, c.DeviceType, cardIndex, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "WS_Elsner", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // WS_Elsner meteo values are labelled with their ValueType rather
                                // than a channel.
                                CreateMeteo_WS_Elsner(r, c.DeviceType, cardIndex, c.Address);
                            }
                            else if (string.Equals(c.DeviceType, "753_647", StringComparison.CurrentCultureIgnoreCase))
                            {

                                // As with alarms, the element's ProductType picks the DALI sensor
                                // variant.
                                if (string.Equals(r.ProductType, "DALI_TRIDONIC_TYP2", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DALI_TRIDONIC_TYP2 meteo values are queued as
                                    // "Meteo_DaliMSensor".
                                    CreateMeteo_DALI_TRIDONIC_TYP2(r, "Meteo_DaliMSensor", c.Address);
                                }
                                else if (string.Equals(r.ProductType, "DALI2_SENSOR", StringComparison.CurrentCultureIgnoreCase))
                                {
                                    // DALI2_SENSOR values become "Meteo_Dali2Sensor". Other
                                    // product types on 753_647 produce no entry and no log line.
                                    CreateMeteo_DALI_TRIDONIC_TYP2(r, "Meteo_Dali2Sensor", c.Address);
                                }

                            }

                            else
                            {
                                // Meteo values on any other device type are logged and skipped.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Meteo: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // Each meteo value fails on its own, so the remaining values of the
                            // device are still queued.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Meteo: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Meters are supported only on Mbus_Meter devices.
                if (c.Meters != null)
                {
                    foreach (Meter r in c.Meters)
                    {
                        try
                        {
                            // Only Mbus_Meter is matched, ignoring case.
                            if (string.Equals(c.DeviceType, "Mbus_Meter", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // The surrounding cardIndex and the device address are passed as
                                // card and bus index.
                                CreateMeter_MBus(r, c.DeviceType, cardIndex, c.Address);
                            }
                            else
                            {
                                // For meters on other device types the log line uses the same
                                // "Meteo:" prefix as the meteo section, so such lines can be told
                                // apart only by the rest of the message.
                                _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Meteo: {0}  NotImplemented: {1}", c, c.DeviceType));
                            }
                        }
                        catch (Exception ex)
                        {
                            // A meter failure is logged with the "Meter:" prefix.
                            _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Meter: {0}  Message: {1}", c, ex.Message));
                        }
                    }
                }

                // Nested devices are processed last, by recursion. The current device's Address
                // becomes their cardIndex, so a Garmefen device nested under a device with Address
                // "7" shows "7" as card index in its labels.
                if (c.Devices != null)
                {
                    // The nested call catches errors per element itself. This outer try catches
                    // what happens outside those blocks, for example a null entry in c.Devices,
                    // which throws at its first collection access.
                    try
                    {
                        // The recursion has no depth limit and follows c.Devices as deep as the
                        // tree goes.
                        CreateDevices(c.Devices, c.Address);
                    }
                    catch (Exception ex)
                    {
                        // When the nested call throws, the children after the failing one in that
                        // list are not processed. The remaining sections of sibling devices are
                        // not affected.
                        _logger?.LogAction(string.Format("[ERROR] [ReadyToAssignNewDevice] CreateDevices() Devices: {0}  Message: {1}", c, ex.Message));
                    }
                }
            }
        }

        /// <summary>
        /// Erstellt ein ReadyToAssign Relay 750-530 
        /// </summary>
        /// <param name="relay">Relay</param>
        /// <param name="deviceType">Device</param>
        /// <param name="cardIndex">Card Index</param>
        private void CreateRelay_750_530(Relay relay, string deviceType, string cardIndex)
        {

            // A non-numeric address makes ConvertGalraTorAddress throw an OblerioException.
            // CreateDevices catches it, logs it and queues nothing for this relay.
            GalraTorAddress address = ConvertGalraTorAddress(relay.Address);
            // An element is skipped in two cases: the interface already has a GalraTorRelais at
            // this address, or the queue already holds an entry under the AltaVio address string.
            // Running UpdateReadyToAssign again therefore does not add duplicates.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorRelais)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;


            // The fallback friendly name joins the interface Description and the AltaVio address
            // with an underscore. With Description "Hall" and address "1.2.3.4.5" it reads
            // "Hall_1.2.3.4.5".
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The parent label is a resource key and not literal text. Its placeholders are filled
            // by SetParameters below.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_OUTPUT"
            };
            // The two parameters are the module index and the relay channel. For module "3" and
            // channel 2 the label gets "3" and 2.
            DisplayParent.SetParameters(new object[] { cardIndex, relay.Channel });


            // canIdentify stays null unless the element says it can identify, and the entry is
            // then queued without identify data.
            DisplayCanIdentifyData canIdentify = null;
            // The relay's own CanIdentify flag decides. Switches and alarms never pass identify
            // data.
            if (relay.CanIdentify)
            {
                // The identify data is marked as TCP and targets the same AltaVio address. Its
                // command is the byte string of an OblerioActorEvent built from
                // EFunktionEvent.OnForTimeInS with the value 60 for this address.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The AltaVio address is passed twice, as the first two arguments. It is the same key
            // ExistDeviceInQueue checked above. Next come the interface DeviceAddress, a display
            // name taken from the interface, the parent label, the interface Type and deviceType.
            // Image RELAY, HouseBaseType.RELAIS, icon "tmi-power", the channel and the identify
            // data follow. No extra parameters are passed for relays.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                               address.GetAltaVioAddress(),
                                                               _interface.DeviceAddress,
                                                               new DisplayStringWithResourcesData()
                                                               {
                                                                   Message = _interface.DisplayName
                                                               },
                                                               DisplayParent,
                                                               _interface.Type,
                                                               deviceType,
                                                               ImageType.RELAY.ToString(),
                                                               HouseBaseType.RELAIS,
                                                               "tmi-power",
                                                               relay.Channel,
                                                               canIdentify,
                                                               null,
                                                               null,
                                                               DisplayClassFriendlyName
                                                               );
        }

        /// <summary>
        /// Erstellt ein Dimmer 750-559 Ausgang Device
        /// </summary>
        /// <param name="dimmer">Dimmer 750-559 Ausgang Device</param>
        /// <param name="deviceType">Typ des Elements </param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateDimmer_750_559(Dimmer dimmer, string deviceType, string cardIndex)
        {
            // The address is parsed as an unsigned integer. Failure throws, and CreateDevices logs
            // it.
            GalraTorAddress address = ConvertGalraTorAddress(dimmer.Address);
            // A dimmer counts as already present only when the interface holds a device of the
            // GalraTorDimmer class at this address.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorDimmer)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name has the same Description_address form as for relays.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The label uses the same output resource as relays and directors.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_OUTPUT"
            };
            // The parameters are the module address and the dimmer channel.
            DisplayParent.SetParameters(new object[] { cardIndex, dimmer.Channel });


            // Identify data is optional and is left null when the dimmer cannot identify.
            DisplayCanIdentifyData canIdentify = null;
            // Only the dimmer's CanIdentify flag is read.
            if (dimmer.CanIdentify)
            {
                // The command is built the same way as for relays, with OnForTimeInS and 60, and
                // is addressed to this dimmer.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // A 750-559 dimmer is queued with the DIMMER image, HouseBaseType.LIGHTSWITCH and icon
            // "tmi-lightblup". It carries no extra parameters, unlike the DALI dimmers.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.DIMMER.ToString(),
                                                                                       HouseBaseType.LIGHTSWITCH,
                                                                                       "tmi-lightblup",
                                                                                       dimmer.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Dimmer 753.647 DALI DIMM Device
        /// </summary>
        /// <param name="dimmer">DALI Dimmer Device</param>
        /// <param name="deviceType">Typ des Elements </param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateDimmer_DALI(Dimmer dimmer, string deviceType, string cardIndex)
        {
            // DALI dimmers go through the same address conversion. Their card index is the address
            // of the 753_647 module.
            GalraTorAddress address = ConvertGalraTorAddress(dimmer.Address);
            // The duplicate check uses the same GalraTorDimmer class as the 750-559 dimmer. A DALI
            // dimmer and a 750-559 dimmer at the same parsed address therefore block each other.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorDimmer)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // Identify data is prepared as for the other actors, before the additional info is
            // read.
            DisplayCanIdentifyData canIdentify = null;
            // The flag comes from the DALI element itself.
            if (dimmer.CanIdentify)
            {
                // The command uses the same OnForTimeInS event with 60 as the 750 actors.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The line name defaults to "", so the label always gets its second parameter, empty
            // when the element reports no line name.
            string dali_Line_Name = "";
            // Only recognised keys are copied, some of them under new names, and the result
            // travels with the queued entry.
            Dictionary<string, string> additionalParameter = new Dictionary<string, string>();
            // The loop reads the element's AdditionalInfo pairs. A null AdditionalInfo throws
            // here, and CreateDevices logs it and skips the dimmer.
            foreach (KeyValuePair<string, string> p in dimmer.AdditionalInfo)
            {
                // The key is matched exactly, case included. "minlevel" is not recognised and
                // falls to the default case.
                switch (p.Key)
                {
                    // MinLevel is stored as MinValue, so MinLevel "10" becomes MinValue "10". If
                    // the key occurred twice, Add would throw and the dimmer would be logged and
                    // skipped.
                    case "MinLevel":
                        additionalParameter.Add("MinValue", p.Value);
                        break;
                    // MaxLevel is renamed to MaxValue with the value unchanged.
                    case "MaxLevel":
                        additionalParameter.Add("MaxValue", p.Value);
                        break;
                    // The line name goes into the label and not into the parameter dictionary.
                    case "Dali_Line_Name":
                        dali_Line_Name = p.Value;
                        break;
                    // Every other key is ignored.
                    default: break;
                }
            }

            // DALI labels use the line-name resource instead of an output number, because DALI
            // devices are addressed by line rather than by channel.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME"
            };
            // With module "4" and line name "L1" the label receives "4" and "L1". If there is no
            // line name, the second value is "".
            DisplayParent.SetParameters(new object[] { cardIndex, dali_Line_Name });

            // For DALI dimmers the friendly name is the element's Description instead of
            // Description_address. The call passes false as the same positional argument that the
            // sensor methods fill from useFractionDigits, followed by the MinValue/MaxValue
            // parameters.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.DIMMER.ToString(),
                                                                                       HouseBaseType.LIGHTSWITCH,
                                                                                       "tmi-lightblup",
                                                                                       dimmer.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                        new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = dimmer.Description
                                                                                       },
                                                                                       false,
                                                                                       additionalParameter
                                                                                       );
        }
        /// <summary>
        /// Erstellt ein DALI Farb LED Device
        /// </summary>
        /// <param name="dimmer">DALI Dimmer Device</param>
        /// <param name="deviceType">Typ des Elements </param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateColorDimmer_DALI(Dimmer dimmer, string deviceType, string cardIndex)
        {
            // A failed parse throws before any duplicate check, as in every Create method.
            GalraTorAddress address = ConvertGalraTorAddress(dimmer.Address);
            // The check is for GalraTorColorDimmer, the class name passed here for all four colour
            // variants, including the DT8 ones.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorColorDimmer)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The identify data is built the same way as for the other DALI dimmers.
            DisplayCanIdentifyData canIdentify = null;
            // The element's CanIdentify flag decides whether identify data is built.
            if (dimmer.CanIdentify)
            {
                // The command goes to the element's address, not to the per-colour addresses read
                // below.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // An absent line name leaves an empty second label parameter.
            string dali_Line_Name = "";
            // For colour dimmers the dictionary carries the per-colour addresses.
            Dictionary<string, string> additionalParameter = new Dictionary<string, string>();
            // The loop runs over the reported pairs. Unknown keys, min and max levels included,
            // are dropped.
            foreach (KeyValuePair<string, string> p in dimmer.AdditionalInfo)
            {
                switch (p.Key)
                {
                    // The red, green and blue address keys are copied under their original names.
                    // A white address key is not among them, so RGBW elements pass only these
                    // three.
                    case "Address_Red":
                        additionalParameter.Add("Address_Red", p.Value);
                        break;
                    // The green address is passed through with the same key and value.
                    case "Address_Green":
                        additionalParameter.Add("Address_Green", p.Value);
                        break;
                    // The blue address is passed through with the same key and value.
                    case "Address_Blue":
                        additionalParameter.Add("Address_Blue", p.Value);
                        break;
                    // The line name feeds only the label.
                    case "Dali_Line_Name":
                        dali_Line_Name = p.Value;
                        break;
                    // Anything else in AdditionalInfo is ignored.
                    default: break;
                }
            }

            // Colour dimmers use the same DALI line-name resource as the plain DALI dimmers.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME"
            };
            // The parameters are the module address and the line name, in that order.
            DisplayParent.SetParameters(new object[] { cardIndex, dali_Line_Name });


            // The entry is queued as HouseBaseType.COLORSWITCH with the dimmer image and icon. The
            // friendly name is the Description, followed by false and the colour addresses.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.DIMMER.ToString(),
                                                                                       HouseBaseType.COLORSWITCH,
                                                                                       "tmi-lightblup",
                                                                                       dimmer.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = dimmer.Description
                                                                                       },
                                                                                       false,
                                                                                       additionalParameter
                                                                                       );
        }
        /// <summary>
        /// Erstellt ein DALI CT LED Device
        /// </summary>
        /// <param name="dimmer">DALI Dimmer Device</param>
        /// <param name="deviceType">Typ des Elements </param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateCtDimmer_DALI(Dimmer dimmer, string deviceType, string cardIndex)
        {
            // Tunable-white elements are parsed like the other DALI types.
            GalraTorAddress address = ConvertGalraTorAddress(dimmer.Address);
            // The check is for GalraTorTunableWhiteDimmer, so a plain GalraTorDimmer recorded at
            // the same address does not count as this class.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorTunableWhiteDimmer)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The identify handling is unchanged from the other DALI dimmers.
            DisplayCanIdentifyData canIdentify = null;
            // CanIdentify on the element gates the identify data.
            if (dimmer.CanIdentify)
            {
                // The command is the OnForTimeInS event with 60, sent to this address.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The line name defaults to empty, as in the other DALI methods.
            string dali_Line_Name = "";
            // The dictionary receives the colour-temperature limits under new names.
            Dictionary<string, string> additionalParameter = new Dictionary<string, string>();
            // The loop reads the reported pairs and ignores unknown keys.
            foreach (KeyValuePair<string, string> p in dimmer.AdditionalInfo)
            {
                switch (p.Key)
                {
                    // ct_min becomes MinTemperature with its value unchanged, so ct_min "2700"
                    // becomes MinTemperature "2700".
                    case "ct_min":
                        additionalParameter.Add("MinTemperature", p.Value);
                        break;
                    // ct_max becomes MaxTemperature.
                    case "ct_max":
                        additionalParameter.Add("MaxTemperature", p.Value);
                        break;
                    // The line name is used for the label only.
                    case "Dali_Line_Name":
                        dali_Line_Name = p.Value;
                        break;
                    default: break;
                }
            }

            // The same line-name resource is used as for all DALI types.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME"
            };
            // The parameters are the module address and the line name.
            DisplayParent.SetParameters(new object[] { cardIndex, dali_Line_Name });

            // The entry is queued as TUNABLE_WHITE_LIGHTSWITCH, with the dimmer image, the
            // Description as friendly name, false, and the temperature limits.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.DIMMER.ToString(),
                                                                                       HouseBaseType.TUNABLE_WHITE_LIGHTSWITCH,
                                                                                       "tmi-lightblup",
                                                                                       dimmer.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                        new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = dimmer.Description
                                                                                       },
                                                                                       false,
                                                                                       additionalParameter
                                                                                       );
        }
        /// <summary>
        /// Erstellt ein DALI CCT LED Device
        /// </summary>
        /// <param name="dimmer">DALI Dimmer Device</param>
        /// <param name="deviceType">Typ des Elements </param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateCctDimmer_DALI(Dimmer dimmer, string deviceType, string cardIndex)
        {
            // CCT elements are parsed like the other DALI types.
            GalraTorAddress address = ConvertGalraTorAddress(dimmer.Address);
            // Only the class checked, GalraTorCctDimmer, differs from the tunable-white duplicate
            // check.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorCctDimmer)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The identify data is built as for the other DALI dimmers.
            DisplayCanIdentifyData canIdentify = null;
            // The element's flag decides whether identify data is added.
            if (dimmer.CanIdentify)
            {
                // The command is the OnForTimeInS event with 60 for this address.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The line name is empty unless Dali_Line_Name is reported.
            string dali_Line_Name = "";
            // The key mapping is identical to the tunable-white method.
            Dictionary<string, string> additionalParameter = new Dictionary<string, string>();
            // The loop copies only the three recognised keys.
            foreach (KeyValuePair<string, string> p in dimmer.AdditionalInfo)
            {
                switch (p.Key)
                {
                    // ct_min is renamed to MinTemperature.
                    case "ct_min":
                        additionalParameter.Add("MinTemperature", p.Value);
                        break;
                    // ct_max is renamed to MaxTemperature.
                    case "ct_max":
                        additionalParameter.Add("MaxTemperature", p.Value);
                        break;
                    // The line name is kept for the label.
                    case "Dali_Line_Name":
                        dali_Line_Name = p.Value;
                        break;
                    default: break;
                }
            }

            // The DALI line-name resource is used again.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME"
            };
            // The parameters are the module address and the line name.
            DisplayParent.SetParameters(new object[] { cardIndex, dali_Line_Name });

            // This is the only call that uses HouseBaseType.CCT_LIGHTSWITCH. The rest of the call
            // matches the tunable-white dimmer.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.DIMMER.ToString(),
                                                                                       HouseBaseType.CCT_LIGHTSWITCH,
                                                                                       "tmi-lightblup",
                                                                                       dimmer.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = dimmer.Description
                                                                                       },
                                                                                       false,
                                                                                       additionalParameter
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Jalousie 750-1504 Ausgang Device
        /// </summary>
        /// <param name="shutter">Jalousie Device</param>
        /// <param name="deviceType">Typ des Elements</param>
        /// <param name="cardIndex">Koppler Index</param>
        private void CreateShutterIntelligent_750_1504(Shutter shutter, string deviceType, string cardIndex)
        {
            // The shutter address is parsed as with any other element.
            GalraTorAddress address = ConvertGalraTorAddress(shutter.Address);
            // The check is for GalraTorShutterIntelligent at the parsed address, or an existing
            // queue entry.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorShutterIntelligent)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name follows the Description_address pattern.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // Shutters have their own output resource, which takes three parameters.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_OUTPUT_SHUTTER"
            };
            // A shutter channel covers two outputs, numbered 2n-1 and 2n. Channel 3 gives outputs
            // 5 and 6, and channel 1 gives 1 and 2.
            DisplayParent.SetParameters(new object[] {   cardIndex,
                                                        (shutter.Channel * 2) - 1,
                                                        (shutter.Channel * 2)
                                                     });

            // The identify data is optional, as for the other actors.
            DisplayCanIdentifyData canIdentify = null;
            // The shutter's CanIdentify flag decides.
            if (shutter.CanIdentify)
            {
                // The identify command is the same OnForTimeInS event with 60 used for relays,
                // aimed at the shutter's address.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The entry is queued with the SHUTTER image and HouseBaseType, icon "shutter", and
            // the original channel number, not the derived output numbers.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.SHUTTER.ToString(),
                                                                                       HouseBaseType.SHUTTER,
                                                                                       "shutter",
                                                                                       shutter.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio Garmefen BK08  Ausgang Device Indicator
        /// </summary>
        /// <param name="indicator">Oblerio Garmefen BK08  Ausgang Device Indicator</param>
        /// <param name="deviceType">Typ des Elements  Bk08/BK04 </param>
        /// <param name="cardIndex">Index des Elements</param>
        /// <param name="busIndex">Index des Kopplerr</param>
        private void CreateIndicator_Garmefen(Indicator indicator, string deviceType, string cardIndex, string busIndex)
        {
            // Garmefen indicators are parsed like all other elements. The address string produced
            // from the result is split below.
            GalraTorAddress address = ConvertGalraTorAddress(indicator.Address);
            // A Garmefen indicator is checked against the generic indicator class.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorIndicator)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address, as for the 750 modules.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The resource is specific to Garmefen indicators. Cello2 indicators reuse it.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_GARMEFEN_INDICATOR"
            };
            // Garmefen labels carry three values: the card index, the bus index and the channel.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, indicator.Channel });

            // Indicators can carry identify data, unlike switches.
            DisplayCanIdentifyData canIdentify = null;
            // The indicator's own CanIdentify flag is used.
            if (indicator.CanIdentify)
            {
                // The identify command is the same OnForTimeInS event with 60 used for the actors.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The code expects at least five dot-separated parts. With fewer, the indexing below
            // throws an IndexOutOfRangeException, which CreateDevices logs, and the indicator is
            // not queued.
            string[] parts = address.GetAltaVioAddress().Split(new char[] { '.' });
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>() { { "PosG", parts[0] + "." + parts[1] + "." + parts[2] + "." + parts[3] }, { "LinkSwitch", parts[0] + "_T_" + parts[2] + "_" + parts[3] + "_" + parts[4] } };
            {
                // The channel used for grid placement comes from the last address part and not
                // from indicator.Channel.
                int channel = 0;
                // If the last part is not an integer, PosGX and PosGY are left out, and the entry
                // is still queued with PosG and LinkSwitch.
                if (int.TryParse(parts[4], out channel))
                {
                    // GarmefenHelper turns the channel into grid coordinates, and both are stored
                    // as strings.
                    additionalParameters.Add("PosGX", GarmefenHelper.GetXPos(channel).ToString());
                    additionalParameters.Add("PosGY", GarmefenHelper.GetYPos(channel).ToString());
                }
            }

            // The entry is queued as GarmefenIndicatorElement with the INDICATOR image and icon
            // "indicator". It passes true in the position that sensors fill from
            // useFractionDigits, plus the position and link parameters.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.INDICATOR.ToString(),
                                                                                       HouseBaseType.GarmefenIndicatorElement,
                                                                                       "indicator",
                                                                                       indicator.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       true,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio Garmefen BK08  Ausgang Device Color Indicator
        /// </summary>
        /// <param name="indicator">Oblerio Garmefen BK08  Ausgang Device Indicator</param>
        /// <param name="deviceType">Typ des Elements  Bk08/BK04 </param>
        /// <param name="cardIndex">Index des Elements</param>
        /// <param name="busIndex">Index des Kopplerr</param>
        private void CreateColorIndicator_Garmefen(Indicator indicator, string deviceType, string cardIndex, string busIndex)
        {
            // Colour indicators follow the plain indicator flow.
            GalraTorAddress address = ConvertGalraTorAddress(indicator.Address);
            // The duplicate check uses GalraTorColorIndicator.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorColorIndicator)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address, as for the plain indicator.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // Colour indicators have their own label resource with the same three parameters.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_GARMEFEN_COLOR_INDICATOR"
            };
            // The parameters are card index, bus index and channel, as for plain indicators.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, indicator.Channel });

            // Identify handling is unchanged.
            DisplayCanIdentifyData canIdentify = null;
            // Only this element's flag is read.
            if (indicator.CanIdentify)
            {
                // The same OnForTimeInS event with 60 is used.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // At least five dot-separated parts are needed here as well.
            string[] parts = address.GetAltaVioAddress().Split(new char[] { '.' });
            // The parameters are built exactly as for plain Garmefen indicators, so a colour and a
            // plain indicator at the same address produce the same PosG and LinkSwitch strings.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>() { { "PosG", parts[0] + "." + parts[1] + "." + parts[2] + "." + parts[3] }, { "LinkSwitch", parts[0] + "_T_" + parts[2] + "_" + parts[3] + "_" + parts[4] } };
            {
                // The last address part again supplies the grid channel.
                int channel = 0;
                // A non-numeric last part leaves out only the grid coordinates.
                if (int.TryParse(parts[4], out channel))
                {
                    // The Garmefen grid mapping is used, the same as for plain indicators.
                    additionalParameters.Add("PosGX", GarmefenHelper.GetXPos(channel).ToString());
                    additionalParameters.Add("PosGY", GarmefenHelper.GetYPos(channel).ToString());
                }
            }

            // The only differences from the plain indicator are the ALARM_RGB image and
            // HouseBaseType.GarmefenColorIndicatorElement.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.ALARM_RGB.ToString(),
                                                                                       HouseBaseType.GarmefenColorIndicatorElement,
                                                                                       "indicator",
                                                                                       indicator.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       true,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Cello2 Indicator Device 
        /// </summary>
        /// <param name="indicator">Indicator Device</param>
        /// <param name="deviceType">Typ des Elements BK08/BK04/Cello2</param>
        /// <param name="cardIndex">ID des Elements Coupler ID</param>
        /// <param name="busIndex"></param>
        private void CreateIndicator_Cello2(Indicator indicator, string deviceType, string cardIndex, string busIndex)
        {
            // The Cello2 indicator is parsed like the Garmefen ones.
            GalraTorAddress address = ConvertGalraTorAddress(indicator.Address);
            // A Cello2 indicator is checked against the icon-indicator class. It reuses the Garmefen
            // indicator label resource.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorIconIndicator)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The resource takes three parameters, filled below.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_GARMEFEN_INDICATOR"
            };
            // The card index is the parent address, the bus index is the Cello2 device address,
            // and the channel comes from the element.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, indicator.Channel });

            // Cello2 indicators can carry identify data.
            DisplayCanIdentifyData canIdentify = null;
            // The element's CanIdentify flag decides.
            if (indicator.CanIdentify)
            {
                // The command is the same OnForTimeInS event with 60.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The address is split on dots, and the link and position strings below use five
            // parts.
            string[] parts = address.GetAltaVioAddress().Split(new char[] { '.' });
            // The Cello2 link keeps the second address part and uses "_TS_": a.b.c.d.e gives
            // "a_b_TS_d_e". The third part is dropped instead, unlike the Garmefen form.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>() { { "PosG", parts[0] + "." + parts[1] + "." + parts[2] + "." + parts[3] }, { "LinkSwitch", parts[0] + "_" + parts[1] + "_TS_" + parts[3] + "_" + parts[4] } };
            {
                // The grid channel comes from the last address part.
                int channel = 0;
                // If it does not parse as an integer, no grid coordinates are added, but the entry
                // is still queued.
                if (int.TryParse(parts[4], out channel))
                {
                    // Grid positions come from altaVioWireHelper, not GarmefenHelper, so the same
                    // channel number can be placed differently on a Cello2 than on a Garmefen panel.
                    additionalParameters.Add("PosGX", altaVioWireHelper.GetXPos(channel).ToString());
                    // PosGY is the Y coordinate from the same helper and the same channel.
                    additionalParameters.Add("PosGY", altaVioWireHelper.GetYPos(channel).ToString());
                }
            }

            // The entry is queued as Cello2IndicatorElement with the plain INDICATOR image,
            // passing true and the parameters.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.INDICATOR.ToString(),
                                                                                       HouseBaseType.Cello2IndicatorElement,
                                                                                       "indicator",
                                                                                       indicator.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       true,
                                                                                       additionalParameters
                                                                                       );

        }


        /// <summary>
        /// Erstellt ein 750-1405 Switch
        /// </summary>
        /// <param name="ibSwitch"> Oblerio 750-1405 Switch</param>
        /// <param name="deviceType">Typ des Elements 750-1405</param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateSwitch_750_1405(Switch ibSwitch, string deviceType, string cardIndex)
        {
            // Switch addresses are parsed like the actor addresses.
            GalraTorAddress address = ConvertGalraTorAddress(ibSwitch.Address);
            // The duplicate check uses the GalraTorSwitch class.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorSwitch)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;


            // The friendly name follows the Description_address pattern.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // Inputs use the INPUT resource. 750-430 alarms and 750-463 sensors use it too.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_INPUT"
            };
            // The parameters are the module address and the switch channel.
            DisplayParent.SetParameters(new object[] { cardIndex, ibSwitch.Channel });

            // Switches are queued without identify data, so the element's CanIdentify is never
            // read. The call uses the SWITCH image and HouseBaseType, icon "tmi-stop", and no
            // extra parameters.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.SWITCH.ToString(),
                                                                                       HouseBaseType.SWITCH,
                                                                                       "tmi-stop",
                                                                                       ibSwitch.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName
                                                                                       );
        }

        /// <summary>
        /// Erstellt einen Oblerio Garmefen Schalter 
        /// </summary>
        /// <param name="ibSwitch">Schalter</param>
        /// <param name="deviceType">Typ des Device</param>
        /// <param name="cardIndex">Modulindex</param>
        /// <param name="busIndex"></param>
        private void CreateSwitch_Garmefen(Switch ibSwitch, string deviceType, string cardIndex, string busIndex)
        {
            // Garmefen switch addresses go through the same ulong parse.
            GalraTorAddress address = ConvertGalraTorAddress(ibSwitch.Address);
            // Garmefen and Cello2 switches are checked against the same switch class as 750-1405
            // switches.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorSwitch)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // Garmefen switches have their own three-parameter resource, which Cello2 switches
            // reuse.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_GARMEFEN_SWITCH"
            };
            // The parameters are card index, bus index and channel.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, ibSwitch.Channel });

            // The address split needs five parts. Fewer throws, and CreateDevices logs it.
            string[] parts = address.GetAltaVioAddress().Split(new char[] { '.' });
            // A switch links back to its indicator with "_I_": a.b.c.d.e gives "a_I_c_d_e". This
            // is the counterpart of the "_T_" link written by the Garmefen indicators.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>() { { "PosG", parts[0] + "." + parts[1] + "." + parts[2] + "." + parts[3] }, { "LinkIndicator", parts[0] + "_I_" + parts[2] + "_" + parts[3] + "_" + parts[4] } };
            {
                // The grid channel comes from the fifth part of the address.
                int channel = 0;
                // A non-numeric fifth part leaves out PosGX and PosGY.
                if (int.TryParse(parts[4], out channel))
                {
                    // Switch positions use GarmefenHelper, so a switch and an indicator with the
                    // same fifth part get the same grid coordinates.
                    additionalParameters.Add("PosGX", GarmefenHelper.GetXPos(channel).ToString());
                    additionalParameters.Add("PosGY", GarmefenHelper.GetYPos(channel).ToString());
                }
            }

            // Garmefen switches use the SWITCH_GARMEFEN image but the same HouseBaseType as ordinary
            // switches.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.SWITCH_GARMEFEN.ToString(),
                                                                                       HouseBaseType.SWITCH,
                                                                                       "tmi-stop",
                                                                                       ibSwitch.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       false,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt einen Oblerio Cello2 Schalter 
        /// </summary>
        /// <param name="ibSwitch">Schalter</param>
        /// <param name="deviceType">Typ des Device</param>
        /// <param name="cardIndex">Modulindex</param>
        /// <param name="busIndex"></param>
        private void CreateSwitch_Cello2(Switch ibSwitch, string deviceType, string cardIndex, string busIndex)
        {
            // Cello2 switch addresses are parsed like all others.
            GalraTorAddress address = ConvertGalraTorAddress(ibSwitch.Address);
            // The duplicate check is the same as for other switches.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorSwitch)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The Cello2 switch reuses the Garmefen switch label resource.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_GARMEFEN_SWITCH"
            };
            // The parameters are card index, bus index and channel.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, ibSwitch.Channel });

            // The same five-part split is used as for the Cello2 indicator.
            string[] parts = address.GetAltaVioAddress().Split(new char[] { '.' });
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>() { { "PosG", parts[0] + "." + parts[1] + "." + parts[2] + "." + parts[3] }, { "LinkIndicator", parts[0] + "_" + parts[1] + "_TSSI_" + parts[3] + "_" + parts[4] } };
            {
                // The channel for grid placement comes from the last part.
                int channel = 0;
                // No coordinates are added when the last part is not numeric.
                if (int.TryParse(parts[4], out channel))
                {
                    // Cello2 placement uses altaVioWireHelper, as the Cello2 indicator does.
                    additionalParameters.Add("PosGX", altaVioWireHelper.GetXPos(channel).ToString());
                    // The Y coordinate comes from the same helper and channel.
                    additionalParameters.Add("PosGY", altaVioWireHelper.GetYPos(channel).ToString());
                }
            }
            // The call is identical to the Garmefen switch apart from the parameters, with the
            // SWITCH_GARMEFEN image and false.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.SWITCH_GARMEFEN.ToString(),
                                                                                       HouseBaseType.SWITCH,
                                                                                       "tmi-stop",
                                                                                       ibSwitch.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       false,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Direktor 750-504 Ausgang Device
        /// </summary>
        /// <param name="director">Direktor Device</param>
        /// <param name="deviceType">Typ des Elements </param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateDirector_750_504(Director director, string deviceType, string cardIndex)
        {
            // Director addresses are parsed like the actor addresses.
            GalraTorAddress address = ConvertGalraTorAddress(director.Address);
            // The duplicate check uses GalraTorDirector.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorDirector)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // Directors share the plain output resource with relays and 750-559 dimmers.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_OUTPUT"
            };
            // The parameters are the module address and the channel.
            DisplayParent.SetParameters(new object[] { cardIndex, director.Channel });


            // The identify data is optional.
            DisplayCanIdentifyData canIdentify = null;
            // The director's CanIdentify flag decides.
            if (director.CanIdentify)
            {
                // The command is the same OnForTimeInS event with 60 used for all actors.
                canIdentify = new DisplayCanIdentifyData()
                {
                    CanIdentify = true,
                    ComChannel = EnumComChannel.TCP,
                    Command = new OblerioActorEvent(address, EFunktionEvent.OnForTimeInS, 60).ToBytesString(),
                    Address = address.GetAltaVioAddress()
                };
            }

            // The entry is queued with the DIRECTOR image, HouseBaseType.THERMOSTAT_VALVE and icon
            // "tmi-heating", without extra parameters.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.DIRECTOR.ToString(),
                                                                                       HouseBaseType.THERMOSTAT_VALVE,
                                                                                       "tmi-heating",
                                                                                       director.Channel,
                                                                                       canIdentify,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName
                                                                                       );
        }
        #endregion CreateReadyToAssign

        #region Alarm

        /// <summary>
        /// Erstellt ein Oblerio Alarm Device
        /// </summary>
        /// <param name="alarm">750-430 Alarm Device</param>
        /// <param name="deviceType">Typ des Elements Alarm_750_430</param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateAlarm_750_430(Alarm alarm, string deviceType, string cardIndex)
        {
            // Alarm addresses are parsed like all others.
            GalraTorAddress address = ConvertGalraTorAddress(alarm.Address);
            // All alarm variants check for GalraTorAlarm.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorAlarm)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // 750-430 alarms use the input resource.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_INPUT"
            };
            // The parameters are the module address and the alarm channel.
            DisplayParent.SetParameters(new object[] { cardIndex, alarm.Channel });

            // The entry uses the ALARM image and HouseBaseType and icon "tmi-alert". It has no
            // identify data and no extra parameters.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.ALARM.ToString(),
                                                                                       HouseBaseType.ALARM,
                                                                                       "tmi-alert",
                                                                                       alarm.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio WS Elsner Alarm Device
        /// </summary>
        /// <param name="alarm">750-838 WS Elsner Alarm Device</param>
        /// <param name="deviceType">Typ des Elements WS_Elsner.</param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateAlarm_WS_Elsner(Alarm alarm, string deviceType, string cardIndex)
        {
            // WS Elsner alarm addresses are parsed like the others.
            GalraTorAddress address = ConvertGalraTorAddress(alarm.Address);
            // The duplicate check is the same as for 750-430 alarms.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorAlarm)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The WS resource is used, and it is shared with the WS Elsner meteo values.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_WS_INPUT"
            };
            // The second parameter is the alarm's Description instead of a channel number.
            DisplayParent.SetParameters(new object[] { cardIndex, alarm.Description });

            // The entry is queued as ALARM with the ALARM_RAIN image and icon "tmi-cloud-rain".
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.ALARM_RAIN.ToString(),
                                                                                       HouseBaseType.ALARM,
                                                                                       "tmi-cloud-rain",
                                                                                       alarm.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio DALI TRIDONIC TYP2 Alarm Device
        /// </summary>
        /// <param name="alarm">753_647 DALI Sensor Alarm Device</param>
        /// <param name="deviceType">Typ des Elements</param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateAlarm_DALI_TRIDONIC_TYP2(Alarm alarm, string deviceType, string cardIndex)
        {

            // DALI sensor alarms are parsed like the other elements.
            GalraTorAddress address = ConvertGalraTorAddress(alarm.Address);
            // The duplicate check is against GalraTorAlarm.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorAlarm)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The line name defaults to an empty string.
            string dali_Line_Name = "";
            Dictionary<string, string> additionalParameter = new Dictionary<string, string>();
            // Only the line name is read from AdditionalInfo. A null AdditionalInfo throws here
            // and is logged by CreateDevices.
            foreach (KeyValuePair<string, string> p in alarm.AdditionalInfo)
            {
                switch (p.Key)
                {
                    // The line name is used for the label.
                    case "Dali_Line_Name":
                        dali_Line_Name = p.Value;
                        break;
                    // All other keys are ignored.
                    default: break;
                }
            }

            // DALI sensor alarms use the DALI line-name resource.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME"
            };
            // The parameters are the module address and the line name.
            DisplayParent.SetParameters(new object[] { cardIndex, dali_Line_Name });

            // The entry has the ALARM image and HouseBaseType, the alarm's Description as friendly
            // name, false, and null as the last argument.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.ALARM.ToString(),
                                                                                       HouseBaseType.ALARM,
                                                                                       "tmi-alert",
                                                                                       alarm.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = alarm.Description
                                                                                       },
                                                                                       false,
                                                                                       null
                                                                                       );
        }


        #endregion Alarm

        #region Meteo


        /// <summary>
        /// Erstellt ein Oblerio DALI TRIDONIC TYP2 Meteo Device
        /// </summary>
        /// <param name="meteo">753_647 DALI Sensor Meteo Device</param>
        /// <param name="deviceType">Typ des Elements Meteo_DaliMSensor / Meteo_Dali2Sensor.</param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateMeteo_DALI_TRIDONIC_TYP2(Meteo meteo, string deviceType, string cardIndex)
        {
            // DALI sensor meteo values are parsed like the other elements.
            GalraTorAddress address = ConvertGalraTorAddress(meteo.Address);
            // The duplicate check uses GalraTorMeteo. Every meteo and meter method checks for this
            // class.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorMeteo)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The line name defaults to an empty string.
            string dali_Line_Name = "";
            // The dictionary gets a unit and a value type only when a Luminosity key is reported.
            Dictionary<string, string> additionalParameter = new Dictionary<string, string>();
            // The loop reads the reported pairs, and unknown keys are ignored.
            foreach (KeyValuePair<string, string> p in meteo.AdditionalInfo)
            {
                switch (p.Key)
                {
                    // Only the presence of the Luminosity key counts; its value is never read. The
                    // result is Unit "Lux" and ValueType "Luminosity".
                    case "Luminosity":
                        additionalParameter.Add("Unit", "Lux");
                        additionalParameter.Add("ValueType", "Luminosity");
                        break;
                    // The line name is kept for the label.
                    case "Dali_Line_Name":
                        dali_Line_Name = p.Value;
                        break;
                    default: break;
                }
            }

            // DALI sensors use the line-name resource.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_DALI_LINE_NAME"
            };
            // The parameters are the module address and the line name.
            DisplayParent.SetParameters(new object[] { cardIndex, dali_Line_Name });

            // The entry is queued as SENSOR with the METEO image and icon "tmi-chart", the
            // Description as friendly name, false, and the possibly empty parameter dictionary.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.METEO.ToString(),
                                                                                       HouseBaseType.SENSOR,
                                                                                       "tmi-chart",
                                                                                       meteo.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = meteo.Description
                                                                                       },
                                                                                       false,
                                                                                       additionalParameter
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio Meteo 750-463/750-463/040  Device
        /// </summary>
        /// <param name="meteo">Oblerio Meteo 750-463/750-463/040  Device</param>
        /// <param name="deviceType">Typ des Elements Oblerio 750_463</param>
        /// <param name="cardIndex">Index des Elements</param>
        private void CreateMeteo_750_463(Meteo meteo, string deviceType, string cardIndex)
        {
            // The 750-463 address is parsed like all others.
            GalraTorAddress address = ConvertGalraTorAddress(meteo.Address);
            // The duplicate check is against GalraTorMeteo.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorMeteo)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The input resource is shared with switches and 750-430 alarms.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_INPUT"
            };
            // The parameters are the module address and the channel.
            DisplayParent.SetParameters(new object[] { cardIndex, meteo.Channel });

            // The dictionary stays empty unless the value type is temperature.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>();
            // "temp" is matched with the invariant culture, ignoring case, so "TEMP" qualifies as
            // well.
            if (string.Equals(meteo.ValueType, "temp", StringComparison.InvariantCultureIgnoreCase))
            {
                // A temperature gets Unit "°C" and ValueType "Temp".
                additionalParameters.Add("Unit", "°C");
                additionalParameters.Add("ValueType", "Temp");
            }


            // The entry uses the METEO image and SENSOR type, false, and the dictionary, which may
            // be empty.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       ImageType.METEO.ToString(),
                                                                                       HouseBaseType.SENSOR,
                                                                                       "tmi-chart",
                                                                                       meteo.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       false,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio Garmefen BK08  Device Meteo
        /// </summary>
        /// <param name="meteo">Oblerio Garmefen BK08  Device Meteo</param>
        /// <param name="deviceType">Typ des Elements  Bk08/BK04 </param>
        /// <param name="cardIndex">Index des Elements</param>
        /// <param name="busIndex">Index des Kopplerr</param>
        private void CreateMeteo_Garmefen(Meteo meteo, string deviceType, string cardIndex, string busIndex)
        {
            // Garmefen meteo addresses are parsed like the others.
            GalraTorAddress address = ConvertGalraTorAddress(meteo.Address);
            // Garmefen sensor values are checked against the meteo class. Their icon and image follow
            // the value type below.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorMeteo)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // Every branch below adds exactly Unit and ValueType, so the dictionary always ends
            // with these two keys.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>();
            // Fraction digits stay off except in the uv branch.
            bool useFractionDigits = false;

            // These defaults are overwritten in every branch of the chain below.
            string icon = "tmi-chart";
            // The generic Garmefen image is also what the final else branch picks.
            string imagetype = ImageType.METEO_GARMEFEN.ToString();

            // Value types are compared with the invariant culture, ignoring case, so "Temp" and
            // "TEMP" both match.
            if (string.Equals(meteo.ValueType, "temp", StringComparison.InvariantCultureIgnoreCase))
            {
                // Temperature uses icon "tmi-hot" and the Garmefen temperature image.
                icon = "tmi-hot";
                imagetype = ImageType.METEO_TEMP_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "°C");
                additionalParameters.Add("ValueType", "Temp");
            }
            else if (string.Equals(meteo.ValueType, "hum", StringComparison.InvariantCultureIgnoreCase))
            {
                // Humidity uses icon "tmi-water", the humidity image, and unit "%".
                icon = "tmi-water";
                imagetype = ImageType.METEO_HUM_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "%");
                additionalParameters.Add("ValueType", "Hum");
            }
            else if (string.Equals(meteo.ValueType, "voc", StringComparison.InvariantCultureIgnoreCase))
            {
                // "voc" uses icon "tmi-leaf", the VOC image, unit "ppm" and ValueType "VOC".
                icon = "tmi-leaf";
                imagetype = ImageType.METEO_VOC_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "ppm");
                additionalParameters.Add("ValueType", "VOC");
            }
            else if (string.Equals(meteo.ValueType, "uv", StringComparison.InvariantCultureIgnoreCase))
            {
                // "uv" is queued as a voltage, with the VOLT image, unit "V" and ValueType "Volt".
                icon = "tmi-chart";
                imagetype = ImageType.VOLT.ToString();

                additionalParameters.Add("Unit", "V");
                additionalParameters.Add("ValueType", "Volt");
                // Of the Garmefen value types, only "uv" asks for fraction digits.
                useFractionDigits = true;
            }
            else
            {
                // Any other value type, a null one included, becomes a SetPoint with an empty
                // unit. For example, "co2" yields Unit "" and ValueType "SetPoint".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "");
                additionalParameters.Add("ValueType", "SetPoint");
            }

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // Garmefen meteo values have their own resource, which Cello2 meteo values reuse.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_METEO_GARMEFEN"
            };
            // The parameters are card index, bus index and channel.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, meteo.Channel });


            // The chosen image and icon, SENSOR, and the useFractionDigits flag go into the call
            // together with the unit and value type.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       imagetype,
                                                                                       HouseBaseType.SENSOR,
                                                                                       icon,
                                                                                       meteo.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       useFractionDigits,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio Cello2  Device Meteo
        /// </summary>
        /// <param name="meteo">Oblerio Cello2  Device Meteo</param>
        /// <param name="deviceType">Typ des Elements  Cello2 </param>
        /// <param name="cardIndex">Index des Elements</param>
        /// <param name="busIndex">Index des Kopplerr</param>
        private void CreateMeteo_Cello2(Meteo meteo, string deviceType, string cardIndex, string busIndex)
        {
            // Cello2 meteo addresses are parsed like the others.
            GalraTorAddress address = ConvertGalraTorAddress(meteo.Address);
            // Cello2 sensors accept "lum" and "setpoint" in addition to the Garmefen value types.
            // Humidity uses the generic Garmefen image here.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorMeteo)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // Every branch below adds Unit and ValueType, as in the Garmefen method.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>();
            // In this method only the "setpoint" branch turns fraction digits on. "uv" leaves them
            // off here, unlike in the Garmefen method.
            bool useFractionDigits = false;

            // These defaults are overwritten in every branch below.
            string icon = "tmi-chart";
            // The generic Garmefen image is used by most branches here.
            string imagetype = ImageType.METEO_GARMEFEN.ToString();

            // "temp" maps to "tmi-hot" and the temperature image, as for Garmefen.
            if (string.Equals(meteo.ValueType, "temp", StringComparison.InvariantCultureIgnoreCase))
            {
                icon = "tmi-hot";
                imagetype = ImageType.METEO_TEMP_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "°C");
                additionalParameters.Add("ValueType", "Temp");
            }
            else if (string.Equals(meteo.ValueType, "hum", StringComparison.InvariantCultureIgnoreCase))
            {
                // Humidity keeps icon "tmi-water" and unit "%".
                icon = "tmi-water";
                imagetype = ImageType.METEO_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "%");
                additionalParameters.Add("ValueType", "Hum");
            }
            else if (string.Equals(meteo.ValueType, "lum", StringComparison.InvariantCultureIgnoreCase))
            {
                // "lum" gives icon "tmi-sun", unit "Lux" and ValueType "Lum".
                icon = "tmi-sun";
                imagetype = ImageType.METEO_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "Lux");
                additionalParameters.Add("ValueType", "Lum");
            }
            else if (string.Equals(meteo.ValueType, "setpoint", StringComparison.InvariantCultureIgnoreCase))
            {
                // A "setpoint" value gets icon "tmi-presets", unit "set" and ValueType "SETPOINT"
                // in upper case. Unrecognised types get "SetPoint" with an empty unit instead.
                icon = "tmi-presets";
                imagetype = ImageType.METEO_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "set");
                additionalParameters.Add("ValueType", "SETPOINT");
                useFractionDigits = true;
            }
            else if (string.Equals(meteo.ValueType, "voc", StringComparison.InvariantCultureIgnoreCase))
            {
                // "voc" is mapped as in the Garmefen method.
                icon = "tmi-leaf";
                imagetype = ImageType.METEO_VOC_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "ppm");
                additionalParameters.Add("ValueType", "VOC");
            }
            else if (string.Equals(meteo.ValueType, "uv", StringComparison.InvariantCultureIgnoreCase))
            {
                // "uv" gets the VOLT image with unit "V" and ValueType "Volt", without fraction
                // digits.
                icon = "tmi-chart";
                imagetype = ImageType.VOLT.ToString();

                additionalParameters.Add("Unit", "V");
                additionalParameters.Add("ValueType", "Volt");
            }
            else
            {
                // Any other or null value type falls back to SetPoint with an empty unit.
                icon = "tmi-chart";
                imagetype = ImageType.METEO_GARMEFEN.ToString();

                additionalParameters.Add("Unit", "");
                additionalParameters.Add("ValueType", "SetPoint");
            }

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The Garmefen meteo resource is used for Cello2 values too.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_METEO_GARMEFEN"
            };
            // The parameters are card index, bus index and channel.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, meteo.Channel });


            // The call matches the Garmefen meteo call, with this method's image, icon and
            // fraction flag.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       imagetype,
                                                                                       HouseBaseType.SENSOR,
                                                                                       icon,
                                                                                       meteo.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       useFractionDigits,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio MBus Meteo Device
        /// </summary>
        /// <param name="meteo">Oblerio 750_643 Meteo Device</param>
        /// <param name="deviceType">Typ des Elements Mbus_Meter.</param>
        /// <param name="cardIndex">Index des Elements</param>
        /// <param name="busIndex">Index des Kopplers</param>
        private void CreateMeteo_MBus(Meteo meteo, string deviceType, string cardIndex, string busIndex)
        {
            // MBus meteo addresses are parsed like the others.
            GalraTorAddress address = ConvertGalraTorAddress(meteo.Address);
            // The duplicate check is against GalraTorMeteo.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorMeteo)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // Unlike the Garmefen and Cello2 methods, the unit comes from the device rather than
            // from the value type.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>();
            // meteo.Unit is stored as reported, a null value included.
            additionalParameters.Add("Unit", meteo.Unit);

            // None of the MBus branches turn fraction digits on.
            bool useFractionDigits = false;

            // These defaults are overwritten in every branch below.
            string icon = "tmi-chart";
            // The generic MBus image is also the fallback.
            string imagetype = ImageType.METEO_MBUS.ToString();

            // MBus uses the full word "temperature", so "temp" does not match here and falls to
            // SetPoint.
            if (string.Equals(meteo.ValueType, "temperature", StringComparison.InvariantCultureIgnoreCase))
            {
                // Temperature gets "tmi-hot" and the MBus temperature image.
                icon = "tmi-hot";
                imagetype = ImageType.METEO_MBUS_TEMP.ToString();

                additionalParameters.Add("ValueType", "Temp");
            }
            else if (string.Equals(meteo.ValueType, "current", StringComparison.InvariantCultureIgnoreCase))
            {
                // "current" gets its own MBus image and ValueType "Current".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_MBUS_CURRENT.ToString();

                additionalParameters.Add("ValueType", "Current");
            }
            else if (string.Equals(meteo.ValueType, "volt", StringComparison.InvariantCultureIgnoreCase))
            {
                // "volt" gets the MBus voltage image and ValueType "Volt".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_MBUS_VOLT.ToString();

                additionalParameters.Add("ValueType", "Volt");
            }
            else if (string.Equals(meteo.ValueType, "power", StringComparison.InvariantCultureIgnoreCase))
            {
                // "power" gets the MBus power image and ValueType "Power".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_MBUS_POWER.ToString();

                additionalParameters.Add("ValueType", "Power");
            }

            else
            {
                // Other or null value types get the generic MBus image and ValueType "SetPoint",
                // while the reported unit is kept.
                icon = "tmi-chart";
                imagetype = ImageType.METEO_MBUS.ToString();

                additionalParameters.Add("ValueType", "SetPoint");
            }

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // MBus meteo values have their own resource.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_METEO_MBUS"
            };
            // The third parameter is the meteo's Description instead of a channel number.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, meteo.Description });


            // The call passes the chosen image and icon, SENSOR, false, and Unit plus ValueType.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       imagetype,
                                                                                       HouseBaseType.SENSOR,
                                                                                       icon,
                                                                                       meteo.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       useFractionDigits,
                                                                                       additionalParameters
                                                                                       );
        }

        /// <summary>
        /// Erstellt ein Oblerio WS Elsner Meteo Device
        /// </summary>
        /// <param name="meteo">Oblerio WS Elsner Meteo Device</param>
        /// <param name="deviceType">Typ des Elements WS_Elsner.</param>
        /// <param name="cardIndex">Index des Elements</param>
        /// <param name="busIndex">Index des Kopplers</param>
        private void CreateMeteo_WS_Elsner(Meteo meteo, string deviceType, string cardIndex, string busIndex)
        {
            // WS Elsner meteo addresses are parsed like the others.
            GalraTorAddress address = ConvertGalraTorAddress(meteo.Address);
            // The duplicate check is against GalraTorMeteo.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorMeteo)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The unit is taken from the device, as in the MBus method.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>();
            // meteo.Unit is stored unchanged.
            additionalParameters.Add("Unit", meteo.Unit);
            // Fraction digits are never turned on for WS Elsner values.
            bool useFractionDigits = false;

            // These defaults are overwritten in every branch below.
            string icon = "tmi-chart";
            // The MBus image here is only a default, and every branch replaces it.
            string imagetype = ImageType.METEO_MBUS.ToString();

            // "OutsideTemp" gets "tmi-hot", the outside temperature image, and ValueType
            // "Temperature" rather than the "Temp" used elsewhere.
            if (string.Equals(meteo.ValueType, "OutsideTemp", StringComparison.InvariantCultureIgnoreCase))
            {
                icon = "tmi-hot";
                imagetype = ImageType.METEO_WS_OUTSIDETEMP.ToString();

                additionalParameters.Add("ValueType", "Temperature");
            }
            else if (string.Equals(meteo.ValueType, "LumSouth", StringComparison.InvariantCultureIgnoreCase)
                     || string.Equals(meteo.ValueType, "LumWest", StringComparison.InvariantCultureIgnoreCase)
                     || string.Equals(meteo.ValueType, "LumEast", StringComparison.InvariantCultureIgnoreCase)
                     || string.Equals(meteo.ValueType, "LumTwilight", StringComparison.InvariantCultureIgnoreCase))
            {
                // The four brightness readings (south, west, east, twilight) share one image and
                // ValueType "Luminosity". They differ only in the label, which shows the
                // ValueType.
                icon = "tmi-chart";
                imagetype = ImageType.METEO_WS_LUM.ToString();

                additionalParameters.Add("ValueType", "Luminosity");
            }
            else if (string.Equals(meteo.ValueType, "Wind", StringComparison.InvariantCultureIgnoreCase))
            {
                // "Wind" gets the wind image and ValueType "Wind".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_WS_WIND.ToString();

                additionalParameters.Add("ValueType", "Wind");
            }

            else
            {
                // Anything else gets the WS set-point image and ValueType "SetPoint".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_WS_SETPOINT.ToString();

                additionalParameters.Add("ValueType", "SetPoint");
            }

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // The WS resource is shared with WS Elsner alarms.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_WS_INPUT"
            };
            // The raw ValueType fills the label's second parameter, so "LumSouth" and "LumWest"
            // entries are told apart there.
            DisplayParent.SetParameters(new object[] { cardIndex, meteo.ValueType });


            // The call passes the chosen image and icon, SENSOR, false, and Unit plus ValueType.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       imagetype,
                                                                                       HouseBaseType.SENSOR,
                                                                                       icon,
                                                                                       meteo.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       useFractionDigits,
                                                                                       additionalParameters
                                                                                       );
        }
        #endregion Meteo


        #region Meter

        /// <summary>
        /// Erstellt ein Oblerio MBus Meter Device
        /// </summary>
        /// <param name="meter">Oblerio 750_643 Meter Device</param>
        /// <param name="deviceType">Typ des Elements Mbus_Meter.</param>
        /// <param name="cardIndex">Index des Elements</param>
        /// <param name="busIndex">Index des Kopplers</param>
        private void CreateMeter_MBus(Meter meter, string deviceType, string cardIndex, string busIndex)
        {
            // MBus meter addresses are parsed like the others.
            GalraTorAddress address = ConvertGalraTorAddress(meter.Address);
            // Meters are checked against GalraTorMeteo, the same class as the meteo values.
            if (_interface.GalraTorActorsAndSensors.HasDevice(address, typeof(GalraTorMeteo)) || HBReadyToAssignQueue.ExistDeviceInQueue(address.GetAltaVioAddress())) return;

            // The dictionary gets the reported unit and a value type.
            Dictionary<string, string> additionalParameters = new Dictionary<string, string>();
            // meter.Unit is stored unchanged.
            additionalParameters.Add("Unit", meter.Unit);
            // Fraction digits are never turned on for meters.
            bool useFractionDigits = false;

            // These defaults are overwritten in every branch below.
            string icon = "tmi-chart";
            // The generic MBus image is also the fallback.
            string imagetype = ImageType.METEO_MBUS.ToString();

            // "energy" gets the METER image and ValueType "Energy".
            if (string.Equals(meter.ValueType, "energy", StringComparison.InvariantCultureIgnoreCase))
            {
                icon = "tmi-chart";
                imagetype = ImageType.METER.ToString();

                additionalParameters.Add("ValueType", "Energy");
            }
            else if (string.Equals(meter.ValueType, "volume", StringComparison.InvariantCultureIgnoreCase))
            {
                // "volume" gets the METEO_WATER image and ValueType "Volume".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_WATER.ToString();

                additionalParameters.Add("ValueType", "Volume");
            }

            else
            {
                // Any other or null value type gets the generic MBus image and ValueType
                // "SetPoint".
                icon = "tmi-chart";
                imagetype = ImageType.METEO_MBUS.ToString();

                additionalParameters.Add("ValueType", "SetPoint");
            }

            // The friendly name is Description_address.
            DisplayStringWithResourcesData DisplayClassFriendlyName = new DisplayStringWithResourcesData()
            {
                Message = _interface.Description + "_" + address.GetAltaVioAddress()
            };

            // Meters have their own MBus resource.
            DisplayStringWithResourcesData DisplayParent = new DisplayStringWithResourcesData()
            {
                Resource = "READY_TO_ASSIGN_OBLERIO_METER_MBUS"
            };
            // The third parameter is the meter's Description, as for MBus meteo values.
            DisplayParent.SetParameters(new object[] { cardIndex, busIndex, meter.Description });


            // Like MBus meteo values, meters are queued as SENSOR, with their image, icon, false
            // and parameters.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(address.GetAltaVioAddress(),
                                                                                       address.GetAltaVioAddress(),
                                                                                       _interface.DeviceAddress,
                                                                                       new DisplayStringWithResourcesData()
                                                                                       {
                                                                                           Message = _interface.DisplayName
                                                                                       },
                                                                                       DisplayParent,
                                                                                       _interface.Type,
                                                                                       deviceType,
                                                                                       imagetype,
                                                                                       HouseBaseType.SENSOR,
                                                                                       icon,
                                                                                       meter.Channel,
                                                                                       null,
                                                                                       null,
                                                                                       null,
                                                                                       DisplayClassFriendlyName,
                                                                                       useFractionDigits,
                                                                                       additionalParameters
                                                                                       );
        }
        #endregion Meter


        #region Helper

        /// <summary>
        /// Konvertiert einen CloudGateway Oblerio Addresse in eine GalraTorAddress
        /// </summary>
        /// <param name="oblerioAddress">Cloudgateway Addresse</param>
        /// <returns>GalraTorAddress</returns>
        private GalraTorAddress ConvertGalraTorAddress(string oblerioAddress)
        {
            GalraTorAddress GalraTorAddress = new GalraTorAddress();

            // The address must be a decimal unsigned 64-bit number. Leading and trailing white
            // space is accepted.
            ulong address;
            // "42" parses. An empty string, null, "-1", "4.2" or a value above
            // 18446744073709551615 fails and throws OblerioException. The element is then neither
            // checked nor queued, and CreateDevices logs the message.
            if (!ulong.TryParse(oblerioAddress, out address)) throw new OblerioException(" GalraTorReadyToAssignNewDevice expected oblerioAddress is not an ulong ");

            // Every Create method works from the parsed address. The queue key, the duplicate
            // check and the identify command all use GetAltaVioAddress of this result.
            return GalraTorAddress.Parse(address);
        }

        #endregion Helper
    }
}
