/*
 * Lets a user view and edit one PC web panel's stored settings, replace or remove its background
 * image, and delete the panel folder. Page_Load resolves the panel folder from the "Panel" query
 * value, rejects anything outside the panels base folder, and builds the HouseBaseAccess that
 * every handler below then reads and writes through. On first load the stored values fill the
 * form. Later postbacks run the save, upload or delete handlers, each first checking a right. Save
 * and delete then send the top window back to the application root.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using InterfacesAndClasses;

using Resources;

public class Panels_Computer_Panel_SetPanelSettings : Visi2PageBase, IRequiresSessionState
{
  protected global::System.Web.UI.WebControls.Literal TextBoxPanelName;
  protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
  protected global::System.Web.UI.WebControls.CheckBox CheckBoxVisible;
  protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableForPDA;
  protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableForPC;
  protected global::System.Web.UI.WebControls.TextBox TextBoxRefreshInMs;
  protected global::System.Web.UI.WebControls.TextBox TextBoxNumberOfClickRefreshs;
  protected global::System.Web.UI.WebControls.TextBox TextBoxClickRefreshInMs;
  protected global::System.Web.UI.WebControls.TextBox TextBoxGridSizeMove;
  protected global::System.Web.UI.WebControls.TextBox TextBoxGridSizeResize;
  protected global::System.Web.UI.WebControls.Button ButtonUploadFile;
  protected global::System.Web.UI.WebControls.FileUpload FileUpload;
  protected global::System.Web.UI.WebControls.RegularExpressionValidator RegularExpressionValidator1;
  protected global::ASP.usercontrols_button_ascx ButtonDeleteExistingFiles;
  protected global::System.Web.UI.UpdatePanel UpdatePanelImage;
  protected global::System.Web.UI.WebControls.TextBox TextBoxLink;
  protected global::ASP.usercontrols_button_ascx ButtonDeleteNode;
  protected global::System.Web.UI.UpdatePanel UpdatePanelDelete;
  protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeleteNode;
  protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabBuilding;
  protected global::System.Web.Profile.DefaultProfile Profile { get { return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile)); } }
  protected global::ASP.global_asax ApplicationInstance { get { return ((global::ASP.global_asax)(this.Context.ApplicationInstance)); } }
  public new global::ASP.masterpages_config_master Master { get { return ((global::ASP.masterpages_config_master)(base.Master)); } }

  /// <summary>
  /// Rebuilt in every Page_Load and shared by all handlers, which run after Load in the page
  /// lifecycle.
  /// </summary>
  private HouseBaseAccess hba = null;

  protected void Page_Load(object sender, EventArgs e)
  {
    Visi2Helper.SetLastAccessed(Page, Session);

    string panelsBasePath = Visi2Helper.HouseBasePath + "/Panels/PC_Web/";
    // The query value may hold relative segments, so the combined path is checked before any file
    // access.
    string hauseBasePath = panelsBasePath + Request.QueryString["Panel"];
    if (!IsInsideFolder(panelsBasePath, hauseBasePath))
    {
      throw new HttpException(400, "Invalid panel.");
    }
    hba = new HouseBaseAccess(hauseBasePath);

    if (!IsPostBack)
    {
      TextBoxPanelName.Text = hba.EntryName;
      TextBoxDescription.Text = hba.ReadText("Description", string.Empty);
      bool val;
      // Stored flags are negations of the checkboxes, so "Hidden" = true leaves Visible unchecked.
      // A value that fails to parse leaves the checkbox at its markup default.
      if (bool.TryParse(hba.ReadText("Hidden", "false"), out val)) CheckBoxVisible.Checked = !val;
      if (bool.TryParse(hba.ReadText("DisplayOnPDA", "true"), out val)) CheckBoxDisableForPDA.Checked = !val;
      if (bool.TryParse(hba.ReadText("DisplayOnPC", "true"), out val)) CheckBoxDisableForPC.Checked = !val;
      Visi2Helper visi2Helper = new Visi2Helper(Page.Request);
      // A value stored for the panel wins; otherwise the panel parameter, then "5".
      TextBoxGridSizeMove.Text = hba.ReadText("PanelGridSizeMove", visi2Helper.GetPanelParameter("PanelGridSizeMove", "5"));
      TextBoxGridSizeResize.Text = hba.ReadText("PanelGridSizeResize", visi2Helper.GetPanelParameter("PanelGridSizeResize", "5"));
      TextBoxRefreshInMs.Text = hba.ReadText("PanelRefreshInMs", "10000");
      TextBoxNumberOfClickRefreshs.Text = hba.ReadText("PanelNumberOfClickRefreshs", "1");
      TextBoxClickRefreshInMs.Text = hba.ReadText("PanelClickRefreshInMs", "200");
      TextBoxLink.Text = Request.QueryString["backAds"];
    }

    // Event subscriptions do not survive postbacks, so this is attached on every request.
    Master.SaveClicked += new EventHandler(ButtonSaveClicked);
    // The appended "return false" cancels the click's own postback, leaving the decision to the
    // script function.
    ButtonDeleteExistingFiles.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_PANEL_MSG_CONFIRM_DELETE) + "'); return false;";
    ButtonDeleteNode.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_PANEL_MSG_CONFIRM_DELETE_PANEL) + "'); return false;";
    // Mono's client script finds the upload button's full-postback trigger by its generated id only.
    ButtonUploadFile.ClientIDMode = ClientIDMode.AutoID;
    // Choosing a file clicks the upload button, so the upload starts at once. ClientID is read
    // after the mode change so the id matches the rendered button.
    FileUpload.Attributes["onchange"] = "document.getElementById('" + ButtonUploadFile.ClientID + "').click();";
  }

  protected void ButtonDeleteClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Panel_Delete", null);
    // The folder to delete is rebuilt from the entry name, not from the query value.
    string hauseBasePath = Visi2Helper.HouseBasePath + "/Panels/PC_Web/";
    try
    {
      if (Directory.Exists(hauseBasePath + hba.EntryName))
      {
        IOAccess.DirectoryDelete(hauseBasePath + hba.EntryName, true);
      }
    }
    catch (Exception ex)
    {
      // Any deletion failure is rethrown wrapped with a localized message, so the cookie and
      // redirect steps below are skipped.
      throw new Exception(Resource.CONFIG_PANEL_MSG_ERROR_DELETE_PANEL, ex);
    }

    // The cookies are reset so the main UI reopens on the panel tab without the deleted panel
    // selected.
    Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Panel");
    Visi2Helper.RemoveCookie(Request, Response, "Visi2TabPanel");
    this.ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript("top.location.href = '" + Page.ResolveUrl("~") + "';"));
  }

  protected void ButtonSaveClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Panel_Edit", null);
    // Text fields are stored as typed. Checkboxes are stored inverted, matching how Page_Load
    // reads them.
    hba.WriteText("Description", TextBoxDescription.Text);
    hba.WriteText("Hidden", (!CheckBoxVisible.Checked).ToString());
    hba.WriteText("DisplayOnPDA", (!CheckBoxDisableForPDA.Checked).ToString());
    hba.WriteText("DisplayOnPC", (!CheckBoxDisableForPC.Checked).ToString());
    hba.WriteText("PanelGridSizeMove", TextBoxGridSizeMove.Text);
    hba.WriteText("PanelGridSizeResize", TextBoxGridSizeResize.Text);
    hba.WriteText("PanelRefreshInMs", TextBoxRefreshInMs.Text);
    hba.WriteText("PanelNumberOfClickRefreshs", TextBoxNumberOfClickRefreshs.Text);
    hba.WriteText("PanelClickRefreshInMs", TextBoxClickRefreshInMs.Text);
    this.ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript("top.location.href = '" + Page.ResolveUrl("~") + "';"));
  }

  protected void ButtonUploadClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Panel_Edit", null);
    string extension = Path.GetExtension(FileUpload.FileName);
    // The extension check ignores case, so "Photo.JPG" passes and ends up as "background.jpg".
    if (!string.IsNullOrEmpty(FileUpload.FileName) && (string.Equals(extension, ".png", StringComparison.OrdinalIgnoreCase) || string.Equals(extension, ".jpg", StringComparison.OrdinalIgnoreCase)))
    {
      try
      {
        // Only the name of a fresh temp file is used, giving a unique file inside the panel
        // folder. It carries the uploaded file's extension.
        string tempFile = hba.HauseBasePath + "\\" + Path.GetFileNameWithoutExtension(Path.GetTempFileName()) + Path.GetExtension(FileUpload.FileName);
        FileUpload.SaveAs(tempFile);
        // Both old backgrounds are removed before the move, so exactly one background file
        // remains. Errors here are reported by DeleteExistingFiles itself, and the move is still
        // attempted.
        DeleteExistingFiles(false);
        IOAccess.FileMove(tempFile, hba.HauseBasePath + "\\background" + Path.GetExtension(tempFile).ToLowerInvariant());
        // Size is shown in whole kilobytes by integer division: 1536 bytes shows as 1.
        string message = string.Format(Resource.MSG_SUCCESS_FILE_UPLOADED, FileUpload.PostedFile.FileName, FileUpload.PostedFile.ContentLength / 1024);
        ShowAlert(message);
      }
      catch (Exception ex)
      {
        ShowAlert(string.Format(Resource.MSG_ERROR_0, ex.Message));
      }
    }
    else
    {
      ShowAlert(Resource.MSG_ERR_PLEASE_SELECT_FILE);
    }
  }

  protected void ButtonDeleteExistingFilesClicked(object sender, EventArgs e)
  {
    DeleteExistingFiles(true);
  }

  /// <summary>
  /// Removes both background variants. When showMsg is false, nothing is shown on success, but
  /// errors are still alerted.
  /// </summary>
  private void DeleteExistingFiles(bool showMsg)
  {
    try
    {
      IOAccess.FileDelete(hba.HauseBasePath + "\\background.png");
      IOAccess.FileDelete(hba.HauseBasePath + "\\background.jpg");
      if (showMsg)
      {
        ShowAlert(Resource.MSG_INFO_BACKGROUND_DELETED);
      }
    }
    catch (Exception ex)
    {
      ShowAlert(string.Format(Resource.MSG_ERROR_0, ex.Message));
    }
  }

  private static bool IsInsideFolder(string baseFolder, string path)
  {
    // The trailing separator stops a sibling such as "PC_Web2" from matching. For example,
    // "/h/Panels/PC_Web2/x" does not start with "/h/Panels/PC_Web/". A panel value of "../x"
    // resolves to "/h/Panels/x" and also fails.
    string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
    string fullPath = Path.GetFullPath(path);
    return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
  }

  private void ShowAlert(string msg)
  {
    // The fixed key "msg" means only the first alert registered in a request is rendered. Later
    // ones with the same type and key are ignored.
    Page.ClientScript.RegisterStartupScript(GetType(), "msg", "altavioAlert(\"" + Visi2Helper.UrlEncode(msg) + "\");", true);
  }
}
