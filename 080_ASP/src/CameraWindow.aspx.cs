/*
 * Shows one camera's feed in its own page: Page_Init resolves the decoded "cam" query value under
 * the house base's Sensors\Cameras folder and rejects it with HTTP 400 unless it stays inside. It
 * then uses that entry for the title and the picture control.
 */
using System;
using System.IO;
using System.Web;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_VideoCamera_CameraWindow : System.Web.UI.Page
{
    protected void Page_Init(object sender, EventArgs e)
    {
        string camerasPath = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras");
        string camPath = Path.Combine(camerasPath, Visi2Helper.UrlDecode(Request.QueryString["cam"]));
        // Path.Combine drops the base when the decoded value is rooted, and ".." segments pass
        // through it, so the combined path is checked before it is opened.
        EnsureInsideBase(camerasPath, camPath);
        HouseBaseAccess house = new HouseBaseAccess(camPath);
        LiteralTitle.Text = String.Format(Resources.Resource.CONFIG_CAMERA_DISPLAYING_FEED_FOR_0, 
            HouseBaseHelper.GetDescriptionOrEntryName(house));

        #region PLAYER SETTING
        CameraPicture.Cam = house.EntryName;
        CameraPicture.HideButtons = true;
        #endregion
    }

    protected void Page_Load(object sender, EventArgs e)
    { 
    }

    private static void EnsureInsideBase(string basePath, string entryPath)
    {
        string baseFull = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        string entryFull = Path.GetFullPath(string.IsNullOrEmpty(entryPath) ? "." : entryPath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        // The appended separator stops a sibling such as Cameras2 from passing as a prefix of
        // Cameras.
        if (!entryFull.Equals(baseFull, StringComparison.OrdinalIgnoreCase)
            && !entryFull.StartsWith(baseFull + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid path.");
        }
    }
}
