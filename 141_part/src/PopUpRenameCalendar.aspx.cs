/*
 * Renames a calendar folder under the Controls/Calendars directory of the house base path from a
 * popup. Page_Load reads the current name from the name query string on every request, so _oldName
 * is set again on postbacks, and fills the text box only on first load. On save, CustomValidation
 * rejects a new name whose converted folder already exists. The folder is then moved, and the
 * parent page hides the popup and posts back. Any failure is instead shown through the parent's
 * altavioAlert.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;

public class Panels_Computer_Assistants_Calendar_PopUpRenameCalendar : Visi2PageBase, IRequiresSessionState
{
    protected TextBox TextBoxName;
    protected RequiredFieldValidator reqName;
    protected CustomValidator cusCustom;
    protected ASP.usercontrols_button_ascx ButtonSave;
    protected ASP.usercontrols_button_ascx ButtonClose;

    /// <summary>
    /// Empty unless the query string carries a name; it is read again on each request because
    /// fields do not survive postbacks.
    /// </summary>
    private string _oldName = string.Empty;

    protected DefaultProfile Profile { get { return (DefaultProfile) Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax) Context.ApplicationInstance; } }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(Request.QueryString["name"]))
            _oldName = Visi2Helper.UrlDecode(Request.QueryString["name"]);

        if (!IsPostBack)
        {
            TextBoxName.Text = _oldName;
        }
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        e.IsValid = !Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Calendars", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)));
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            try
            {
                string calendarsPath = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Calendars");
                string sourcePath = Path.Combine(calendarsPath, _oldName);
                // Resolves the old-name path and requires it to lie within the calendars folder,
                // so a name with '..' segments raises an ArgumentException that the catch reports.
                if (!IsInsideFolder(calendarsPath, sourcePath))
                    throw new ArgumentException("Invalid calendar name.");
                IOAccess.DirectoryMove(sourcePath, Path.Combine(calendarsPath, InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)), false);
                ClientScript.RegisterStartupScript(GetType(), string.Empty, "parent.hidePopUp(); parent.__doPostBack('', '');", true);
            }
            catch (Exception ex)
            {
                string error = string.Format(Resources.Resource.CONFIG_CALENDAR_MSG_ERROR_CALENDAR_CANNOT_BE_RENAMED, ex.Message.Replace("\r\n", " "));
                string b = "parent.hidePopUp(); parent.altavioAlert('" + Visi2Helper.UrlEncode(error) + "')";
                ClientScript.RegisterStartupScript(GetType(), "renameError", b, true);
            }
        }
    }

    private static bool IsInsideFolder(string baseFolder, string path)
    {
        // Appending one separator makes the prefix test match whole folder names: base C:\Cal
        // accepts C:\Cal\Work but not C:\Calendar2.
        string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }
}
