/*
 * A rename popup for a calendar stored as a folder under the house calendar directory. The current
 * name arrives URL-encoded in the query string; it is kept in a field on every request and fills
 * the name box on first load. Saving checks that no folder with the new, file-name-compatible name
 * exists and that the old name resolves inside the calendar directory. It then moves the folder
 * and tells the parent window to end the popup.
 */
using System;
using System.Web;
using System.Web.UI;
using System.IO;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

public class Panels_Computer_Assistants_Calendar_PopUpRenameCalendar : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected TextBox TextBoxName;
    protected RequiredFieldValidator reqName;

    protected CustomValidator cusCustom;

    protected ASP.usercontrols_button_ascx ButtonSave;
    protected ASP.usercontrols_button_ascx ButtonClose;

    private string _strCalendarName = string.Empty;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Read on every request, postbacks included, because ButtonSaveClicked needs the old name.
        if (!string.IsNullOrEmpty(Request.QueryString[DcPropertyNames.c_CalendarName]))
        {
            _strCalendarName = Visi2Helper.UrlDecode(Request.QueryString[DcPropertyNames.c_CalendarName]);
        }

        if (!Page.IsPostBack)
        {
            TextBoxName.Text = _strCalendarName;
        }
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // Invalid when a folder for the converted new name already exists.
        e.IsValid = 
            !Directory.Exists(Path.Combine(
                Visi2Helper.HouseBasePath,
                DcHouseDirectoryNames.Set_Calendar,
                DcHouseDirectoryNames.Sub_Calendar,
                HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)));
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            try
            {
                string calendarFolder = Path.Combine(
                    Visi2Helper.HouseBasePath,
                    DcHouseDirectoryNames.Set_Calendar,
                    DcHouseDirectoryNames.Sub_Calendar);
                string sourceFolder = Path.Combine(calendarFolder, _strCalendarName);

                // Rejects old names that resolve outside the calendar folder, such as one
                // containing "..\"; the exception is reported by the catch below.
                if (!IsInsideFolder(calendarFolder, sourceFolder))
                {
                    throw new ArgumentException("Invalid calendar name.");
                }

                Directory.Move(
                    sourceFolder,
                    Path.Combine(
                        Visi2Helper.HouseBasePath,
                        DcHouseDirectoryNames.Set_Calendar,
                        DcHouseDirectoryNames.Sub_Calendar,
                        HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)));

                Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, "parent.EndPopup();", true);
            }
            catch (Exception ex)
            {
                // Single quotes become double quotes so the message cannot close the alert's
                // string literal.
                string strError = "alert('ERROR: " + ex.Message.Replace("'", "\"") + "\\n\\nNo parameter added to the list.');";
                Page.ClientScript.RegisterStartupScript(GetType(), "ErrorDrawJSwithaleart", strError, true);
            }
        }
    }

    private static bool IsInsideFolder(string folder, string path)
    {
        // One trailing separator is forced so that a sibling such as C:\h\Cal2 does not match the
        // base C:\h\Cal; the comparison ignores case.
        string baseFull = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string full = Path.GetFullPath(path);
        return full.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase);
    }
}
