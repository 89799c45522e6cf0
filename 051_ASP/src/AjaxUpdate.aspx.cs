/*
 * Handles page-method calls from panel elements. A pipe-separated string names the panel, the
 * element and its type, plus an event or X position for buttons and sliders. The method resolves
 * the element's folder under the house base and refuses names that leave their parent folder. It
 * then runs the matching script through ScriptRunnerWrapper and returns the element node's
 * HouseBasePath.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.Services;
using System.IO;
using System.Globalization;
using HouseBaseData;
using ScriptRunner;

public partial class Panels_Computer_Panel_AjaxUpdate : Page
{
    /// <summary>
    /// Click of a panel element
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Click of a panel element
    /// </summary>
    /// <param name="info"></param>
    [WebMethod]
    public static string ClickPanelElement(string info)
    {
        // check data
        string[] strParts = info.Split('|');
        // At least panel, element and type are needed. For example, "P1|B1" returns an empty
        // string and runs no script.
        if (strParts.Length < 3) return string.Empty;
        string strPanelsPath = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_Web");
        string strPanelPath = Path.Combine(strPanelsPath, Visi2Helper.UrlDecode(strParts[0]));
        string strObjectsPath = Path.Combine(strPanelPath, "Objects");
        string strElementPath = Path.Combine(strObjectsPath, Visi2Helper.UrlDecode(strParts[1]));
        // Each decoded name is checked separately. A name like "..\Other" that climbs out of its
        // folder ends the call with an empty string.
        if (!IsPathInside(strPanelsPath, strPanelPath) || !IsPathInside(strObjectsPath, strElementPath)) return string.Empty;
        string strElementType = Visi2Helper.UrlDecode(strParts[2]);

        // Get node
        HBNode element = new HBNode(strElementPath);
        string strEvent;
        switch (strElementType)
        {
            case "Button":
                if (strParts.Length < 4) break;
                // get event
                strEvent = Visi2Helper.UrlDecode(strParts[3]).ToLower();
                // The event is lower-cased first, so "MouseDown" and "mousedown" both run
                // PrgPress. Unknown events run nothing but still return the path.
                switch (strEvent)
                {
                    case "click":
                    case "mouseup":
                    case "touchend":
                        // run button_click script
                        ScriptRunnerWrapper.RunScript(element, "PrgClick");
                        break;
                    case "touchstart":
                    case "mousedown":
                        // run button_press script
                        ScriptRunnerWrapper.RunScript(element, "PrgPress");
                        break;
                    default:
                        break;
                }
                break;
            case "Slider":
                if (strParts.Length < 4) break;
                // Parsed with the invariant culture, so "0.5" means one half regardless of the
                // server's locale.
                double dblX = double.Parse(Visi2Helper.UrlDecode(strParts[3]), CultureInfo.InvariantCulture);
                // Run slider_click script and pass the X-position
                ScriptRunnerWrapper.RunScript(element, "SliderClick", null, null, dblX);
                break;
            default:
                break;
        }
        return element.HouseBasePath;
    }

    /// <summary>
    /// Checks whether a path lies below a base folder
    /// </summary>
    private static bool IsPathInside(string basePath, string path)
    {
        // The appended separator stops a sibling such as PC_Web2 from passing as inside PC_Web. It
        // also makes the base folder itself count as outside.
        string strBase = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string strFull = Path.GetFullPath(path);
        return strFull.StartsWith(strBase, StringComparison.OrdinalIgnoreCase);
    }
}
