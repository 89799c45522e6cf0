/*
 * Pop-up page that creates a new info panel. After a rights check, it accepts a typed name only if
 * the panel folder stays inside Panels/PC_InfoWeb and does not exist yet. It then creates the
 * folder, writes a description, sets cookies that point the info tab at ShowInfoPanel.aspx for the
 * new panel, and reloads the top window.
 */
using System;
using System.IO;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

using ASP;

public class Panels_Computer_InfoPanel_PopUpNewInfoPanel : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected TextBox TextBoxName;
    protected RequiredFieldValidator reqName;
    protected TextBox TextBoxDescription;
    protected CustomValidator cusCustom;
    protected usercontrols_button_ascx ButtonSave;
    protected usercontrols_button_ascx ButtonClose;

    #region Page events

    protected void Page_Load(object sender, EventArgs e)
    {
        // Page_Load runs on every load, postbacks included, so this check comes before
        // ButtonSaveClicked.
        SecurityHelper.CheckRight(HouseBaseData.Enum.TopLevelCategories.Information, HouseBaseData.Enum.UserRightCategory.Add);
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // Invalid when the name leaves the base folder or when that folder already exists.
        e.IsValid = IsInsideInfoWebFolder(TextBoxName.Text)
            && !Directory.Exists(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb", TextBoxName.Text));
    }

    private static bool IsInsideInfoWebFolder(string name)
    {
        // The trailing separator keeps a sibling such as PC_InfoWeb2 from passing the prefix test.
        var basePath = Path.GetFullPath(Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb"))
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        try
        {
            var panelPath = Path.GetFullPath(Path.Combine(basePath, name));
            // A name of ..\x resolves beside PC_InfoWeb and fails. A rooted name replaces the base
            // in Combine and fails too.
            return panelPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
        }
        // A name with characters a path may not hold (on Windows e.g. ':', '|' or '<') makes the
        // path calls throw; it is reported invalid as well.
        catch (ArgumentException)
        {
            return false;
        }
        catch (NotSupportedException)
        {
            return false;
        }
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // Both the validators and the folder check must pass before anything is created.
        if (Page.IsValid && IsInsideInfoWebFolder(TextBoxName.Text))
        {
            try
            {
                var hb = new InterfacesAndClasses.HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb", TextBoxName.Text));
                HouseBaseData.IOAccess.DirectoryCreate(hb.HauseBasePath);

                var description = TextBoxDescription.Text;
                if (string.IsNullOrEmpty(description))
                {
                    // An empty description falls back to the name.
                    description = TextBoxName.Text;
                }

                hb.WriteText("Description", description);
                Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Info");
                // The ?panel= query string is URL-encoded as one piece.
                Visi2Helper.WriteCookie(Response, "Visi2TabInfo", Page.ResolveUrl("~") + "Panels/Computer/InfoPanel/ShowInfoPanel.aspx" + Visi2Helper.UrlEncode("?panel=" + TextBoxName.Text));
                Visi2Helper.WriteCookie(Response, "Visi2TabInfoId", "Info" + Visi2Helper.GetStringWithoutSpecialChars(TextBoxName.Text));

                var script = "parent.hideMainPopUp(); top.location.href = '" + Page.ResolveUrl("~") + "';";
                Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript(script));

            }
            catch (Exception ex)
            {
                // The localized message wraps the original, which stays as the inner exception.
                throw new Exception(Resources.Resource.CONFIG_INFO_MSG_ERROR_CREATING_INFO_PANEL, ex);
            }
        }
    }
    #endregion

    #region Protected properties

    protected DefaultProfile Profile
    {
        get
        {
            // The cast throws InvalidCastException if the profile is not a DefaultProfile.
            return (DefaultProfile)Context.Profile;
        }
    }

    protected global_asax ApplicationInstance
    {
        get
        {
            return (global_asax)Context.ApplicationInstance;
        }
    }

    #endregion
}
