/*
 * Turns a device that is waiting for assignment into a typed house-base node filled with default
 * values. GenerateHBNode switches on the device's TypeInHouseBase and hands it to a per-type
 * virtual builder, or throws for types that have no builder. Every per-type builder first calls
 * GenerateHBNodeForDevice. That method looks up a device node under the root's path, calls
 * MakePath on it and copies addressing and description data into it. The builder then constructs
 * its own typed node object on that node's HouseBasePath and sets that type's defaults. The only
 * state shared between calls is the HBRoot passed to the constructor, and because every method is
 * virtual a derived generator can replace the dispatch or any single builder.
 */
using HouseBaseData.Enum;
using System;

namespace HouseBaseData.Controls.ReadyToAssign.HBNodeGenerator
{
    public class HBNodeGeneratorBase
    {
        /// <summary>
        /// Root given at construction. Here only its HouseBasePath is read, as the base for node
        /// lookups in GenerateHBNodeForDevice. It is protected so derived generators work against
        /// the same root.
        /// </summary>
        protected HBRoot _hbRoot;

        public HBNodeGeneratorBase(HBRoot hbRoot)
        {
            _hbRoot = hbRoot;
        }

        /// <summary>
        /// Types with a builder here return that builder's node. Named types without one throw
        /// NotImplementedException, and the enum name leads the message, so Camera gives "Camera is
        /// not implemented in HBNodeGeneratorBase: GenerateHBNode()". None is treated as
        /// unsupported rather than ignored.
        /// </summary>
        public virtual HBNode GenerateHBNode(IHBReadyToAssignDevice readyToAssignDevice)
        {
            switch (readyToAssignDevice.TypeInHouseBase)
            {
            case HouseBaseType.None:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Relais:
                return GenerateHBNodeForRelay(readyToAssignDevice);
            case HouseBaseType.Dimmer:
                return GenerateHBNodeForDimmer(readyToAssignDevice);
            case HouseBaseType.ColorDimmer:
                return GenerateHBNodeForColorDimmer(readyToAssignDevice);
            case HouseBaseType.TunableWhiteDimmer:
                return GenerateHBNodeForTunableWhiteDimmer(readyToAssignDevice);
            case HouseBaseType.CctDimmer:
                return GenerateHBNodeForCctDimmer(readyToAssignDevice);
            case HouseBaseType.Shutter:
                return GenerateHBNodeForShutter(readyToAssignDevice);
            case HouseBaseType.Whiteware:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Meteo:
                return GenerateHBNodeForMeteo(readyToAssignDevice);
            case HouseBaseType.Meter:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Director:
                return GenerateHBNodeForDirector(readyToAssignDevice);
            case HouseBaseType.Detector:
                return GenerateHBNodeForDetector(readyToAssignDevice);
            case HouseBaseType.Alarm:
                return GenerateHBNodeForAlarm(readyToAssignDevice);
            case HouseBaseType.Camera:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Reader:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.IaDisplay:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Switch:
                return GenerateHBNodeForSwitch(readyToAssignDevice);
            case HouseBaseType.Rcu:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.RcuSender:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Indicator:
                return GenerateHBNodeForIndicator(readyToAssignDevice);
            case HouseBaseType.ColorIndicator:
                return GenerateHBNodeForColorIndicator(readyToAssignDevice);
            case HouseBaseType.IconIndicator:
                return GenerateHBNodeForIconIndicator(readyToAssignDevice);
            case HouseBaseType.MediaConsumer:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.MediaTube:
                return GenerateHBNodeForMediaTube(readyToAssignDevice);
            case HouseBaseType.MediaMixer:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.DeviceControl:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.AudioProvider:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.TelephonyApp:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Item:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Vehicle:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Scene:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            case HouseBaseType.Unknown:
                throw new NotImplementedException(readyToAssignDevice.TypeInHouseBase +
                                                  " is not implemented in HBNodeGeneratorBase: GenerateHBNode()");
            // Reached only by a value that matches no named member, such as an integer cast to
            // HouseBaseType. Such values get ArgumentOutOfRangeException instead of
            // NotImplementedException, which keeps bad values apart from known but unsupported
            // types.
            default:
                throw new ArgumentOutOfRangeException();
            }
        }

