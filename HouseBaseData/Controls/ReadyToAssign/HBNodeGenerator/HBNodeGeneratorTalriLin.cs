/*
 * Turns a ready-to-assign entry into a HouseBase device node. GenerateHBNode matches the
 * lowercased DeviceType, writes TypeInHouseBase and SmartIconType onto the entry, then calls the
 * matching type method. Relay, dimmer, director, detector and meteo start from the base
 * generator's node. Shutter and switch start from GenerateHBNodeForDevice, which creates a fresh,
 * uniquely named node folder and fills the common fields. Each type method then writes a
 * DataPointType and copies its own list of address parameters from the entry onto the node under
 * the same key names.
 */
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using System;
using System.Collections.Generic;

namespace HouseBaseData.Controls.ReadyToAssign.HBNodeGenerator
{
    public class HBNodeGeneratorTalriLin : HBNodeGeneratorBase
    {
        public HBNodeGeneratorTalriLin(HBRoot hbRoot) : base(hbRoot)
        {
        }

        /// <summary>
        /// Makes up to 10 attempts to find a free node name, creates the folder for the first free
        /// one, and then writes the fields shared by all device types. If all 10 names already
        /// exist, it throws ApplicationException.
        /// </summary>
        public override HBDevice GenerateHBNodeForDevice(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            Random rnd = new Random();
            HBDevice node = null;

            int trial = 10;
            // The post-decrement lets the values 10 down to 1 pass the test, so the loop runs at
            // most 10 times. It also stops as soon as a node has been created.
            while (node == null && trial-- > 0)
            {
                // Takes the first four digits of the random value in uppercase hex. For example,
                // Next() = 0x1A2B3C4D gives "1A2B3C4D" and then "1A2B". The entry name then looks
                // like "<Interface>_<DeviceType>_1A2B".
                string random = rnd.Next().ToString("X").Substring(0, 4);
                string entryName = hbReadyToAssignDevice.Interface + "_" + hbReadyToAssignDevice.DeviceType + "_" +
                                   random;

                // The candidate node sits under the node for TypeInHouseBase, so GenerateHBNode
                // must set that type before this runs.
                node = HBDevice.GetNode(hbReadyToAssignDevice.TypeInHouseBase, _hbRoot.HouseBasePath).GetSubNode(entryName);
                if (node.Exists())
                {
                    // A name that already exists is discarded, and the loop tries a new random
                    // suffix.
                    node = null;
                    continue;
                }

                // Creating the folder leaves node non-null, and that ends the loop.
                node.MakePath();
            }

            if (node == null)
            {
                throw new ApplicationException("Could not create new HBNode");
            }

            node.Interface = hbReadyToAssignDevice.Interface;
            node.DeviceAddress = hbReadyToAssignDevice.Interface;
            node.Channel = hbReadyToAssignDevice.Channel.ToString();
            // The stored type joins two parts with a dot, in the form
            // "<InterfaceType>.<DeviceType>".
            node.Type = hbReadyToAssignDevice.InterfaceType + "." + hbReadyToAssignDevice.DeviceType;
            node.SmartIconType = hbReadyToAssignDevice.SmartIconType;
            node.Description = hbReadyToAssignDevice.DisplayDescription.Message;
            node.Disabled = false;
            node.RuleLockSmartIcon = string.Empty;
            node.IsLocalFunctionSupported = false;

            return node;
        }

        /// <summary>
        /// Changes the passed entry before generating. TypeInHouseBase and SmartIconType are read
        /// by GenerateHBNodeForDevice, so they must be set before the type method is called.
        /// </summary>
        public override HBNode GenerateHBNode(IHBReadyToAssignDevice readyToAssignDevice)
        {
            switch (readyToAssignDevice.DeviceType.ToLower())
            {
                case "relais":
                    readyToAssignDevice.TypeInHouseBase = HouseBaseType.Relais;
                    readyToAssignDevice.SmartIconType = "tmi-lightblup";
                    return GenerateHBNodeForRelay(readyToAssignDevice);
                case "shutter":
                    readyToAssignDevice.TypeInHouseBase = HouseBaseType.Shutter;
                    readyToAssignDevice.SmartIconType = "tmi-shutter-0";
                    return GenerateHBNodeForShutter(readyToAssignDevice);
                case "dimmer":
                    readyToAssignDevice.TypeInHouseBase = HouseBaseType.Dimmer;
                    readyToAssignDevice.SmartIconType = "tmi-lightblup";
                    return GenerateHBNodeForDimmer(readyToAssignDevice);
                case "director":
                    readyToAssignDevice.TypeInHouseBase = HouseBaseType.Director;
                    readyToAssignDevice.SmartIconType = "tmi-hot";
                    return GenerateHBNodeForDirector(readyToAssignDevice);
                case "detector":
                    readyToAssignDevice.TypeInHouseBase = HouseBaseType.Detector;
                    readyToAssignDevice.SmartIconType = "tmi-detector";
                    return GenerateHBNodeForDetector(readyToAssignDevice);
                case "meteo":
                    readyToAssignDevice.TypeInHouseBase = HouseBaseType.Meteo;
                    readyToAssignDevice.SmartIconType = "tmi-chart";
                    return GenerateHBNodeForMeteo(readyToAssignDevice);
                case "switch":
                    readyToAssignDevice.TypeInHouseBase = HouseBaseType.Switch;
                    readyToAssignDevice.SmartIconType = "tmi-stop";
                    return GenerateHBNodeForSwitch(readyToAssignDevice);
            }

            // Any device type not listed above gets null, and no node is created.
            return null;
        }

