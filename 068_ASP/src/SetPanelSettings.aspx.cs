/*
 * Code-behind for a page that edits, deletes and updates the image files of one panel folder under
 * the house base's Panels directory. Page_Load checks the PanelName query value and opens that
 * folder's settings into m_panel on every request, and the button handlers then read from and
 * write to m_panel. On the first request the settings are copied into the controls. The save,
 * delete and upload handlers check rights again themselves, and the delete, save and back handlers
 * send the browser on through a startup script.
 */
using System;
using System.IO;
using System.Web;

using InterfacesAndClasses;

public partial class Panels_Computer_Panel_SetPanelSettings : Visi2PageBase
{
    /// <summary>
    /// Settings access for the requested panel, built again in each Page_Load so that postback
    /// event handlers, which run after Page_Load, can use it.
    /// </summary>
    private HouseBaseAccess m_panel;

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);

        string panelsPath = Visi2Helper.HouseBasePath + @"\Panels\";
        string path = panelsPath + this.Request.QueryString["PanelName"];
        // The panel name comes straight from the query string, so any value that resolves outside
        // Panels\ or to Panels\ itself is rejected with a 400. This includes "..\x", an empty name
        // and a missing name.
        if (!IsInsideFolder(panelsPath, path))
        {
            throw new HttpException(400, "Ungültiger Panelname.");
        }
        m_panel = new HouseBaseAccess(path);

        // Security Check
        if (!SecurityHelper.HasRight("Panel.Save", null))
        {
            // Hiding the buttons only affects the page layout. The matching handlers call
            // CheckRight themselves.
            ButtonSave.Visible = false;
        }
        if (!SecurityHelper.HasRight("Panel.Delete", null))
        {
            ButtonDelete.Visible = false;
        }

        // Controls are filled only on the first request, so posted user edits are not replaced
        // before ButtonSaveClicked reads them.
        if (!IsPostBack)
        {
            TextBoxPanelName.Text = m_panel.EntryName;
            TextBoxDescription.Text = m_panel.ReadText("Description", String.Empty);
            bool visible;
            if (bool.TryParse(m_panel.ReadText("Hide", "false"), out visible))
            {
                // The stored flags mean the opposite of the checkboxes. A stored "True" for Hide
                // leaves CheckBoxVisible unchecked, and a value that does not parse leaves the
                // checkbox as it is.
                CheckBoxVisible.Checked = !visible;
            }
            if (bool.TryParse(m_panel.ReadText("PDADeactivated","false"), out visible))
            {
                CheckBoxDisableForPDA.Checked = !visible;
            }
            if (bool.TryParse(m_panel.ReadText("ComputerDeactivated", "false"), out visible))
            {
                CheckBoxDisableForPC.Checked = !visible;
            }

            Visi2Helper helper = new Visi2Helper(Request);
            TextBoxGridSizeMove.Text = m_panel.ReadText("GridSizeMove", helper.GetPanelParameter("UiGridSizeMove", "false"));
            TextBoxGridSizeResize.Text = m_panel.ReadText("GridSizeResize", helper.GetPanelParameter("UiGridSizeResize", ""));

            // Abfrage Refresh Interval
            TextBoxRefreshInMs.Text = m_panel.ReadText("RefreshInMs", "0");
            TextBoxNumerOfClickRefreshs.Text = m_panel.ReadText("NumerOfClickRefreshs","15");
            TextBoxClickRefreshInMs.Text = m_panel.ReadText("ClickRefreshInMs", "0");

            TextBoxLink.Text = this.Request.QueryString["PanelName"];
        }
    }

    /// <summary>
    /// Panel löschen
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // The folder to delete is built from m_panel.EntryName, not from the raw query value.
        SecurityHelper.CheckRight("Panel.Delete", null);

        string houseBasePath = Visi2Helper.HouseBasePath + @"\Panels\";

        try
        {
            if (Directory.Exists(houseBasePath + m_panel.EntryName))
            {
                // Lösche Panel
                Directory.Delete(houseBasePath + m_panel.EntryName, true);
            }
        }
        catch (Exception exc)
        {
            // Any failure from Directory.Delete is wrapped, so the cookies and redirect below are
            // skipped.
            throw new Exception("Panel konnte nicht gelöscht werden.", exc);
        }

        // Cookies setzen
        Visi2Helper.WriteCookie(this.Response, CookieName.ReloadWebMenu, "1");
        Visi2Helper.RemoveCookie(this.Request, this.Response, CookieName.PanelSelected);

        // Zurück zu WebMenu
        this.ClientScript.RegisterStartupScript(GetType(), String.Empty,
            ScriptHelper.GetScript(@"document.location.href = """ + this.Page.ResolveUrl(@"~/Panels/Computer/WebMenu.aspx") + @""";"));
    }

    /// <summary>
    /// Speichern
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel.Save", null);
        m_panel.WriteText("Description", TextBoxDescription.Text);
        // bool.ToString writes "True" or "False", which bool.TryParse in Page_Load reads back
        // whatever the case. The negation here mirrors the one used on load.
        m_panel.WriteText("Hide", (!CheckBoxVisible.Checked).ToString());
        m_panel.WriteText("PDADeactivated", (!CheckBoxDisableForPDA.Checked).ToString());
        m_panel.WriteText("ComputerDeactivated", (!CheckBoxDisableForPC.Checked).ToString());
        m_panel.WriteText("GridSizeMove", TextBoxGridSizeMove.Text);
        m_panel.WriteText("GridSizeResize", TextBoxGridSizeResize.Text);

        // Refresh Interval schrieben
        m_panel.WriteText("RefreshInMs", TextBoxRefreshInMs.Text);
        m_panel.WriteText("NumerOfClickRefreshs", TextBoxNumerOfClickRefreshs.Text);
        m_panel.WriteText("ClickRefreshInMs", TextBoxClickRefreshInMs.Text);

        this.ClientScript.RegisterStartupScript(GetType(), String.Empty,
            ScriptHelper.GetScript(@"document.location.href = """ + this.Page.ResolveUrl(@"~/Panels/Computer/WebMenu.aspx") + @""";"));
    }

    /// <summary>
    /// Zurück zur aufrufenden Seite (ReturnUrl)
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        string returnUrl = this.Request.QueryString["ReturnUrl"];
        Uri target;
        if (!Uri.TryCreate(this.Request.Url, returnUrl ?? String.Empty, out target) ||
            Uri.Compare(target, this.Request.Url, UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.OrdinalIgnoreCase) != 0)
        {
            returnUrl = this.Page.ResolveUrl(@"~/Panels/Computer/WebMenu.aspx");
        }
        else
        {
            returnUrl = target.AbsoluteUri;
        }
        this.ClientScript.RegisterStartupScript(GetType(), String.Empty,
            ScriptHelper.GetScript(@"document.location.href = """ + HttpUtility.JavaScriptStringEncode(returnUrl) + @""";"));
    }

    protected void ButtonUploadClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel.Save", null);
        if (!string.IsNullOrEmpty(FileUpload.FileName))
        {
            try
            {
                // Only the unique name from GetTempFileName is used, joined with the upload's
                // extension, so the upload lands under a fresh name inside the panel folder before
                // it replaces anything.
                string path = m_panel.HauseBasePath + @"\" + Path.GetFileNameWithoutExtension(Path.GetTempFileName()) + Path.GetExtension(FileUpload.FileName);
                FileUpload.SaveAs(path);

                // Panel.html and Panel.jpg are removed without a success alert, though a failure
                // is still shown.
                DeleteInternal(false);

                // Any existing default file with the same extension is removed first, because
                // File.Move does not overwrite. For example, after a .png upload, default.png is
                // replaced and default.jpg is left alone.
                File.Delete(m_panel.HauseBasePath + @"\default" + Path.GetExtension(path));
                File.Move(path, m_panel.HauseBasePath + @"\default" + Path.GetExtension(path));// always expects there to be a default file  

                // The size uses integer division, so 2500 bytes is shown as 2 kb.
                string sMessage = "Datei erfolgreich hochgeladen: " + FileUpload.PostedFile.FileName + "<br />" +
                                  FileUpload.PostedFile.ContentLength / 1024 + " kb gespeichert.";

                ShowAlert(sMessage);
            }
            catch (Exception ex)
            {
                ShowAlert("Fehler beim Import: " + ex.Message);
            }
        }
        else
        {
            ShowAlert("Bitte zu uploadende Datei angeben.");
        }
    }

    protected void ButtonDeleteExistingFilesClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel.Save", null);
        DeleteInternal(true);
    }

    private void DeleteInternal(bool report)
    {
        try
        {
            // If the first delete throws, the second file is not attempted and the error is
            // alerted instead.
            System.IO.File.Delete(m_panel.HauseBasePath + @"\Panel.html");
            System.IO.File.Delete(m_panel.HauseBasePath + @"\Panel.jpg");

            if (report)
            {
                ShowAlert("Bilder erfolgreich gelöscht.");
            }
        }
        catch (Exception ex)
        {
            ShowAlert("Fehler beim Löschen: " + ex.Message);
        }

    }

    private static bool IsInsideFolder(string baseFolder, string path)
    {
        string fullBase = Path.GetFullPath(baseFolder);
        // The trailing separator stops a sibling such as "Panels2" from matching "Panels" as a
        // prefix.
        if (!fullBase.EndsWith(Path.DirectorySeparatorChar.ToString()))
        {
            fullBase += Path.DirectorySeparatorChar;
        }
        string fullPath = Path.GetFullPath(path);
        // The path must be strictly longer than the base, so the base folder itself does not count
        // as inside it.
        return fullPath.Length > fullBase.Length && fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    private void ShowAlert(string message)
    {
        // Because every alert uses the same type and key, ASP.NET sends only the first alert
        // registered in a request.
        ClientScript.RegisterStartupScript(GetType(), "alert_message",
            "alert('" + HttpUtility.JavaScriptStringEncode(message) + "');", true);
    }
}
