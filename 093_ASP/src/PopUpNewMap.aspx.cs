/*
 * Creates a new map folder under the house base path from a name typed into a popup, after a right
 * check on each load. Validation and save both require the folder to resolve inside the house
 * base; saving then writes the description files, sets cookies and registers a startup script.
 */
using System;
using System.IO;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Map_PopUpNewMap : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("<map-right>", null);
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        string mapFolder = Visi2Helper.HouseBasePath + "<validation-folder>" + TextBoxMapName.Text;
        // Valid only when the name resolves inside the house base and no folder of that name
        // exists yet.
        e.IsValid = IsInsideHouseBase(mapFolder) && !Directory.Exists(mapFolder);
    }

    /// <summary>
    /// Same test as on the Ajax page: full paths with trailing separators are compared ignoring
    /// case, so a name whose ".." segments climb above the base fails.
    /// </summary>
    private static bool IsInsideHouseBase(string path)
    {
        string basePath = Visi2Helper.HouseBasePath;
        string separator = Path.DirectorySeparatorChar.ToString();
        string fullBase = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath);
        string fullPath = Path.GetFullPath(string.IsNullOrEmpty(path) ? "." : path);
        if (!fullBase.EndsWith(separator))
        {
            fullBase += separator;
        }
        if (!fullPath.EndsWith(separator))
        {
            fullPath += separator;
        }
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (!Page.IsValid)
        {
            return;
        }

        string mapPath = Visi2Helper.HouseBasePath + "<map-folder>" + TextBoxMapName.Text + "<separator>";
        // The save path is checked again before anything is created; on failure cusCustom is
        // marked invalid and nothing is written.
        if (!IsInsideHouseBase(mapPath))
        {
            cusCustom.IsValid = false;
            return;
        }

        try
        {
            HouseBaseAccess map = new HouseBaseAccess(mapPath);
            Directory.CreateDirectory(map.HauseBasePath);

            string description = TextBoxDescription.Text;
            // An empty description falls back to the map name, and that text goes to both the
            // description and title files.
            if (string.IsNullOrEmpty(description))
            {
                description = TextBoxMapName.Text;
            }

            map.WriteText("<description-file>", description);
            map.WriteText("<title-file>", description);

            Visi2Helper.WriteCookie(Response, "<state-cookie>", "<state-value>");

            // The cookies hold a state value, the new map page URL with its name encoded, and a
            // selection entry built from the name without special characters.
            string targetUrl = Page.ResolveUrl("<base-url>") + "<page-query>"
                + Visi2Helper.UrlEncode("<map-prefix>" + TextBoxMapName.Text + "<map-suffix>");
            Visi2Helper.WriteCookie(Response, "<url-cookie>", targetUrl);

            Visi2Helper.WriteCookie(Response, "<selection-cookie>",
                "<selection-prefix>" + Visi2Helper.GetStringWithoutSpecialChars(TextBoxMapName.Text));

            string script = "<script-start>" + Page.ResolveUrl("<script-url>") + "<script-end>";
            ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript(script));
        }
        catch (Exception ex)
        {
            // Any failure while creating or writing is rethrown wrapped, with the original kept as
            // inner exception.
            throw new Exception("<create-map-error>", ex);
        }
    }
}