        /// <summary>
        /// Shared first step of every per-type builder. It picks the node by type and name, calls
        /// MakePath on it, then overwrites its addressing, type, icon and description from the
        /// input. The disabled state, smart-icon lock and local-function flag are reset whatever
        /// the node held before.
        /// </summary>
        public virtual HBDevice GenerateHBNodeForDevice(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // The node name joins interface and entry name with an underscore, so Interface "Bus1"
            // and EntryName "Lamp" give "Bus1_Lamp". Two devices with the same pair resolve to the
            // same name and therefore the same node.
            string nodeEntry = hbReadyToAssignDevice.Interface + @"_" + hbReadyToAssignDevice.EntryName;
            // The lookup is scoped by the device's HouseBaseType beneath the root's HouseBasePath,
            // so equal names under different types stay separate.
            HBDevice deviceNode = HBDevice.GetNode(hbReadyToAssignDevice.TypeInHouseBase, _hbRoot.HouseBasePath).GetSubNode(nodeEntry) as HBDevice;
            deviceNode.MakePath();

            deviceNode.Interface = hbReadyToAssignDevice.Interface;
            deviceNode.DeviceAddress = hbReadyToAssignDevice.DeviceAddress;
            deviceNode.Address = hbReadyToAssignDevice.Address;
            // The one Channel value is stored twice, in AddressChannel and in Channel, both as its
            // string form; channel 3 becomes "3" in each.
            deviceNode.AddressChannel = hbReadyToAssignDevice.Channel.ToString();
            deviceNode.Channel = hbReadyToAssignDevice.Channel.ToString();
            // Type joins interface type and device type with a dot, so "altavio.babylon" and
            // "Dimmer" give "altavio.babylon.Dimmer".
            deviceNode.Type = hbReadyToAssignDevice.InterfaceType + @"." + hbReadyToAssignDevice.DeviceType;
            deviceNode.SmartIconType = hbReadyToAssignDevice.SmartIconType;
            // Only the Message text of DisplayDescription is kept.
            deviceNode.Description = hbReadyToAssignDevice.DisplayDescription.Message;
            deviceNode.Disabled = false;
            deviceNode.RuleLockSmartIcon = string.Empty;
            deviceNode.IsLocalFunctionSupported = false;
            return deviceNode;
        }

        /// <summary>
        /// The returned relay is a new object built on the HBDevice's HouseBasePath, not the
        /// HBDevice instance itself, and this method copies none of that instance's fields onto it.
        /// It starts off in both ActValue and ProcValue, with no programs, an empty group list and
        /// the single-click default enabled. AutoOffTime is DateTime.MinValue, and ActTime is the
        /// local time at generation.
        /// </summary>
        public virtual HouseBaseData.Actors.HBRelais GenerateHBNodeForRelay(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbRelais = new HouseBaseData.Actors.HBRelais(hbDevice.HouseBasePath)
            {
                AttendSim = false,
                AutoOffTime = DateTime.MinValue,
                DontShowInAttendSim = false,
                DontShowInGroups = false,
                DontShowInScenes = false,
                DontShowOnPda = false,
                EmgOff = string.Empty,
                InGroups = new System.Collections.Generic.List<string>(),
                Prg_Off = string.Empty,
                Prg_On = string.Empty,
                Prg = string.Empty,
                Prg_SingleClick = string.Empty,
                UseSingleClickDefault = true,
                ActValue = false,
                ProcValue = false,
                ActTime = DateTime.Now
            };
            return hbRelais;
        }

        /// <summary>
        /// A switch gets only empty program strings for press, release, short, long and extra-long
        /// presses. Everything else comes from the HBSwitch constructor and from the HBDevice step.
        /// </summary>
        public virtual HouseBaseData.Sensors.HBSwitch GenerateHBNodeForSwitch(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbSwitch = new HouseBaseData.Sensors.HBSwitch(hbDevice.HouseBasePath)
            {
                Prg_Press = string.Empty,
                Prg_Rel = string.Empty,
                Prg_Short = string.Empty,
                Prg_Long = string.Empty,
                Prg_XLong = string.Empty
            };
            return hbSwitch;
        }

