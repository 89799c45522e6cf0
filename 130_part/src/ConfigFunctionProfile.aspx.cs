/*
 * An ASP.NET page that edits the function profile of one house-base entry: its map, room, group
 * and the enabled flag of each listed profile. Page_Init checks the user's edit right and resolves
 * the entry from the "subpath" query value. It rejects any path that resolves outside the
 * house-base folder, then fills the controls from the entry's stored values. Page_Load hooks
 * SaveClicked to the master page's save event, and SaveClicked writes the control values back to
 * the same entry.
 */
using System;
using System.IO;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Xml.XPath;
using HouseBaseData.Enum;
using InterfacesAndClasses;

/// <summary>
/// Config - Computer - Assistants - FunctionProfile
/// </summary>
public partial class Panels_Computer_Assistants_FunctionProfile_ConfigFunctionProfile : Visi2PageBase, IRequiresSessionState
{
    /// <summary>
    /// Set only in Page_Init, so SaveClicked relies on Page_Init having run for the same request.
    /// </summary>
    private HouseBaseAccess _hba;

    //--------------------------------------------------------------------------

    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(Configuration.Devices, false, UserRightCategory.Edit);

        if (!String.IsNullOrEmpty(Request.QueryString["subpath"]))
        {
            // The decoded subpath may contain ".." segments; IsInsideFolder resolves the combined
            // path and throws unless it stays under the base folder.
            string entryPath = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(Request.QueryString["subpath"]);
            if (!IsInsideFolder(Visi2Helper.HouseBasePath, entryPath))
            {
                throw new ArgumentException(Request.RawUrl, "subpath");
            }
            _hba = new HouseBaseAccess(entryPath);
        }
        else
        {
            throw new ArgumentException(String.Format(Resources.Resource.CONFIG_MSG_ERROR_PARAMETER_PATH_MISSING_FROM_URL, Request.RawUrl));
        }

        string desc = _hba.ReadText("Description", _hba.EntryName);
        if (String.IsNullOrEmpty(desc))
        {
            desc = _hba.EntryName; // wenn keine Beschreibung, nimm den Namen
        }

        ConfigTabFunctionProfile.Title = String.Format(Resources.Resource.CONFIG_FUNCTION_PROFILE_TITLE, HouseBaseHelper.GetHouseBaseTypeAsString(_hba, false), desc);

        InitListBoxMap();

        TextBoxRoom.Text = _hba.ReadText("PosR", String.Empty);

        TextBoxGroup.Text = _hba.ReadText("UseProfiles/Group", String.Empty);

        // Each bool row names its profile through UseProfiles, which becomes the
        // "UseProfiles/<name>/Enabled" key both here and in SaveClicked.
        foreach (Control control in SpanConfigRowBool.Controls)
        {
            if (control is UserControls_Config_ConfigRowBoolControl)
            {
                UserControls_Config_ConfigRowBoolControl boolControl = (UserControls_Config_ConfigRowBoolControl)control;
                boolControl.BoolValue = _hba.ReadBooleanText("UseProfiles/" + boolControl.UseProfiles + "/Enabled", String.Empty);
            }
        }

    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The subscription is made again on every request, because each request builds a new page
        // instance.
        Master.SaveClicked += new EventHandler(SaveClicked);
    }

    /// <summary>
    /// Compares normalized full paths without case. With root "C:\hb", "C:\hb" and "C:\hb\a" pass
    /// but "C:\hbx" fails, because a separator is appended to root before the prefix test. An empty
    /// basePath means the current directory.
    /// </summary>
    private static bool IsInsideFolder(string basePath, string path)
    {
        char[] separators = { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        string root = Path.GetFullPath(String.IsNullOrEmpty(basePath) ? "." : basePath).TrimEnd(separators);
        string full = Path.GetFullPath(path).TrimEnd(separators);
        return full.Equals(root, StringComparison.OrdinalIgnoreCase)
            || full.StartsWith(root + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
    }

    //---------------------------------------------------------------------

    void InitListBoxMap()
    {
        foreach (HouseBaseData.Maps.HBMap map in HouseBaseData.Maps.HBMap.FindAll())
        {
            this.ListBoxMap.Items.Add(new ListItem(map.LocalizedDescription, map.EntryName));
        }

        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxMap, _hba.ReadText("PosP", String.Empty));
    }
 
    private void SaveClicked(object sender, EventArgs e)
    {
        _hba.WriteText("PosP", ListBoxMap.SelectedValue);
        _hba.WriteText("PosR", TextBoxRoom.Text);

        // Called on the UseProfiles folder before the Group value is written into it.
        HouseBaseAccess.CheckAndMake(Path.Combine(_hba.HauseBasePath, "UseProfiles"), false);
        _hba.WriteText("UseProfiles/Group", TextBoxGroup.Text);


        foreach (Control control in SpanConfigRowBool.Controls)
        {
            if (control is UserControls_Config_ConfigRowBoolControl)
            {
                UserControls_Config_ConfigRowBoolControl boolControl = (UserControls_Config_ConfigRowBoolControl)control;
                // Repeated for each profile's own subfolder before its Enabled value is written.
                HouseBaseAccess.CheckAndMake(Path.Combine( _hba.HauseBasePath, "UseProfiles", boolControl.UseProfiles), false);
                _hba.WriteText("UseProfiles/" + boolControl.UseProfiles + "/Enabled", boolControl.BoolValue.ToString());

            }
        }
    }

}
