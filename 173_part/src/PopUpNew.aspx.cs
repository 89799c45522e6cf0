/*
 * Lets an administrator create a new entry in a type folder of an assistant. entryPath selects a
 * folder below Automation/Computer/Assistants and menuTabType a subfolder of it, and both are
 * checked to stay within their base before use; title is required for display text. Init fills one
 * list with templates of the entry's template type and another with the entries already in the
 * type folder. CustomValidation requires a valid, unused name and exactly one of template or
 * duplicate. ButtonSaveClicked then copies that origin into a new folder and tells the parent
 * window to refresh, deleting the folder again if the copy fails.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Security.AccessControl;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using Visi2Net;

public partial class Panels_Computer_Assistants_IADisplays_PopUpNew : Visi2PageBase
{
    #region Private Members

    /// <summary>
    /// Assistant folder from entryPath; its path is the base for menuTabType and for the new entry.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess _dataNode;
    /// <summary>
    /// Decoded title, reused HTML-encoded in the heading and in the duplicate-name message.
    /// </summary>
    private string _title = String.Empty;
    private String _menuTabType = String.Empty;
    
    #endregion

    #region Events

    protected void Page_Init(object sender, EventArgs e)
    {
        if (!String.IsNullOrEmpty(Request.QueryString["entryPath"]))
        {
            // Path.Combine discards earlier parts when a later one is rooted, so an absolute
            // entryPath would replace the prefix; the IsInsideFolder check below rejects the
            // result when it lies outside the house base.
            String entryFolder = Path.Combine(Visi2Helper.HouseBasePath, @"Automation/Computer/Assistants/", Visi2Helper.UrlDecode(Request.QueryString["entryPath"]));

            if (!IsInsideFolder(entryFolder, Visi2Helper.HouseBasePath))
            {
                throw new ArgumentException(@"entryPath is not valid.");
            }

            _dataNode = new InterfacesAndClasses.HouseBaseAccess(entryFolder);
        }
        else
        {
            throw new ArgumentException(@"entryPath is missed.");
        }

        if (!String.IsNullOrEmpty(Request.QueryString["title"]))
        {
            _title = Visi2Helper.UrlDecode(Request.QueryString["title"]);
            LiteralTitle.Text = HttpUtility.HtmlEncode(_title) + @" | New";
        }
        else
        {
            throw new ArgumentException(@"title is missed.");
        }

        if (!String.IsNullOrEmpty(Request.QueryString["menuTabType"]))
        {
            _menuTabType = Visi2Helper.UrlDecode(Request.QueryString["menuTabType"]);

            // menuTabType must resolve below the assistant folder, since it becomes part of the
            // paths created, listed and written later.
            if (!IsInsideFolder(Path.Combine(_dataNode.HauseBasePath, _menuTabType), _dataNode.HauseBasePath))
            {
                throw new ArgumentException(@"menuTabType is not valid.");
            }
        }
        else
        {
            throw new ArgumentException(@"menuTabType is missed.");
        }

        FillTemplatesAndDuplicates();
    }    

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("IsAdministrator", null);
    }

    /// <summary>
    /// Resolves both paths with GetFullPath and gives each exactly one trailing separator, so ".."
    /// segments are applied and a sibling such as "Sites2" cannot match base "Sites"; the
    /// comparison ignores case.
    /// </summary>
    private static bool IsInsideFolder(String path, String baseFolder)
    {
        char[] separators = new char[] { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        String basePath = Path.GetFullPath(String.IsNullOrEmpty(baseFolder) ? "." : baseFolder).TrimEnd(separators) + Path.DirectorySeparatorChar;
        String fullPath = Path.GetFullPath(path).TrimEnd(separators) + Path.DirectorySeparatorChar;
        return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }

    private void FillTemplatesAndDuplicates()
    {
        //Rellenado de Templates y Duplicates

        String destPath = Path.Combine(_dataNode.HauseBasePath, _menuTabType);

        //Si no existe la carpeta del tipo se crea. Para los sitios nuevos en los que no existe
        if (!Directory.Exists(destPath))
        {
            // Creating the type folder lets GetDirectories below run on a site that has none yet;
            // it then yields no duplicates.
            Directory.CreateDirectory(destPath);
        }

        // A leading empty item in each list lets the user leave it unselected, which
        // CustomValidation relies on to require exactly one choice.
        ListBoxTemplates.Items.Add(String.Empty);
        // Templates come from the VisualTemplates folder for this menu type, filtered by the
        // entry's Configuration/Text/TemplateType value, or by an empty type when that value is
        // unset.
        IList<ListItem> listItemsTemplates = Visi2Helper.GetTemplatesByTemplateType(@"System/Configuration/VisualTemplates/" + _menuTabType + @"/", _dataNode.ReadText(@"Configuration/Text/TemplateType", String.Empty));

        foreach (ListItem li in listItemsTemplates)
        {
            ListBoxTemplates.Items.Add(li);
        }

        //Recorrer entradas del directorio
        ListBoxDuplicates.Items.Add(String.Empty);
        foreach (String directory in Directory.GetDirectories(destPath))
        {
            InterfacesAndClasses.HouseBaseAccess dataNode = new InterfacesAndClasses.HouseBaseAccess(directory);
            // The text is the description, with the entry name appended in brackets when they
            // differ, e.g. "Lobby (Display1)"; the item value is the full folder path, later used
            // as the copy origin.
            String itemName = dataNode.GetDescOrEntryName();

            if (itemName != dataNode.EntryName)
            {
                itemName = itemName + @" (" + dataNode.EntryName + @")";
            }

            ListBoxDuplicates.Items.Add(new ListItem(itemName, directory));
        }
    }

    /// <summary>
    /// Checks run in order and stop at the first failure, which sets the single message shown.
    /// </summary>
    protected void CustomValidation(Object sender, ServerValidateEventArgs e)
    {
        if (String.IsNullOrEmpty(TextBoxName.Text))
        {
            cusCustom.ErrorMessage = @"The name is missing.";
            e.IsValid = false;
            return;
        }

        //Se valida los caracteres del nombre de la entrada
        if (Visi2Helper.HasStringSpecialChars(TextBoxName.Text))
        {
            cusCustom.ErrorMessage = @"Incorrect character in name indicated by an X below.";
            e.IsValid = false;
            return;
        }

        //Comprobamos que el nuevo nombre no este ya escogido
        if (Directory.Exists(Path.Combine(_dataNode.HauseBasePath, _menuTabType, InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text))))
        {
            // The existence test uses the name after MakeCompatibleFileName, the same conversion
            // ButtonSaveClicked applies to the folder it creates.
            cusCustom.ErrorMessage = HttpUtility.HtmlEncode(_title) + @" with that name already exists. Please choose another.";
            e.IsValid = false;
            return;
        }

        // Both empty and both set are rejected, which leaves exactly one origin for the save.
        if (String.IsNullOrEmpty(ListBoxTemplates.SelectedValue) && String.IsNullOrEmpty(ListBoxDuplicates.SelectedValue))
        {
            cusCustom.ErrorMessage = @"Template or duplicate is missing. Please choose one.";
            e.IsValid = false;
            return;
        }
        else if (!String.IsNullOrEmpty(ListBoxTemplates.SelectedValue) && !String.IsNullOrEmpty(ListBoxDuplicates.SelectedValue))
        {
            cusCustom.ErrorMessage = @"Template and duplicate are not allowed. Please choose only one.";
            e.IsValid = false;
            return;
        }
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        String origin;

        if (!String.IsNullOrEmpty(ListBoxTemplates.SelectedValue))
        {
            // A template value is relative to TemplatePath, while a duplicate value is already a
            // full folder path.
            origin = System.IO.Path.Combine(Visi2Helper.TemplatePath, ListBoxTemplates.SelectedValue);
        }
        else
        {
            origin = ListBoxDuplicates.SelectedValue;
        }

        String destPath = Path.Combine(_dataNode.HauseBasePath, _menuTabType, InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
        new InterfacesAndClasses.HouseBaseAccess(destPath);

        // Nothing is copied unless every validator on the page, including CustomValidation, has
        // passed.
        if (Page.IsValid)
        {
            try
            {
                Visi2Helper.InstantiateFromTemplate(origin, destPath, TextBoxDescription.Text);

                // The path query value is JavaScript-encoded before it goes into the script; the
                // timestamp arguments differ on each call.
                String script = @"window.parent.ajaxRefreshNode('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["path"]) + @"', " + @"'..', " + @"(new Date()).valueOf()); window.parent.artifactPopUpWindow('artifactPopUp='+(new Date()).valueOf(),1050,650);";
                ScriptManager.RegisterStartupScript(this.Page, this.GetType(), String.Empty, script, true);
            }
            catch (Exception ex)
            {
                // Removes the partly created folder with all its contents, then rethrows with the
                // original error kept as the inner exception.
                Directory.Delete(destPath, true);
                throw new Exception(@"The instance cannot be created. Template configuration error. Please, contact with Visi2.net support.", ex);
            }
        }
    }

    #endregion
}
