/*
 * Serves page methods that the map view calls to refresh smart icons, react to clicks, set dimmer,
 * director and shutter values, and read a camera picture's time. Each method splits a delimited
 * string from the client, turns an encoded relative path into a house-base directory through
 * GetNodePath, and wraps that directory in a node object. Every handler that changes a device
 * first evaluates the node's lock rule script and, if it yields true, answers with the current
 * state and changes nothing. Replies are '|'-joined strings, and SetViewArea only writes the view
 * size to session state.
 */
using System;
using System.Web;
using System.Web.Services;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;
using HouseBaseData;
using InterfacesAndClasses2;
using HouseBaseData.Enum;
using altaVio.Graphics;
using ScriptRunner;
using HouseBaseData.Actors;

public partial class Panels_Computer_Map_AjaxUpdate : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// URL-decodes the client path and returns null when decoding gives null or when any segment
    /// split on '\' or '/' contains ".." and is made only of dots and spaces. For example,
    /// "Actors/../x" gives null while "Actors/Light/Swi..1" passes. Callers turn null into an empty
    /// reply.
    /// </summary>
    private static string GetNodePath(string encodedPath)
    {
        string relativePath = Visi2Helper.UrlDecode(encodedPath);
        if (relativePath == null)
            return null;
        foreach (string part in relativePath.Split('\\', '/'))
        {
            if (part.Contains("..") && part.Trim(' ', '.').Length == 0)
                return null;
        }
        // Plain concatenation adds no separator, so the decoded path is joined to the base exactly
        // as sent.
        return Visi2Helper.HouseBasePath + relativePath;
    }

    [WebMethod]
    public static string UpdateElements(string infos)
    {
        string retValue = string.Empty;
        // Each ';'-separated item is handled as one UpdateElement request. TrimEnd drops every
        // trailing ';', so empty results at the end vanish: results "A|u" and "" give "A|u".
        string[] infoArr = infos.Split(';');
        foreach (string t in infoArr)
        {
            retValue += UpdateElement(t) + ';';
        }

        return retValue.TrimEnd(';');
    }

    [WebMethod]
    public static string UpdateElement(string info)
    {
        // Expects exactly "elementName|htmlId|encodedPath"; any other field count answers with an
        // empty string.
        string[] infoArr = info.Split('|');
        if (infoArr.Length != 3)
            return string.Empty;

        string eleName = infoArr[0];
        string htmlId = infoArr[1];
        string dirPath = GetNodePath(infoArr[2]);
        if (dirPath == null)
            return string.Empty;
        HBNode node = new HBNode(dirPath);

        // Create url for smart icon
        string url = SmartIconHelper.CreateUrl(node, HttpContext.Current.Application);
        // The element name is echoed with the icon URL so the client can match each reply to its
        // element.
        return eleName + '|' + url;
    }

    [WebMethod]
    public static string SingleClickElement(string info)
    {
        // Work on clicked element
        string[] infoArr = info.Split('|');
        if (infoArr.Length != 3)
            return string.Empty;

        // Expects "id|clickType|encodedPath". A clickType of "left" or "right" steps the device,
        // and any other value runs the actor's single-click script.
        string id = infoArr[0];
        string clickType = infoArr[1];
        string dirPath = GetNodePath(infoArr[2]);
        if (dirPath == null)
            return string.Empty;
        HBNode node = new HBNode(dirPath);

        // Check if icon should be locked
        if (!String.IsNullOrWhiteSpace(node.ReadText("Rule_LockSmartIcon", "", false)))
            if (ScriptRunnerWrapper.EvalBool(node.ReadText("Rule_LockSmartIcon", "", false)))
                return id;

        // Switch actor
        if (clickType == "left" || clickType == "right")
        {
            if (node.HouseBaseType == HouseBaseType.Dimmer)
            {
                HBDimmer dimmer = new HBDimmer(node.HouseBasePath);
                // Left lowers and right raises by 32, clamped to 0..255. ProcValue 20 with a left
                // click gives -12, which is clamped to 0. The new value goes through the
                // SetDimmerValue script, not the property.
                int increment = clickType == "left" ? -1*32 : 32;
                float newValue = dimmer.ProcValue+increment;
                if (newValue < 0) newValue = 0;
                if (newValue > 255) newValue = 255;
                ScriptRunnerWrapper.RunScript(dimmer, null, "SetDimmerValue \"" + dimmer.EntryName + "\", " + newValue + ", 250");
            }
            else if (node.HouseBaseType == HouseBaseType.MediaTube)
            {
                HBMediaTube mediaTube = new HBMediaTube(node.HouseBasePath);
                // Volume steps by 10 and is clamped to 1..255, so 250 with a right click gives
                // 260, stored as 255.
                int increment = clickType == "left" ? -1 * 10 : 10;
                int newValue = mediaTube.ParVolume + increment;
                if (newValue < 1) newValue = 1;
                if (newValue > 255) newValue = 255;
                mediaTube.ParVolume = newValue;
            }
            else if (node.HouseBaseType == HouseBaseType.Director)
            {
                HBDirector dir = new HBDirector(node.HouseBasePath);
                // Director nodes step down on a left click and up on a right click.
                if (clickType == "left")
                    dir.DecFastStep();
                else
                    dir.IncFastStep();
            }
            else if (node.HouseBaseType == HouseBaseType.Shutter)
            {
                HBShutter shutter = new HBShutter(node.HouseBasePath);
                // Shutter nodes run ShutterUpStop on a left click and ShutterDownStop on a right
                // click, passing the entry name as a quoted script argument.
                if (clickType == "left")
                {
                    ScriptRunnerWrapper.RunScript(shutter, null, "ShutterUpStop \"" + shutter.EntryName + "\", \"\", False");
                }
                else
                {
                    ScriptRunnerWrapper.RunScript(shutter, null, "ShutterDownStop \"" + shutter.EntryName + "\", \"\", False");
                }
            }
        }
        // Execute PrgSingleClickOrDefault
        else
        {
            // The actor is rebuilt from the same path. An empty or blank script runs nothing, and
            // the id is returned either way.
            HBActor actor = new HBActor(dirPath);
            string script = actor.PrgSingleClickOrDefault;
            if (!string.IsNullOrWhiteSpace(script))
                ScriptRunnerWrapper.RunScript(actor, null, script, null);
        }
        return id;
    }

    [WebMethod]
    public static void SetViewArea(string size)
    {
        // Expects "width;height". A wrong part count returns silently, while non-numeric parts
        // make int.Parse throw.
        string[] sizeArr = size.Split(';');
        if (sizeArr.Length != 2)
            return;

        int width = int.Parse(sizeArr[0]);
        int height = int.Parse(sizeArr[1]);

        HttpContext.Current.Session["ViewAreaWidth"] = width;
        HttpContext.Current.Session["ViewAreaHeight"] = height;
    }

    [WebMethod]
    public static string SetDimmerValue(string info)
    {
        // Expects three fields with the path second and the new value third; the first field is
        // not read.
        string[] infoArr = info.Split('|');
        if (infoArr.Length != 3)
            return String.Empty;

        string dirPath = GetNodePath(infoArr[1]);
        if (dirPath == null)
            return String.Empty;
        // Check if icon should be locked
        HBDimmer dimmer = new HBDimmer(dirPath);
        if (!String.IsNullOrWhiteSpace(dimmer.RuleLockSmartIcon))
            if (ScriptRunnerWrapper.EvalBool(dimmer.RuleLockSmartIcon))
                return dimmer.ProcValue + "|" + dimmer.HexColor; ;

        // This step runs before ProcValue is set, so the color program for RGB dimmers runs ahead
        // of the value change.
        if (dimmer.ColorChanger == HBDimmer.ColorType.RGB10Bit ||
            dimmer.ColorChanger == HBDimmer.ColorType.RGB8Bit)
        {
            // Update Color to make sure PrgIDimmerColor is executed
            dimmer.Color = dimmer.Color;
        }
        // int.Parse throws on a non-integer value. The reply is the stored value and hex color,
        // read back after the write.
        dimmer.ProcValue = int.Parse(infoArr[2]);

        return dimmer.ProcValue + "|" + dimmer.HexColor;
    }

    [WebMethod]
    public static string SetDimmerColor(string info)
    {
        string[] infoArr = info.Split('|');
        if (infoArr.Length != 4)
            return String.Empty;

        string dirPath = GetNodePath(infoArr[1]);
        if (dirPath == null)
            return String.Empty;
        HBDimmer dimmer = new HBDimmer(dirPath);
        // Check if icon should be locked
        if (!String.IsNullOrWhiteSpace(dimmer.RuleLockSmartIcon))
            if (ScriptRunnerWrapper.EvalBool(dimmer.RuleLockSmartIcon))
                return dimmer.ProcValue + "|" + dimmer.HexColor;

        // Expects four fields with hue third and saturation fourth. HSV value is fixed at 1, so
        // brightness stays in ProcValue and only hue and saturation change here.
        dimmer.Color = ColorCalculations.ColorFromHSV(double.Parse(infoArr[2]), double.Parse(infoArr[3]), 1);
        
        // Update ProcValue to execute PrgNNDimmerProcValue
        dimmer.ProcValue = dimmer.ProcValue;
        return dimmer.ProcValue + "|" + dimmer.HexColor;
    }

    [WebMethod]
    public static string SetDirector(string info)
    {
        string[] infoArr = info.Split('|');
        if (infoArr.Length != 3)
            return String.Empty;

        string dirPath = GetNodePath(infoArr[1]);
        if (dirPath == null)
            return String.Empty;
        HBDirector dir = new HBDirector(dirPath);
        // Check if icon should be locked
        if (!String.IsNullOrWhiteSpace(dir.RuleLockSmartIcon))
            if (ScriptRunnerWrapper.EvalBool(dir.RuleLockSmartIcon))
                return dir.ShortDescription + "|" + dir.ProcValue;

        float value;
        // An unparsable value leaves the director unchanged, but the current description and value
        // are still returned.
        if (float.TryParse(infoArr[2], out value))
            dir.SetValue(value);
        
        return dir.ShortDescription + "|"+dir.ProcValue;
    }

    [WebMethod]
    public static string SetShutter(string info)
    {
        string[] infoArr = info.Split('|');
        // Expects "SetShutter|path|command[|args]". "Height" and "LamPos" need a fourth field and
        // "HeightLamPos" a fifth, each read with int.Parse.
        if (infoArr.Length < 3)
            return String.Empty;

        // SetShutter|path|Height|12
        // SetShutter|path|LamPos|12
        string dirPath = GetNodePath(infoArr[1]);
        if (dirPath == null)
            return String.Empty;
        HBShutter shutter = new HBShutter(dirPath);
        bool needMenuUpdate = false;

        // Check if icon should be locked
        if (String.IsNullOrWhiteSpace(shutter.RuleLockSmartIcon) ||
            !ScriptRunnerWrapper.EvalBool(shutter.RuleLockSmartIcon))
        {
            // An unknown command runs nothing, and the current shutter state is still returned.
            switch (infoArr[2])
            {
                case "HeightLamPos":
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "SetShutterValue \"" + shutter.EntryName + "\", " + int.Parse(infoArr[3]) + ", " + int.Parse(infoArr[4]));
                    break;
                case "Height":
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "SetShutterHeight \"" + shutter.EntryName + "\", " + int.Parse(infoArr[3]));
                    break;
                case "LamPos":
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "SetShutterLamPos \"" + shutter.EntryName + "\", " + int.Parse(infoArr[3]));
                    break;
                case "Up":
                    // Only Up, Down, Stop and DownTilt set this flag, which appends the shutter's
                    // popup-closing setting to the reply.
                    needMenuUpdate = true;
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "ShutterUp \"" + shutter.EntryName + "\"");
                    break;
                case "Down":
                    needMenuUpdate = true;
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "ShutterDown \"" + shutter.EntryName + "\"");
                    break;
                case "Stop":
                    needMenuUpdate = true;
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "ShutterStop \"" + shutter.EntryName + "\"");
                    break;
                case "AngleUp":
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "SetShutterLamPos \"" + shutter.EntryName + "\", 255");
                    break;
                case "AngleDown":
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "SetShutterLamPos \"" + shutter.EntryName + "\", 0");
                    break;
                case "DownTilt":
                    needMenuUpdate = true;
                    ScriptRunnerWrapper.RunScript(shutter, null, 
                        "SetShutterValue \"" + shutter.EntryName + "\", 0, 64");
                    break;
            }
        }

        // GetShutter reads the path from field 1 as well, so the same info string is reused to
        // build the "height|lamPos" part.
        return GetShutter(info) +(needMenuUpdate ? "|" + shutter.ClosePopUpOnUpStopDown : "");
    }

    [WebMethod]
    public static string GetShutter(string info)
    {
        // GetShutter|path
        string[] infoArr = info.Split('|');
        if (infoArr.Length < 2)
            return String.Empty;

        string dirPath = GetNodePath(infoArr[1]);
        if (dirPath == null)
            return String.Empty;
        HBShutter shutter = new HBShutter(dirPath);

        // Reply is the visible height and lamella position joined by '|'.
        return shutter.VisiHeight + "|" + shutter.VisiLamPos;
    }

    [WebMethod]
    public static string GetLastWriteTime(string request)
    {
        // CAM|cameraname

        string[] requestArr = request.Split('|');
        if (requestArr.Length < 2)
            return string.Empty;

        // Only the "cam" prefix is handled, in any letter case. Any other prefix returns an empty
        // string.
        switch (requestArr[0].ToLower())
        {
            case "cam":
                {
                    string cameraName = requestArr[1];
                    // GetInvalidFileNameChars includes the path separators, so the name cannot
                    // leave the camera folder through a separator. Names like "." or ".." are
                    // rejected by the dots test.
                    if (cameraName.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 ||
                        (cameraName.Contains("..") && cameraName.Trim(' ', '.').Length == 0))
                        return string.Empty;
                    string fileName = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", cameraName,
                        "StandPic_Picture.jpg");
                    DateTime lastWriteTime = File.GetLastWriteTime(fileName);
                    // Day and month names come from the current thread culture.
                    return lastWriteTime.ToString("dddd, d. MMMM yyyy HH:mm:ss");
                }
        }
        return "";
    }
}