        /// <summary>
        /// A shutter starts with ActHeight and ActLamPos at 255, ProcHeight and ProcLamPos at -2,
        /// and both direction fields at "--". TimeToHeightUp and TimeToHeightDn are 60.0, and
        /// TimeToLamPosUp and TimeToLamPosDn are 1.1.
        /// </summary>
        public virtual HouseBaseData.Actors.HBShutter GenerateHBNodeForShutter(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbShutter = new HouseBaseData.Actors.HBShutter(hbDevice.HouseBasePath)
            {
                //+ Properties...
                DontShowInAttendSim = false,
                DontShowInGroups = false,
                DontShowInScenes = false,
                DontShowOnPda = false,
                LamPos180 = false,
                ActDirection = "--",//(has to be as string first, because after saving/loading to File it is not null)
                Direction = "--",   //(has to be as string first, because after saving/loading to File it is not null)
                ActHeight = 255,
                ActLamPos = 255,
                ProcHeight = -2,
                ProcLamPos = -2,
                EmgOff = string.Empty,
                InGroups = new System.Collections.Generic.List<string>(),
                Prg_Height = string.Empty,
                Prg_LamPos = string.Empty,
                Prg_SingleClick = string.Empty,
                TimeToHeightDn = 60.0f,
                TimeToHeightUp = 60.0f,
                TimeToLamPosDn = 1.1f,
                TimeToLamPosUp = 1.1f
            };
            return hbShutter;
        }

        /// <summary>
        /// Unit and ValueType are copied verbatim from the device parameters of the same names.
        /// ReceptionTimeoutTimeInSec of 3600 is one hour, DiagramInterval is 10.0 and Width is 50.
        /// </summary>
        public virtual HouseBaseData.Sensors.HBMeteo GenerateHBNodeForMeteo(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbMeteo = new HouseBaseData.Sensors.HBMeteo(hbDevice.HouseBasePath)
            {
                //+ Properties...
                Unit = hbReadyToAssignDevice.GetParameter("Unit"),
                ValueType = hbReadyToAssignDevice.GetParameter("ValueType"),
                DiagramInterval = 10.0f,
                UseAutoMinMax = false,
                AdjustRule = string.Empty,
                PrgInput = string.Empty,
                IsReceptionTimeoutHidden = false,
                PrgReceptionTimeout = string.Empty,
                PrgReceptionTimeoutReset = string.Empty,
                ReceptionTimeoutTimeInSec = 3600,
                Width = 50
            };

            // This must run after the initializer: it derives the meteo type enum from ValueType,
            // which by then holds the parameter value. The empty string and the two false flags
            // are passed through unchanged.
            hbMeteo.SetAttributesBasedOnType(hbMeteo.GetMeteoTypeEnum(hbMeteo.ValueType), "", false, false);

            return hbMeteo;
        }

        /// <summary>
        /// Builds an HBColorIndicator and returns it through the HBIndicator return type. It is set
        /// up as a single-rule indicator (IsMultiRule false) with no colours or rules assigned
        /// here, unlike GenerateHBNodeForColorIndicator. It blinks for 2 seconds under an empty
        /// BlinkRule and uses an Interval of 10000.
        /// </summary>
        public virtual HouseBaseData.Actors.HBIndicator GenerateHBNodeForIndicator(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);

            var hbColorIndicator = new HouseBaseData.Actors.HBColorIndicator(hbDevice.HouseBasePath)
            {
                //+ Properties...
                BlinkRule = string.Empty,
                BlinkTimeInSec = 2,
                IsForceUpdate = false,
                Interval = 10000,
                SetValue = 0,
                IsMultiRule = false,
                RuleLockSmartIcon = string.Empty,
                PosG = hbReadyToAssignDevice.GetParameter("PosG")
            };