        /// <summary>
        /// Builds on the base relay node, then adds DataPointType "1.000" and the Address_Set and
        /// Address_Return parameters.
        /// </summary>
        public override HBRelais GenerateHBNodeForRelay(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBRelais node = base.GenerateHBNodeForRelay(hbReadyToAssignDevice);
            node.WriteText("DataPointType", "1.000");
            var notSetLastTransmit = new List<string>
            {
                "Address_Set",
                "Address_Return"
            };
            // Each key is copied as-is from the entry's parameters onto the node.
            foreach (var key in notSetLastTransmit)
            {
                node.WriteText(key, hbReadyToAssignDevice.GetParameter(key));
            }
            return node;
        }

        /// <summary>
        /// Does not call the base shutter generator. It wraps the path made by
        /// GenerateHBNodeForDevice in an HBShutter, so the common fields are already written there,
        /// and then sets the initial shutter values listed here.
        /// </summary>
        public override HBShutter GenerateHBNodeForShutter(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice node = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            HBShutter hbShutter = new HBShutter(node.HouseBasePath)
            {
                DontShowInAttendSim = false,
                DontShowInGroups = false,
                DontShowInScenes = false,
                DontShowOnPda = false,
                LamPos180 = false,
                ActDirection = "--",
                Direction = "--",
                ActHeight = 255,
                ActLamPos = 255,
                ProcHeight = -2,
                ProcLamPos = -2,
                EmgOff = string.Empty,
                InGroups = new List<string>(),
                Prg_Height = string.Empty,
                Prg_LamPos = string.Empty,
                Prg_SingleClick = string.Empty
            };
            hbShutter.WriteText("DataPointType", "1.000");

            // Six address parameters are copied for a shutter: height, slat position, the two
            // return addresses for those, stop, and up/down.
            var notSetLastTransmit = new List<string>
            {
                "Address_Height",
                "Address_LamPos",
                "Address_ReturnHeight",
                "Address_ReturnLamPos",
                "Address_Stop",
                "Address_UpDown"
            };
            foreach (var key in notSetLastTransmit)
            {
                hbShutter.WriteText(key, hbReadyToAssignDevice.GetParameter(key));
            }

            return hbShutter;
        }

        /// <summary>
        /// Builds on the base dimmer node, then adds DataPointType "5.004" and the set and return
        /// value addresses.
        /// </summary>
        public override HBDimmer GenerateHBNodeForDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDimmer node = base.GenerateHBNodeForDimmer(hbReadyToAssignDevice);
            node.WriteText("DataPointType", "5.004");

            var notSetLastTransmit = new List<string>
            {
                "Address_SetValue",
                "Address_ReturnValue"
            };
            foreach (var key in notSetLastTransmit)
            {
                node.WriteText(key, hbReadyToAssignDevice.GetParameter(key));
            }

            return node;
        }
        /// <summary>
        /// Builds on the base director node, then adds DataPointType "9.001" and the input, output
        /// and valve-percentage addresses.
        /// </summary>
        public override HBDirector GenerateHBNodeForDirector(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDirector node = base.GenerateHBNodeForDirector(hbReadyToAssignDevice);
            node.WriteText("DataPointType", "9.001");
            var notSetLastTransmit = new List<string>
            {
                "Address_Input",  //Input =0%
                "Address_Output",//Output=100%
                "Address_ValveInPercent"
            };
            foreach (var key in notSetLastTransmit)
            {
                node.WriteText(key, hbReadyToAssignDevice.GetParameter(key));
            }
            return node;
        }

        /// <summary>
        /// Builds on the base detector node, then adds DataPointType "1.000" and copies only the
        /// single "Address" parameter.
        /// </summary>
        public override HBDetector GenerateHBNodeForDetector(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDetector node = base.GenerateHBNodeForDetector(hbReadyToAssignDevice);
            node.WriteText("DataPointType", "1.000");
            var notSetLastTransmit = new List<string>
            {
                "Address"
            };
            foreach (var key in notSetLastTransmit)
            {
                node.WriteText(key, hbReadyToAssignDevice.GetParameter(key));
            }
            return node;
        }

        /// <summary>
        /// Writes an empty DataPointType. Its attributes are then set from the enum parsed out of
        /// the node's own ValueType, so the base generator must have produced that value first.
        /// </summary>
        public override HBMeteo GenerateHBNodeForMeteo(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBMeteo node = base.GenerateHBNodeForMeteo(hbReadyToAssignDevice);
            node.WriteText("DataPointType", "");
            node.SetAttributesBasedOnType(node.GetMeteoTypeEnum(node.ValueType), "", true, true);
            var notSetLastTransmit = new List<string>
            {
                "Address"
            };
            foreach (var key in notSetLastTransmit)
            {
                node.WriteText(key, hbReadyToAssignDevice.GetParameter(key));
            }
            return node;
        }

        /// <summary>
        /// Like the shutter, this wraps the path from GenerateHBNodeForDevice in an HBSwitch
        /// instead of calling the base generator. It gives it empty short and long programs, sets
        /// both value options to "OnAndOff", and adds DataPointType "1.001".
        /// </summary>
        public override HBSwitch GenerateHBNodeForSwitch(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDevice node = GenerateHBNodeForDevice(hbReadyToAssignDevice);
            HBSwitch hbSwitch = new HBSwitch(node.HouseBasePath)
            {
                Prg_Short = "",
                Prg_Long = ""
            };
            hbSwitch.WriteText("PrgShortValueOption", "OnAndOff");
            hbSwitch.WriteText("PrgLongValueOption", "OnAndOff");
            hbSwitch.WriteText("DataPointType", "1.001");

            var notSetLastTransmit = new List<string>
            {
                "Address_Short",
                "Address_Long"
            };
            foreach (var key in notSetLastTransmit)
            {
                hbSwitch.WriteText(key, hbReadyToAssignDevice.GetParameter(key));
            }
            return hbSwitch;
        }

    }
}
