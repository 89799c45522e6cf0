/*
 * Shows a single camera. Page_Init resolves the camera named in the query string inside the house
 * base's camera folder and answers with HTTP 400 when the name resolves outside that folder. It
 * then passes the entry to the picture control with its buttons hidden.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;
using InterfacesAndClasses;
using Model = InterfacesAndClasses;
using Tools = Model.Tools;
using Model.Methods;

public partial class Panels_Computer_Assistants_VideoCamera_CameraWindow : System.Web.UI.Page
{
    protected void Page_Init(object sender, EventArgs e)
    {
        string cameraFolder = Path.Combine(Visi2Helper.HouseBasePath, C._Components, C.Assistants_VideoCamera);
        string cameraPath = Path.Combine(cameraFolder, Visi2Helper.UrlDecode(Request.QueryString[Constants.GadgetUrlQueryCameraName]));
        // Names such as "..\x" resolve above the folder and are rejected.
        if (!IsInsideFolder(cameraFolder, cameraPath))
        {
            throw new HttpException(400, "Invalid camera name.");
        }
        HouseBaseAccess camera = new HouseBaseAccess(cameraPath);
        LiteralTitle.Text = C._Camera_ + HttpUtility.HtmlEncode(HouseBaseHelper.GetDescriptionOrEntryName(camera));
        CameraPicture.Cam = camera.EntryName;
        CameraPicture.HideButtons = true;
    }

    private static bool IsInsideFolder(string folder, string path)
    {
        // The trailing separator stops sibling prefixes from matching: for the folder C:\h\cams,
        // the path C:\h\cams2\x fails against "C:\h\cams\".
        string fullFolder = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase);
    }

    protected void Page_Load(object sender, EventArgs e)
    {

    }
}