            // PosGX and PosGY are parsed as integers, so "12" gives 12. Any text int.TryParse
            // rejects, such as "", "1.5" or null, leaves 0 instead of throwing.
            int intValue;
            if (int.TryParse(hbReadyToAssignDevice.GetParameter("PosGX"), out intValue))
                hbColorIndicator.PosGx = intValue;
            else
                hbColorIndicator.PosGx = 0;

            if (int.TryParse(hbReadyToAssignDevice.GetParameter("PosGY"), out intValue))
                hbColorIndicator.PosGy = intValue;
            else
                hbColorIndicator.PosGy = 0;

            return hbColorIndicator;
        }

        /// <summary>
        /// A multi-rule indicator with the first three colours preset as RRGGBB hex ("0000FF" blue,
        /// "00FF00" green, "FF0000" red) and the other three empty. All six rules start empty, and
        /// the timing defaults are the same as GenerateHBNodeForIndicator.
        /// </summary>
        public virtual HouseBaseData.Actors.HBColorIndicator GenerateHBNodeForColorIndicator(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbColorIndicator = new HouseBaseData.Actors.HBColorIndicator(hbDevice.HouseBasePath)
            {
                //+ Properties...
                PosG = hbReadyToAssignDevice.GetParameter("PosG"),
                BlinkRule = string.Empty,
                BlinkTimeInSec = 2,
                IsForceUpdate = false,
                Interval = 10000,
                SetValue = 0,
                IsMultiRule = true,
                Color = "0000FF",
                Color2 = "00FF00",
                Color3 = "FF0000",
                Color4 = string.Empty,
                Color5 = string.Empty,
                Color6 = string.Empty,
                Rule = string.Empty,
                Rule2 = string.Empty,
                Rule3 = string.Empty,
                Rule4 = string.Empty,
                Rule5 = string.Empty,
                Rule6 = string.Empty
            };

            // Same grid parsing as in GenerateHBNodeForIndicator: text that does not parse becomes
            // 0.
            int intValue;
            if (int.TryParse(hbReadyToAssignDevice.GetParameter("PosGX"), out intValue))
                hbColorIndicator.PosGx = intValue;
            else
                hbColorIndicator.PosGx = 0;

            if (int.TryParse(hbReadyToAssignDevice.GetParameter("PosGY"), out intValue))
                hbColorIndicator.PosGy = intValue;
            else
                hbColorIndicator.PosGy = 0;

            return hbColorIndicator;
        }

        /// <summary>
        /// Three colour and icon pairs are set. Rule is "True" while Rule2 and Rule3 are empty, and
        /// IsMultiRule is false.
        /// </summary>
        public virtual HouseBaseData.Actors.HBIconIndicator GenerateHBNodeForIconIndicator(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbIconIndicator = new HouseBaseData.Actors.HBIconIndicator(hbDevice.HouseBasePath)
            {
                //+ Properties...
                PosG = hbReadyToAssignDevice.GetParameter("PosG"),
                IsForceUpdate = false,
                Interval = 10000,
                SetValue = 0,
                IsMultiRule = false,
                Color = "4F5D65",
                Color2 = "BFFF2F",
                Color3 = "D04545",
                Icon = 400,
                Icon2 = 100,
                Icon3 = 192,
                Rule = "True",
                Rule2 = string.Empty,
                Rule3 = string.Empty
            };

            // Same PosGX and PosGY parsing as the other indicators, with 0 as the fallback.
            int intValue;
            if (int.TryParse(hbReadyToAssignDevice.GetParameter("PosGX"), out intValue))
                hbIconIndicator.PosGx = intValue;
            else
                hbIconIndicator.PosGx = 0;

            if (int.TryParse(hbReadyToAssignDevice.GetParameter("PosGY"), out intValue))
                hbIconIndicator.PosGy = intValue;
            else
                hbIconIndicator.PosGy = 0;

            return hbIconIndicator;
        }

        /// <summary>
        /// An alarm sets only an empty group list and the local time at generation. Every other
        /// property is left to the HBAlarm constructor.
        /// </summary>
        public virtual HouseBaseData.Sensors.HBAlarm GenerateHBNodeForAlarm(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbSensor = new HouseBaseData.Sensors.HBAlarm(hbDevice.HouseBasePath)
            {
                InGroups = new System.Collections.Generic.List<string>(),
                ActTime = DateTime.Now
            };
            return hbSensor;
        }

