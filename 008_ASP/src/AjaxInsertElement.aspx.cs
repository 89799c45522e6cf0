/*
 * Serves AJAX page methods that place discovered devices on a map, hide or unhide them, trigger
 * device identification, start and poll gateway pairing, and create EIB devices from supplied
 * parameters. Each public web method takes a JSON string, deserializes it into one of the DTO
 * classes below, and hands it to a private static worker. Every worker opens the house base from
 * GlobalParameters.HouseBaseRoot afresh, and most reach the ready-to-assign store under
 * Controls/ReadyToAssign. No state lives between calls except the MapElements session entry, which
 * the insert methods clear. Success is an empty string and failure is error text, except the
 * pairing-status call, which always returns JSON.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Web;
using System.Web.Services;
using HouseBaseData;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Controls.ReadyToAssign.HBNodeGenerator;
using HouseBaseData.Interface;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using System.Linq;
using System.Web.Configuration;
using WebSocketSharp;

/// <summary>
/// Request body for the hide, unhide, insert and identify calls. It has no JsonProperty attributes,
/// so Json.NET matches its properties to JSON keys by name, ignoring case. Map, PosX and PosY are
/// copied as strings onto the created device.
/// </summary>
public class InsertDeviceDto
{
    public string Map { get; set; }
    public string PosX { get; set; }
    public string PosY { get; set; }
    public string InterfaceName { get; set; }
    public string DeviceName { get; set; }
    public string DisplayName { get; set; }
}

/// <summary>
/// Serves both as the pairing request and, once PairStatus, PairError or ErrorMessage are filled
/// in, as the status response. Map, PosX and PosY carry no JsonProperty, so they are written out
/// under their C# names.
/// </summary>
public class GatewayDto
{
    public string Map { get; set; }
    public string PosX { get; set; }
    public string PosY { get; set; }
    [JsonProperty("interface")]
    public string Interface { get; set; }
    [JsonProperty("address")]
    public string Address { get; set; }
    [JsonProperty("deviceType")]
    public string DeviceType { get; set; }
    [JsonProperty("pairMode")]
    public string PairMode { get; set; }
    [JsonProperty("pairStatus")]
    public string PairStatus { get; set; }
    [JsonProperty("pairError")]
    public string PairError { get; set; }
    [JsonProperty("errorMessage")]
    public string ErrorMessage { get; set; }
}

/// <summary>
/// One name/value pair, passed to ReadyToAssignDevice.SetParameter when an EIB device is built.
/// </summary>
public class ReadyToAssignParam
{
    [JsonProperty("name")]
    public string Name { get; set; }
    [JsonProperty("value")]
    public string Value { get; set; }
}

/// <summary>
/// Request for InsertEibDevice. Unlike the queued-device path, it describes a device that is not
/// read from any assign queue but is built wholly from these fields.
/// </summary>
public class EibDeviceDto
{
    [JsonProperty("map")]
    public string Map { get; set; }
    [JsonProperty("posX")]
    public string PosX { get; set; }
    [JsonProperty("posY")]
    public string PosY { get; set; }
    [JsonProperty("displayName")]
    public string DisplayName { get; set; }
    [JsonProperty("readyToAssignParams")]
    public List<ReadyToAssignParam> ReadyToAssignParams { get; set; }
    [JsonProperty("interfaceName")]
    public string InterfaceName { get; set; }
    [JsonProperty("deviceType")]
    public string DeviceType { get; set; }
    [JsonProperty("errorMessage")]
    public string ErrorMessage { get; set; }
}

public partial class Panels_Computer_Assistants_InsertElement_AjaxInsertElement : Visi2PageBase, System.Web.SessionState.IRequiresSessionState //VI2190//Requires session state, for settings from visi2
{
    #region Device Actions
    /// <summary>
    /// Marks a queued device as hidden. The worker always returns an empty string, including when
    /// the device is not in the queue.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string HideDevice(string data)
    {
        InsertDeviceDto insertDeviceDto;
        try
        {
            insertDeviceDto = JsonConvert.DeserializeObject<InsertDeviceDto>(data);
        }
        catch
        {
            return "Error serializing Json";
        }

        return UpdateDeviceIsHiddenByUser(insertDeviceDto.InterfaceName, insertDeviceDto.DeviceName, true);
    }

    [WebMethod(EnableSession = true)]
    public static string UnhideDevice(string data)
    {
        InsertDeviceDto insertDeviceDto;
        try
        {
            insertDeviceDto = JsonConvert.DeserializeObject<InsertDeviceDto>(data);
        }
        catch
        {
            return "Error serializing Json";
        }

        return UpdateDeviceIsHiddenByUser(insertDeviceDto.InterfaceName, insertDeviceDto.DeviceName, false);
    }

    /// <summary>
    /// Looks the device up in the assign queue of its interface and sets IsHiddenByUser only when
    /// the device exists. A missing device is ignored, and the method always returns an empty
    /// string.
    /// </summary>
    private static string UpdateDeviceIsHiddenByUser(string interfaceName, string deviceName, Boolean isHiddenByUser)
    {
        var hbRoot = new HBRoot(GlobalParameters.HouseBaseRoot);
        var readyToAssign = new HBReadyToAssign(Path.Combine(hbRoot.HouseBasePath, "Controls", "ReadyToAssign"));

        var assignQueue = readyToAssign.GetAssignQueueForInterface(interfaceName);
        var newDevice = assignQueue.GetNewDeviceInQueue(deviceName);

        if (newDevice.Exists())
        {
            newDevice.IsHiddenByUser = isHiddenByUser;
        }

        return string.Empty;
    }

    /// <summary>
    /// Places one queued device on a map, then clears the MapElements session entry whether or not
    /// the insert succeeded. It returns the worker's error text or an empty string.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string InsertDevice(string data)
    {
        InsertDeviceDto insertDeviceDto;
        try
        {
            insertDeviceDto = JsonConvert.DeserializeObject<InsertDeviceDto>(data);
        }
        catch
        {
            return "Error serializing Json";
        }

        var retVal = InsertDevice(insertDeviceDto);

        //VI3066
        HttpContext.Current.Session["MapElements"] = null;

        return retVal;
    }

    /// <summary>
    /// Inserts each device in list order and concatenates the workers' results with no separator,
    /// so an empty result means every insert succeeded. For example, two missing devices give
    /// "Error: Device not foundError: Device not found". A failed device does not stop the ones
    /// after it, and MapElements is cleared once after the loop.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string InsertMultipleDevices(string data)
    {
        var retVal = new StringBuilder();
        List<InsertDeviceDto> insertDeviceDtos;

        try
        {
            insertDeviceDtos = JsonConvert.DeserializeObject<List<InsertDeviceDto>>(data);
        }
        catch
        {
            return "Error serializing Json";
        }

        foreach (var insertDeviceDto in insertDeviceDtos)
        {
            retVal.Append(InsertDevice(insertDeviceDto));
        }

        //VI3066
        HttpContext.Current.Session["MapElements"] = null;

        return retVal.ToString();
    }

    /// <summary>
    /// Triggers identification of a queued device. The worker's own result is not passed on, so
    /// once the JSON parses the caller always receives an empty string.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string IdentifyDevice(string data)
    {
        InsertDeviceDto insertDeviceDto;
        try
        {
            insertDeviceDto = JsonConvert.DeserializeObject<InsertDeviceDto>(data);
        }
        catch
        {
            return "Error serializing Json";
        }

        IdentifyDevice(insertDeviceDto);

        return string.Empty;
    }

    /// <summary>
    /// Turns a queued device into a house-base node, positions it on the map and removes it from
    /// the queue. It then flags the interface so its actor and sensor set counts as changed.
    /// </summary>
    private static string InsertDevice(InsertDeviceDto insertDeviceDto)
    {
        // Names starting with Demo, compared ignoring case under the current culture, skip all
        // work and return success. For example, "demoLamp" does nothing, while a null name goes
        // through the normal lookup.
        if (insertDeviceDto.DeviceName == null || !insertDeviceDto.DeviceName.StartsWith("Demo", StringComparison.CurrentCultureIgnoreCase))
        {
            var hbRoot = new HBRoot(GlobalParameters.HouseBaseRoot);
            var readyToAssign = new HBReadyToAssign(Path.Combine(hbRoot.HouseBasePath, "Controls", "ReadyToAssign"));

            var assignQueue = readyToAssign.GetAssignQueueForInterface(insertDeviceDto.InterfaceName);
            var newDevice = assignQueue.GetNewDeviceInQueue(insertDeviceDto.DeviceName);

            var hbNodeGeneratorFactory = new HBNodeGeneratorFactory(hbRoot);

            if (newDevice.Exists())
            {
                // The queued device keeps its own description unless the caller supplied a
                // non-empty display name.
                if (!string.IsNullOrEmpty(insertDeviceDto.DisplayName))
                {
                    newDevice.DisplayDescription = new DisplayStringWithResourcesData() { Message = insertDeviceDto.DisplayName };
                }
                var assignedNode = hbNodeGeneratorFactory.GenerateHBNode(newDevice);
                if (assignedNode != null)
                {
                    var device = new HBDevice(assignedNode);
                    device.PosP = insertDeviceDto.Map;
                    device.PosX = insertDeviceDto.PosX;
                    device.PosY = insertDeviceDto.PosY;

                    // The queue entry is deleted only after a node was generated and positioned,
                    // so a failed generation leaves the device in the queue.
                    assignQueue.Delete(newDevice);
                }
                else
                {
                    return "Error: Device could not be inserted";
                }
            }
            else
            {
                return "Error: Device not found";
            }

            // Reached only after a successful insert, because every failure path above returns
            // early.
            var iface = HBZalsazoGatewayInterface.FindByName(hbRoot.HouseBasePath, insertDeviceDto.InterfaceName, false);
            if (iface.Exists())
            {
                iface.ActorsAndSensorsHasChanged = true;
            }
        }
        return string.Empty;
    }

    /// <summary>
    /// Sends the device's identify command through the script runner only when the device is
    /// queued, its interface exists, and DisplayCanIdentify reports a non-empty command. In every
    /// other case nothing is sent, and only a missing device yields error text.
    /// </summary>
    private static string IdentifyDevice(InsertDeviceDto insertDeviceDto)
    {
        var hbRoot = new HBRoot(GlobalParameters.HouseBaseRoot);
        var readyToAssign = new HBReadyToAssign(Path.Combine(hbRoot.HouseBasePath, "Controls", "ReadyToAssign"));

        var assignQueue = readyToAssign.GetAssignQueueForInterface(insertDeviceDto.InterfaceName);
        var newDevice = assignQueue.GetNewDeviceInQueue(insertDeviceDto.DeviceName);

        if (newDevice.Exists())
        {
            var iface = HBZalsazoGatewayInterface.FindByName(hbRoot.HouseBasePath, insertDeviceDto.InterfaceName, false);

            if (iface.Exists())
            {
                var identifyData = newDevice.DisplayCanIdentify;

                if (identifyData.CanIdentify && !identifyData.Command.IsNullOrEmpty())
                {
                    // RunScriptWithRefs needs these ref arguments; their values after the call are
                    // not read.
                    string sScriptFullPath = null;
                    double dResult = 0;
                    string sResult = null;
                    string sGif = null;
                    string s2 = null;
                    string s3 = null;
                    string s4 = null;
                    string s5 = null;
                    string s6 = null;
                    string s7 = null;
                    string s8 = null;

                    // Trigger the command NOW
                    var strCmd = string.Format("DirectGatewaySendValue \"{0}\", \"\", \"{1}\", \"STD\"", QuoteScriptString(insertDeviceDto.InterfaceName), identifyData.Command);
                    // The interface name passes through QuoteScriptString so it stays one quoted
                    // literal in the DirectGatewaySendValue command. For example, an interface
                    // named a"b is written as "a""b".
                    ScriptRunner.ScriptRunnerWrapper.RunScriptWithRefs(hbRoot.HouseBasePath, newDevice, null, strCmd,
                      ref sScriptFullPath, ref dResult, ref sResult, ref sGif, ref s2, ref s3, ref s4, ref s5, ref s6, ref s7, ref s8);
                }
            }
        }
        else
        {
            return "Error: Device not found";
        }
        return string.Empty;
    }

    /// <summary>
    /// Prepares a value for a double-quoted script string by dropping CR and LF characters and
    /// doubling each double quote; null becomes an empty string. For example, say "hi" followed by
    /// a line break becomes say ""hi"".
    /// </summary>
    private static string QuoteScriptString(string value)
    {
        if (value == null)
        {
            return string.Empty;
        }
        return value.Replace("\r", string.Empty).Replace("\n", string.Empty).Replace("\"", "\"\"");
    }



    #endregion

    /// <summary>
    /// Starts pairing for a queued gateway. Interface, device type, address and pair mode must all
    /// be non-empty; otherwise a plain error string is returned before the house base is opened.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string StartPairingGateway(string data)
    {
        GatewayDto gatewayDto;
        try
        {
            gatewayDto = JsonConvert.DeserializeObject<GatewayDto>(data);
        }
        catch
        {
            return "Error serializing Json";
        }

        if (string.IsNullOrEmpty(gatewayDto.Interface) ||
            string.IsNullOrEmpty(gatewayDto.DeviceType) ||
            string.IsNullOrEmpty(gatewayDto.Address) ||
            string.IsNullOrEmpty(gatewayDto.PairMode))
        {
            return "Not enough information provided";
        }

        return StartPairingGateway(gatewayDto);
    }

    /// <summary>
    /// Returns the pairing state as JSON in every case, so failures are reported in the
    /// ErrorMessage of a fresh GatewayDto rather than as a plain string. Unlike the start call,
    /// PairMode is not required here.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string GetGatewayPairingStatus(string data)
    {

        GatewayDto gatewayDto;
        try
        {
            gatewayDto = JsonConvert.DeserializeObject<GatewayDto>(data);
        }
        catch
        {
            var gatewayResult = new GatewayDto();
            gatewayResult.ErrorMessage = "Error serializing Json";
            return JsonConvert.SerializeObject(gatewayResult);
        }

        if (string.IsNullOrEmpty(gatewayDto.Interface) ||
            string.IsNullOrEmpty(gatewayDto.DeviceType) ||
            string.IsNullOrEmpty(gatewayDto.Address))
        {
            var gatewayResult = new GatewayDto();
            gatewayResult.ErrorMessage = "Not enough information provided";
            return JsonConvert.SerializeObject(gatewayResult);
        }

        return GetGatewayPairingStatus(gatewayDto);
    }

    /// <summary>
    /// The gateway is found by the id that HBReadyToAssignGateway.MakeGatewayId builds from device
    /// type and address. Pairing is requested by assigning a new PairCommand to that gateway.
    /// </summary>
    private static string StartPairingGateway(GatewayDto gatewayDto)
    {
        var hbRoot = new HBRoot(GlobalParameters.HouseBaseRoot);
        var readyToAssign = new HBReadyToAssign(Path.Combine(hbRoot.HouseBasePath, "Controls", "ReadyToAssign"));

        var assignGatewaysQueue = readyToAssign.GetAssignGatewaysQueueForInterface(gatewayDto.Interface);
        var gateway = assignGatewaysQueue.GetGatewayInQueue(HBReadyToAssignGateway.MakeGatewayId(gatewayDto.DeviceType, gatewayDto.Address));
        if (gateway.Exists())
        {
            ReadyToAssignConfig readyToAssignPairMode;
            // Enum.TryParse without the ignore-case flag is case-sensitive and also accepts
            // numeric strings, so the text must name or number an enum value exactly.
            if (Enum.TryParse(gatewayDto.PairMode, out readyToAssignPairMode))
            {
                switch (readyToAssignPairMode)
                {
                    case ReadyToAssignConfig.I_P:
                        var pairCommand = new HBReadyToAssignPairCommand()
                        {
                            PairCommand = readyToAssignPairMode
                        };
                        gateway.PairCommand = pairCommand;
                        break;
                    // Any other parsed mode is rejected without changing the gateway.
                    default:
                        return "PairMode not supported";
                }
            }
            else
            {
                return "Invalid PairMode";
            }

        }
        else
        {
            return "Could not pair gateway";
        }


        return string.Empty;
    }

    /// <summary>
    /// Copies the gateway's status into the incoming DTO and echoes it back, so the response also
    /// carries the request fields. PairError is overwritten only when the gateway's error differs
    /// from None; otherwise it keeps whatever the caller sent.
    /// </summary>
    private static string GetGatewayPairingStatus(GatewayDto gatewayDto)
    {
        var hbRoot = new HBRoot(GlobalParameters.HouseBaseRoot);
        var readyToAssign = new HBReadyToAssign(Path.Combine(hbRoot.HouseBasePath, "Controls", "ReadyToAssign"));

        var assignGatewaysQueue = readyToAssign.GetAssignGatewaysQueueForInterface(gatewayDto.Interface);
        var gateway = assignGatewaysQueue.GetGatewayInQueue(HBReadyToAssignGateway.MakeGatewayId(gatewayDto.DeviceType, gatewayDto.Address));
        if (gateway.Exists())
        {
            if (gateway.PairError != HBReadyToAssignPairError.None)
            {
                gatewayDto.PairError = gateway.PairError.ToString();
            }
            gatewayDto.PairStatus = gateway.PairStatus.ToString();
        }
        else
        {
            gatewayDto.ErrorMessage = "Could not get gateway status";
        }

        return JsonConvert.SerializeObject(gatewayDto);
    }

    /// <summary>
    /// Creates an EIB device and clears the MapElements session entry only when the worker returns
    /// an empty string.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string InsertEibDevice(string data)
    {
        EibDeviceDto eibDeviceDto;
        try
        {
            eibDeviceDto = JsonConvert.DeserializeObject<EibDeviceDto>(data);
        }
        catch
        {
            return "Error serializing Json";
        }

        var retVal = InsertEibDevice(eibDeviceDto);
        if (string.IsNullOrEmpty(retVal))
        {
            HttpContext.Current.Session["MapElements"] = null;
        }

        return retVal;
    }

    /// <summary>
    /// Builds a ReadyToAssignDevice in memory from the request, rather than reading one from an
    /// assign queue, then generates a node for it and places the node on the map. Exceptions from
    /// node generation come back as error text that includes the exception message.
    /// </summary>
    private static string InsertEibDevice(EibDeviceDto eibDeviceDto)
    {
        var hbRoot = new HBRoot(GlobalParameters.HouseBaseRoot);
        var iface = HBZalsazoGatewayInterface.FindByName(hbRoot.HouseBasePath, eibDeviceDto.InterfaceName, false);

        if (!iface.Exists())
        {
            return string.Format("Error: Interface ({0}) does not exist!", eibDeviceDto.InterfaceName);
        }

        var hbNodeGeneratorFactory = new HBNodeGeneratorFactory(hbRoot);

        // The interface type is fixed to altavio.talrilin for every device created here.
        var device = new ReadyToAssignDevice()
        {
            InterfaceType = "altavio.talrilin",
            Interface = eibDeviceDto.InterfaceName,
            DeviceType = eibDeviceDto.DeviceType,
            DisplayDescription =
                new DisplayStringWithResourcesData()
                {
                    Message = eibDeviceDto.DisplayName
                }
        };

        // Each pair is passed to SetParameter in list order, so a later entry with a duplicate
        // name is applied after the earlier one.
        foreach (var param in eibDeviceDto.ReadyToAssignParams)
        {
            device.SetParameter(param.Name, param.Value);
        }

        try
        {
            var assignedNode = hbNodeGeneratorFactory.GenerateHBNode(device);
            if (assignedNode != null)
            {
                var hbDevice = new HBDevice(assignedNode);
                hbDevice.PosP = eibDeviceDto.Map;
                hbDevice.PosX = eibDeviceDto.PosX;
                hbDevice.PosY = eibDeviceDto.PosY;
            }
        }
        catch (Exception exception)
        {
            return string.Format("Error: Creating device '{0}' on interface '{1}' ({2})!", eibDeviceDto.DisplayName, eibDeviceDto.InterfaceName, exception.Message);
        }

        // Set after any generation call that did not throw, including one that returned a null
        // node, because only an exception leads to an early return.
        iface.ActorsAndSensorsHasChanged = true;

        return string.Empty;
    }

    #region ASP Objects
    /// <summary>
    /// Typed accessors that cast the context's profile and application instance to the site's
    /// concrete types.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
    #endregion
}
