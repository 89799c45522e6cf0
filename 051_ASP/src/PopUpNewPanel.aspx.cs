using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;
using InterfacesAndClasses;
using HouseBaseData;

public partial class Panels_Computer_Panel_PopUpNewPanel : Visi2PageBase
{
    public const string TypeObjects = "Objects";                // Directory type is object
    /// <summary>
    /// Directory des Panels fuer Objekte (GUI Elemente)
    /// </summary>
    public const string ObjectsDirectory = "\\Objects";     // Directory of objects
    /// <summary>
    /// Directory des Panels fuer CSS
    /// </summary>
    public const string StyleDirectory = "\\Style";         // Directory of style

    /// <summary>
    /// Panel
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Pruefen ob Recht vorhanden
        SecurityHelper.CheckRight("Panel_Add", null);
    }

    /// <summary>
    /// Prueft den Panel-Namen
    /// </summary>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // Exist a panel with the name already ?
        string strPanelsPath = Visi2Helper.HouseBasePath + "/Panels/PC_Web/";
        string strPanelPath = strPanelsPath + TextBoxPanelName.Text;
        e.IsValid = IsPathInside(strPanelsPath, strPanelPath) && !Directory.Exists(strPanelPath);
    }

    /// <summary>
    /// Checks whether a path lies below a base folder
    /// </summary>
    private static bool IsPathInside(string basePath, string path)
    {
        try
        {
            string strBase = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string strFull = Path.GetFullPath(path);
            return strFull.StartsWith(strBase, StringComparison.OrdinalIgnoreCase);
        }
        catch (ArgumentException)
        {
            return false;
        }
    }

    /// <summary>
    /// Panle wird erstellt und gesichert
    /// </summary>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            // Save panel und show in IFrame
            try
            {
                HouseBaseAccess accHba = new HouseBaseAccess(Visi2Helper.HouseBasePath + "/Panels/PC_Web/" + TextBoxPanelName.Text + "/");
                // Store panel properties
                IOAccess.DirectoryCreate(accHba.HauseBasePath);

                accHba.WriteText("Type", TypeObjects);

                string strDescription = TextBoxDescription.Text;
                if (string.IsNullOrEmpty(strDescription))
                {
                    strDescription = TextBoxPanelName.Text;
                }
                accHba.WriteText("Description", strDescription);
                IOAccess.DirectoryCreate(accHba.HauseBasePath + ObjectsDirectory);
                IOAccess.DirectoryCreate(accHba.HauseBasePath + StyleDirectory);           // Directory of style

                // open new panel in navigation frame panel tab.
                string strTab = Visi2Helper.UrlEncode("../Panel/ShowPanel.aspx?Panel=" + TextBoxPanelName.Text + "&Standalone=false");
                // URL nach Laden der Seite einstellen
                Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Panel");
                Visi2Helper.WriteCookie(Response, "Visi2TabPanel", strTab);
                Visi2Helper.WriteCookie(Response, "Visi2TabPanelId", "Panel" + Visi2Helper.GetStringWithoutSpecialChars(TextBoxPanelName.Text));

                string script = "parent.hideMainPopUp(); top.location.href = '" + Page.ResolveUrl("~") + "';";
                Page.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScript(script));

            }
            catch (Exception ex)
            {
                throw new Exception(Resources.Resource.POPUP_NEW_PANEL_MSG_ERROR_CREATE_PANEL, ex);
            }
        }
    }
}