        /// <summary>
        /// A detector starts inactive, with empty on and off programs and ActTime at the local time
        /// of generation.
        /// </summary>
        public virtual HouseBaseData.Sensors.HBDetector GenerateHBNodeForDetector(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbSensor = new HouseBaseData.Sensors.HBDetector(hbDevice.HouseBasePath)
            {
                ActTime = DateTime.Now,
                ActValue = false,
                PrgOn = "",
                PrgOff = ""
            };
            return hbSensor;
        }

        /// <summary>
        /// A plain dimmer starts at 0 in both ActValue and ProcValue, with no ColorChanger set
        /// here. It gets the same visibility, group, emergency and AutoOffTime defaults as the
        /// relay.
        /// </summary>
        public virtual HouseBaseData.Actors.HBDimmer GenerateHBNodeForDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbDimmer = new HouseBaseData.Actors.HBDimmer(hbDevice.HouseBasePath)
            {
                //+ Properties...
                AttendSim = false,
                DontShowInAttendSim = false,
                DontShowInGroups = false,
                DontShowInScenes = false,
                DontShowOnPda = false,
                AutoOffTime = DateTime.MinValue,
                EmgOff = string.Empty,
                InGroups = new System.Collections.Generic.List<string>(),
                ActTime = DateTime.Now,
                ProcValue = 0,
                ActValue = 0
            };
            return hbDimmer;

        }

        /// <summary>
        /// Returns the same HBDimmer class as a plain dimmer, told apart only by ColorChanger
        /// ColorRGBV. Red, green and blue start at 255 in both Proc and Act fields while brightness
        /// stays 0.
        /// </summary>
        public virtual HouseBaseData.Actors.HBDimmer GenerateHBNodeForColorDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbDimmer = new HouseBaseData.Actors.HBDimmer(hbDevice.HouseBasePath)
            {
                //+ Properties...
                AttendSim = false,
                DontShowInAttendSim = false,
                DontShowInGroups = false,
                DontShowInScenes = false,
                DontShowOnPda = false,
                AutoOffTime = DateTime.MinValue,
                EmgOff = string.Empty,
                InGroups = new System.Collections.Generic.List<string>(),
                ActTime = DateTime.Now,
                ProcValue = 0,
                ActValue = 0,
                ColorChanger = HouseBaseData.Actors.HBDimmer.ColorType.ColorRGBV,
                ProcColorR = 255,
                ActColorR = 255,
                ProcColorG = 255,
                ActColorG = 255,
                ProcColorB = 255,
                ActColorB = 255
            };
            return hbDimmer;
        }

        /// <summary>
        /// A TunableWhite dimmer starts at 3500 in both ProcTemperature and ActTemperature, with
        /// brightness 0.
        /// </summary>
        public virtual HouseBaseData.Actors.HBDimmer GenerateHBNodeForTunableWhiteDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbDimmer = new HouseBaseData.Actors.HBDimmer(hbDevice.HouseBasePath)
            {
                //+ Properties...
                AttendSim = false,
                DontShowInAttendSim = false,
                DontShowInGroups = false,
                DontShowInScenes = false,
                DontShowOnPda = false,
                AutoOffTime = DateTime.MinValue,
                EmgOff = string.Empty,
                InGroups = new System.Collections.Generic.List<string>(),
                ActTime = DateTime.Now,
                ColorChanger = HouseBaseData.Actors.HBDimmer.ColorType.TunableWhite,
                ProcValue = 0,
                ActValue = 0,
                ProcTemperature = 3500,
                ActTemperature = 3500
            };

            // GetParameterAsInt yields a nullable value. When it has no value, the limit keeps
            // whatever the HBDimmer constructor set, so a MinTemperature of 2700 with no
            // MaxTemperature parameter changes only the lower bound.
            var minTemperature = hbReadyToAssignDevice.GetParameterAsInt("MinTemperature");
            if (minTemperature != null)
            {
                hbDimmer.MinTemperature = minTemperature.Value;
            }
            
            var maxTemperature = hbReadyToAssignDevice.GetParameterAsInt("MaxTemperature");
            if (maxTemperature != null)
            {
                hbDimmer.MaxTemperature = maxTemperature.Value;
            }
            
            return hbDimmer;

        }

        /// <summary>
        /// Combines the tunable-white defaults (3500 start temperature, optional limits) with red,
        /// green and blue at 255, under ColorChanger CctDimmer.
        /// </summary>
        public virtual HouseBaseData.Actors.HBDimmer GenerateHBNodeForCctDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbDimmer = new HouseBaseData.Actors.HBDimmer(hbDevice.HouseBasePath)
            {
                //+ Properties...
                AttendSim = false,
                DontShowInAttendSim = false,
                DontShowInGroups = false,
                DontShowInScenes = false,
                DontShowOnPda = false,
                AutoOffTime = DateTime.MinValue,
                EmgOff = string.Empty,
                InGroups = new System.Collections.Generic.List<string>(),
                ActTime = DateTime.Now,
                ColorChanger = HouseBaseData.Actors.HBDimmer.ColorType.CctDimmer,
                ProcValue = 0,
                ActValue = 0,
                ProcTemperature = 3500,
                ActTemperature = 3500,
                ProcColorR = 255,
                ActColorR = 255,
                ProcColorG = 255,
                ActColorG = 255,
                ProcColorB = 255,
                ActColorB = 255
            };

            // The limits are optional and read the same way as in
            // GenerateHBNodeForTunableWhiteDimmer.
            var minTemperature = hbReadyToAssignDevice.GetParameterAsInt("MinTemperature");
            if (minTemperature != null)
            {
                hbDimmer.MinTemperature = minTemperature.Value;
            }

            var maxTemperature = hbReadyToAssignDevice.GetParameterAsInt("MaxTemperature");
            if (maxTemperature != null)
            {
                hbDimmer.MaxTemperature = maxTemperature.Value;
            }

            return hbDimmer;
        }

        /// <summary>
        /// Director defaults: heating on, cooling off, ActPreset "Komfort" and ShortDescription
        /// "Soll". ActValue and ProcValue are 20.0, between 18.0 and 26.0 for both the fixed and
        /// the user limits, with unit "°C". SlowSteps 0.1 and FastSteps 1.0 are the two step sizes,
        /// and ValueFormat "0.0" shows 20 as "20.0".
        /// </summary>
        public virtual HouseBaseData.Actors.HBDirector GenerateHBNodeForDirector(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbDirector = new HouseBaseData.Actors.HBDirector(hbDevice.HouseBasePath)
            {
                EmgOff = string.Empty,
                ActTime = DateTime.Now,
                ActPreset = "Komfort",
                ActValue = 20.0f,
                CoolRule = "",
                FastSteps = 1.0f,
                IsCooling = false,
                IsHeating = true,
                MaxValue = 26.0f,
                MinValue = 18.0f,
                PrgInput = "",
                PrgSet = "",
                ProcValue = 20.0f,
                RuleInput = "",
                RuleOutput = "",
                ShortDescription = "Soll",
                SlowSteps = 0.1f,
                Unit = "°C",
                UserMaxValue = 26.0f,
                UserMinValue = 18.0f,
                ValueFormat = "0.0",
                WindowRuleHeating = ""
            };
            return hbDirector;
        }

        /// <summary>
        /// A media tube starts with ParMute and ParVolume at 0 and with empty PlayCommand and
        /// ActPlaying.
        /// </summary>
        public virtual HouseBaseData.Actors.HBMediaTube GenerateHBNodeForMediaTube(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice hbDevice = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            var hbMediaTube = new HouseBaseData.Actors.HBMediaTube(hbDevice.HouseBasePath)
            {
                EmgOff = string.Empty,
                ActTime = DateTime.Now,
                ParMute = 0,
                ParVolume = 0,
                PlayCommand = string.Empty,
                ActPlaying = string.Empty
            };
            return hbMediaTube;
        }
    }
}
