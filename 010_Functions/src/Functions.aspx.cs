/*
 * Lists the function folders under the house base path and shows one table row for each, holding
 * its name, its stored "Description" text and run, edit and delete buttons that depend on the
 * user's rights. Page_Load checks the show right and hides the new row without the add right. It
 * then calls Initialize on every request, postbacks included, so the dynamically loaded buttons
 * exist again and their Click handlers can fire. Each button ID is an action prefix plus the
 * folder name, and the handlers get the name back by stripping that prefix from the ID of the
 * sender's parent.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.IO;
using System.Web;

using HouseBaseData.Enum;

public partial class Panels_Computer_Assistants_Functions_Functions : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
  /// <summary>
  /// The trailing backslash lets a folder name be appended directly, as GetHbaDirectory does.
  /// </summary>
  public const string HBA_PATH = @"\Controls\Functions\Functions\";

  protected void Page_Load(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight(Configuration.Functions, false, UserRightCategory.Show);

    if (!SecurityHelper.HasRight(Configuration.Functions, false, UserRightCategory.Add))
    {
      tr_new.Attributes["style"] = "display:none";
    }

    Visi2Helper.SetLastAccessed(Page, Session);

    // The rows are rebuilt on each load, not just the first, because controls added in code must
    // be re-created before their postback events can be raised.
    Initialize();
  }

  private void Initialize()
  {
    // Create functions directory if it doesn't exist
    string directory = Visi2Helper.HouseBasePath + HBA_PATH;
    if (!Directory.Exists(directory))
    {
      HouseBaseData.IOAccess.DirectoryCreate(directory);
    }

    // Initialize function per function
    string[] directories = Directory.GetDirectories(Visi2Helper.HouseBasePath + HBA_PATH);
    // Only subfolders become rows, and loose files in the folder are ignored.
    foreach (string singleDirectory in directories)
    {
      string name = Path.GetFileName(singleDirectory);
      if (!string.IsNullOrEmpty(name))
      {
        InitializeFunction(singleDirectory);
      }
    }
  }
  private void InitializeFunction(string directory)
  {
    // Create new row ...
    string name = Path.GetFileName(directory);
    HtmlTableRow row = new HtmlTableRow();

    // Function
    row.Cells.Add(new HtmlTableCell() { InnerText = name });

    // Description
    InterfacesAndClasses.HouseBaseAccess hba = new InterfacesAndClasses.HouseBaseAccess(directory);
    // If no Description value is stored, the cell shows empty text.
    string description = hba.ReadText("Description", string.Empty);
    row.Cells.Add(new HtmlTableCell() { InnerText =  description});

    // Buttons
    HtmlTableCell cell = new HtmlTableCell();
    cell.Controls.Add(CreateRunButton(name));
    cell.Controls.Add(new Label() { Text = "&nbsp;" });
    if (SecurityHelper.HasRight(Configuration.Functions, false, UserRightCategory.Edit))
    {
      cell.Controls.Add(CreateEditButton(name));
      cell.Controls.Add(new Label() { Text = "&nbsp;" });
    }
    if (SecurityHelper.HasRight(Configuration.Functions, false, UserRightCategory.Delete))
    {
      cell.Controls.Add(CreateDeleteButton(name));
    }
    row.Cells.Add(cell);

    // Add row to the placeholder table
    PlaceHolderTable.Controls.Add(row);
  }
  private UserControls_Button CreateRunButton(string name) {
      UserControls_Button cntrl = (UserControls_Button) LoadControl("~/UserControls/Button.ascx");

    cntrl.Width = 50;
    cntrl.Height = 30;
    cntrl.Color = "green";
    cntrl.Symbol = "tmi-play";
    cntrl.Tooltip = Resources.Resource.BUTTON_RUN;
    cntrl.Click += new EventHandler(ButtonRunClicked);
    // For a folder named Lights this gives the ID RunLights, and GetFunctionName strips the
    // three-letter Run prefix again.
    cntrl.ID = "Run" + name;
    return cntrl;
  }
  private UserControls_Button CreateEditButton(string name) {
      UserControls_Button cntrl = (UserControls_Button) LoadControl("~/UserControls/Button.ascx");

    cntrl.Width = 42;
    cntrl.Height = 30;
    cntrl.SymbolColor = "blue";
    cntrl.Symbol = "tmi-settings";
    cntrl.Tooltip = Resources.Resource.CONFIGURE;
    cntrl.SymbolSize = 15;
    cntrl.Click += new EventHandler(ButtonEditClicked);
    cntrl.ID = "Edit" + name;
    return cntrl;
  }
  private UserControls_Button CreateDeleteButton(string name) {
      UserControls_Button cntrl = (UserControls_Button) LoadControl("~/UserControls/Button.ascx");

    cntrl.Width = 30;
    cntrl.Height = 30;
    cntrl.Symbol = "tmi-cancel";
    cntrl.Tooltip = Resources.Resource.DELETE;
    cntrl.SymbolSize = 10;
    cntrl.SymbolColor = "red";
    cntrl.Color = "000000";
    cntrl.Click += new EventHandler(ButtonDeleteClicked);
    // The trailing return false stops the button's immediate postback, so the confirm helper
    // decides whether anything follows.
    cntrl.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_FUNCTION) + @"'); return false;";
    cntrl.ID = "Delete" + name;
    cntrl.UpdateSymbolUrl();
    return cntrl;
  }

  private void ButtonRunClicked(object sender, EventArgs e)
  {
    // For Lights the command reads RunFunction "Lights" followed by five empty string arguments.
    string command = "RunFunction \"" + GetFunctionName((Control) sender) + "\", \"\", \"\", \"\", \"\", \"\"";

    ScriptRunner.ScriptRunnerWrapper.RunScript(command);
  }
  protected void ButtonDeleteClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Function_Delete", (string)null);

    // Delete hba directory
    string directory = GetHbaDirectory((Control)sender);
    if (Directory.Exists(directory))
    {
      HouseBaseData.IOAccess.DirectoryDelete(directory, true);
    }

    // The rows were built in Page_Load before this handler ran, so this response still shows the
    // deleted folder; the extra postback reloads the page and Initialize rebuilds the table
    // without it.
    System.Web.UI.ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
  }
  protected void ButtonEditClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Function_Edit", (string)null);

    // For a parent ID of EditLights this yields Lights, which is passed unencoded in the query
    // string.
    string name = ((Control)sender).Parent.ID.Substring("Edit".Length);

    Response.Redirect("EditFunction.aspx?function=edit&name=" + name);
  }
  protected void ButtonNewClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Function_Add", (string)null);

    Response.Redirect("EditFunction.aspx?function=new");
  }

  /// <summary>
  /// Any ID that does not start with Delete is treated as having the three-character Run prefix, so
  /// this serves both the run and delete handlers.
  /// </summary>
  private static string GetFunctionName(Control button)
  {
    if (button.Parent.ID.StartsWith("Delete"))
    {
      return button.Parent.ID.Substring("Delete".Length);
    }
    else
    {
      return button.Parent.ID.Substring("Run".Length);
    }
  }
  private static string GetHbaDirectory(Control button)
  {
    return Visi2Helper.HouseBasePath + HBA_PATH + GetFunctionName(button);
  }
}
