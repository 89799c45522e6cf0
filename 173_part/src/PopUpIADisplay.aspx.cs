/*
 * Shows a popup for one display folder given by entryPath relative to the house base folder, and
 * refuses any entryPath that resolves outside that folder. When the folder has Play/picture.jpg,
 * it is shown as a preview; otherwise the client is asked to resize the popup. The configuration
 * button is hidden from non-administrators. Pressing it sends the browser to the configuration
 * page with the entry name and the stored referrer.
 */
using System;
using System.IO;
using System.Security.AccessControl;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using Visi2Net;

public partial class Panels_Computer_Assistants_IADisplays_PopUpIADisplay : Visi2PageBase
{
    #region Private members

    private InterfacesAndClasses.HouseBaseAccess _dataNode;
    #endregion

    #region Events

    protected void Page_Load(object sender, EventArgs e)
    {
        // The decoded value is appended to the base path by plain string concatenation, with no
        // separator inserted between them.
        String entryFolder = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(Request.QueryString["entryPath"]);

        if (!IsInsideFolder(entryFolder, Visi2Helper.HouseBasePath))
        {
            throw new ArgumentException(@"entryPath is not valid.");
        }

        _dataNode = new InterfacesAndClasses.HouseBaseAccess(entryFolder);

        if (!IsPostBack)
        {
            // Set only on the first request, not on postbacks, and empty when the browser sent no
            // referrer.
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : String.Empty;
        }

        //Indicamos foto
        if (File.Exists(Path.Combine(_dataNode.HauseBasePath, "Play/picture.jpg")))
        {
            DivImagePreview.Attributes["class"] = "divImagePreview";
            ImagePreview.Source = Path.Combine(_dataNode.HauseBasePath, "Play/picture.jpg");
        }
        else if (!IsPostBack)
        {
            // Without a picture the popup is resized through a client script, registered only on
            // the first request.
            ClientScript.RegisterStartupScript(this.GetType(), String.Empty, ScriptHelper.GetScriptResizeMapPopUp(PopUpInfo.Get(PopUpType.IADisplay).Type.ToString(), 230, 115));
        }

        if (!SecurityHelper.HasRight("IsAdministrator", null))
        {
            ButtonCfg.Visible = false;
        }
    }

    private static bool IsInsideFolder(String path, String baseFolder)
    {
        char[] separators = new char[] { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        String basePath = Path.GetFullPath(String.IsNullOrEmpty(baseFolder) ? "." : baseFolder).TrimEnd(separators) + Path.DirectorySeparatorChar;
        String fullPath = Path.GetFullPath(path).TrimEnd(separators) + Path.DirectorySeparatorChar;
        return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        String page = PopUpInfo.Get(PopUpType.IADisplay).ConfigPage;
        // Both values are URL-encoded before joining the query string; the registered script then
        // performs the navigation on the client.
        page = page + "?entryPath=" + Visi2Helper.UrlEncode(_dataNode.EntryName);
        page = page + "&referrer=" + Visi2Helper.UrlEncode(Referer);
        ClientScript.RegisterStartupScript(this.GetType(), String.Empty, @"<script type='text/javascript'>window.location.href='" + page + @"';</script>", false);
    }

    #endregion
}
