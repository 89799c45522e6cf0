/*
 * Renames a folder under the house base data root from a popup page. Page_Init reads the folder
 * path and optional flags from the query string, rejects paths outside the root, and fills the
 * title and name fields. On postback the custom validator normalizes and checks the new name. The
 * rename button then either moves the directory at once or, when a flagged desktop program is
 * running, injects script that shows a warning and a confirm button. RenameHouseOrFolder performs
 * the move and sends the browser on with cookies or a script redirect.
 */
using System;

using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

/// <summary>
/// Session state is required because RenameHouseOrFolder clears a session entry after a successful
/// move.
/// </summary>
public class Panels_Computer_Assistants_Common_PopUpRename : Visi2PageBase, IRequiresSessionState
{
    protected PlaceHolder PlaceHolderTitle;
    protected Literal LiteralOldName;
    protected TextBox TextBoxNewName;
    protected CustomValidator cusCustom;
    protected ASP.usercontrols_button_ascx ButtonRename;
    protected ASP.usercontrols_button_ascx ButtonRenameConfirmed;
    protected ASP.usercontrols_button_ascx ButtonClose;

    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }
    }
    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    /// <summary>
    /// These fields are filled in Page_Init on every request, and the validator and click handlers
    /// rely on that having happened first.
    /// </summary>
    private string FullPath = string.Empty;
    private string EntryParentPath = string.Empty;
    private string EntryName = string.Empty;
    private HouseBaseAccess MyHouseBaseAccess;
    /// <summary>
    /// Each flag stays false when its query value is absent or not a valid boolean, and then that
    /// program is never checked.
    /// </summary>
    private bool CheckProcessDreMonitorIsRunning;
    private bool CheckProcessHcWin32IsRunning;
    private bool CheckProcessNotepadIsRunning;
    private bool CheckProcessWordpadIsRunning;
    private string RefreshExplorerUrl = string.Empty;

    protected void Page_Init(Object sender, EventArgs e)
    {
        // PARAMETER(S) FROM URL.
        if (!string.IsNullOrEmpty(Request.QueryString["FullPath"]))
        {
            FullPath = Visi2Helper.UrlDecode(Request.QueryString["FullPath"]);
        }
        else
        {
            // A missing or empty FullPath aborts the request before any filesystem access.
            throw new System.ArgumentException("Parameter cannot be null");
        }
        // The decoded path is checked against the data root before it is used to build
        // HouseBaseAccess or to derive the parent folder.
        if (!Visi2Helper.IsPathWithinHouseBasePath(FullPath))
        {
            throw new System.ArgumentException("Parameter outside the data root");
        }

        // bool.TryParse writes false to the field when parsing fails, so a value such as "yes"
        // disables the check.
        if (!string.IsNullOrEmpty(Request.QueryString["CheckProcessDreMonitorIsRunning"])) { bool.TryParse(Request.QueryString["CheckProcessDreMonitorIsRunning"], out CheckProcessDreMonitorIsRunning); }
        if (!string.IsNullOrEmpty(Request.QueryString["CheckProcessHcWin32IsRunning"]))   { bool.TryParse(Request.QueryString["CheckProcessHcWin32IsRunning"], out CheckProcessHcWin32IsRunning); }
        if (!string.IsNullOrEmpty(Request.QueryString["CheckProcessNotepadIsRunning"]))   { bool.TryParse(Request.QueryString["CheckProcessNotepadIsRunning"], out CheckProcessNotepadIsRunning); }
        if (!string.IsNullOrEmpty(Request.QueryString["CheckProcessWordpadIsRunning"]))   { bool.TryParse(Request.QueryString["CheckProcessWordpadIsRunning"], out CheckProcessWordpadIsRunning); }
        
        MyHouseBaseAccess = new HouseBaseAccess(FullPath);
        // For a path ending in \Houses\Old, EntryParentPath is the full path up to \Houses and
        // EntryName is Old.
        EntryParentPath = Directory.GetParent(FullPath).FullName;
        EntryName = Path.GetFileName(FullPath);

        if (!string.IsNullOrEmpty(Request.QueryString["RefreshExplorerUrl"]))
        {
            RefreshExplorerUrl = Visi2Helper.UrlDecode(Request.QueryString["RefreshExplorerUrl"]);
        }

        // UI.
        Literal l = new Literal();
        l.Text = HouseBaseHelper.GetHouseBaseTypeAsString(MyHouseBaseAccess) + " " + HouseBaseHelper.GetDescriptionOrEntryName(MyHouseBaseAccess) + "</strong>";
        PlaceHolderTitle.Controls.Add(l);
        LiteralOldName.Text = EntryName;
        // On postback ASP.NET loads posted form values after Init, so the user's typed name
        // replaces this initial value.
        TextBoxNewName.Text = EntryName;
    }

    protected void Page_Load(Object sender, EventArgs e)
    {

    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // The normalized name is written back to the text box, so the later checks and the rename
        // all use the same name.
        string myNewName = HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text);
        TextBoxNewName.Text = myNewName;        

        if (string.IsNullOrEmpty(TextBoxNewName.Text))
        {
            cusCustom.ErrorMessage = "Fel! Du måste ange ett namn.";
            e.IsValid = false;
        }
        else
        {
            if (Visi2Helper.HasStringSpecialChars(TextBoxNewName.Text))
            {
                cusCustom.ErrorMessage = "Fel! Följ namngivningsreglerna: Du kan använda alla tecken i det aktiva teckensnittet, förutom: *, ?, / ,\\, :, <, >, | och \", + eller .";
                e.IsValid = false;
            }
            else
            {
                // The comparison ignores case, so renaming "Docs" to "docs" is rejected as
                // unchanged.
                if(myNewName.ToLower().Equals(EntryName.ToLower()))
                {
                    cusCustom.ErrorMessage = "Fel! Namnet är detsamma som tidigare och har således inte ändrats!";
                    e.IsValid = false;
                }
                else
                {
                    // Only an existing directory with the new name in the same parent folder
                    // blocks the rename here.
                    if (Directory.Exists(Path.Combine(EntryParentPath, myNewName)))
                    {
                        cusCustom.ErrorMessage = "Fel! Ett objekt med samma namn existerar redan i mappen.";
                        e.IsValid = false;
                    }
                    else
                    {
                        e.IsValid = true;
                    }
                }
            }
        }
    }

    protected void ButtonRenameConfirmedClicked(object sender, EventArgs e)
    {
        // The confirm button is reached only after the warning, so it renames without repeating
        // the process checks.
        if (Page.IsValid)
        { 
            RenameHouseOrFolder();
        }
    }

    protected void ButtonRenameClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            if(IsAnyProcessRunning())
            {
                // The opening quote starts a JavaScript string literal that the fragments below
                // extend, so none of them may contain an unescaped single quote.
                string myScript = @"document.getElementById('DialogAssistantsProcessInformation').innerHTML = '";
                if (IsProcessDreMonitorRunning())
                {
                    myScript = myScript + @"<p><strong>Dreamweaver</strong> är startat.</p>";
                }
                if (IsProcessHcWin32Running())
                {
                    myScript = myScript + @"<p><strong>Helpcenter</strong> är startat.</p>";
                }
                if (IsProcessNotepadRunning())
                {
                    myScript = myScript + @"<p><strong>Anteckningar</strong> är startat.</p>";
                }
                if (IsProcessWordpadRunning())
                {
                    myScript = myScript + @"<p><strong>Wordpad</strong> är startat.</p>";
                }
                myScript = myScript + @"<p>Stäng starta program innan du byter namn på mappen eller avbryt med knappen<br/> nedan.</p>";
                // The script shows the confirm button and the ProcessInformation block, hides
                // ActionRename, and then fills the information element with the collected
                // messages.
                string myFullScript = @"document.getElementById('" + ButtonRenameConfirmed.ClientID + @"').style.display = 'inline';document.getElementById('ProcessInformation').style.display = 'block';document.getElementById('ActionRename').style.display = 'none';" + myScript + @"';";

                Page.ClientScript.RegisterStartupScript(this.GetType(), "HideDreamweaverError", myFullScript, true);
            }
            else
            {
                RenameHouseOrFolder();
            }

        }
    }

    private bool IsAnyProcessRunning()
    {
        // The result is true when at least one program is both flagged in the query string and
        // found running.
        return IsProcessDreMonitorRunning() || IsProcessHcWin32Running() || IsProcessNotepadRunning() | IsProcessWordpadRunning();
    }

    private bool IsProcessDreMonitorRunning()
    {
        // The && short-circuit means the process lookup happens only when the matching flag was
        // set.
        return (CheckProcessDreMonitorIsRunning && Visi2Helper.IsProcessRunning("Dreamweaver"));
    }

    /// <summary>
    /// Check if HelpCenter is running.
    /// </summary>
    /// <returns>
    /// BUROKRATIK-logics. Return true/false.
    /// </returns>
    private bool IsProcessHcWin32Running()
    {
        return (CheckProcessHcWin32IsRunning && Visi2Helper.IsProcessRunning("HcWin32"));
    }

    /// <summary>
    /// Check if Notepad is running.
    /// </summary>
    /// <returns>
    /// BUROKRATIK-logics. Return true/false.
    /// </returns>
    private bool IsProcessNotepadRunning()
    {
        return (CheckProcessNotepadIsRunning && Visi2Helper.IsProcessRunning("Notepad"));
    }

    /// <summary>
    /// Check if Wordpad is running.
    /// </summary>
    /// <returns>
    /// BUROKRATIK-logics. Return true/false.
    /// </returns>
    private bool IsProcessWordpadRunning()
    {
        return (CheckProcessWordpadIsRunning && Visi2Helper.IsProcessRunning("Wordpad"));
    }

    private static bool IsLocalUrl(string url)
    {
        foreach (char c in url)
        {
            if (c < ' ') return false;
        }
        string u = url.TrimStart(' ');
        if (u.StartsWith("//") || u.StartsWith("/\\") || u.StartsWith("\\")) return false;
        int colon = u.IndexOf(':');
        int sep = u.IndexOfAny(new char[] { '/', '?', '#' });
        return colon < 0 || (sep >= 0 && sep < colon);
    }

    private void RenameHouseOrFolder()
    {
        try
        {
            // The target name is normalized again with the same helper the validator used, so it
            // matches the name that was checked.
            Directory.Move(FullPath, System.IO.Path.Combine(EntryParentPath, HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text)));
            // Clearing this entry after the move means the next request cannot reuse access data
            // tied to the old path.
            Session["DevelopmentAssistantAccess"] = null;

            // Folder houses go through Return.aspx. The three cookies give it an action, a return
            // URL that reopens the renamed folder, and a page label.
            if (HouseBaseHelper.GetHouseBaseType(MyHouseBaseAccess) == HouseBaseType.FolderHouse)
            {
                Visi2Helper.WriteCookie(Response, "BurokratiklReturnActionCookie", "ReturnCustomLocationOpenFolder");
                Visi2Helper.WriteCookie(Response, "BurokratiklReturnUrlCookie", this.Page.ResolveUrl("~/Panels/Computer/Explorer/Panel.aspx") + "?ExplorerUrlToReturnTo=" + Visi2Helper.UrlEncode("?ViewListHiddenFolders=&FolderFullPathToOpen=" + HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text)));
                Visi2Helper.WriteCookie(Response, "BurokratiklReturnPageNameCookie", "Öppna[" + Visi2Helper.GetStringWithoutSpecialChars(TextBoxNewName.Text));
                string script = @"window.location.href = '" + this.Page.ResolveUrl("~/Panels/Computer/Assistants/Common/Return.aspx") + "';";
                Page.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, script, true);
            }
            else
            {
                // Other types first point the browser at panel.aspx. When a refresh URL passes
                // IsLocalUrl, a second assignment follows, encoded for a JavaScript string, and
                // navigation uses that URL instead.
                string script = @"window.location.href = 'panel.aspx';";
                if (!string.IsNullOrEmpty(RefreshExplorerUrl) && IsLocalUrl(Visi2Helper.UrlDecode(RefreshExplorerUrl)))
                {
                    script = script + "window.location.href = '" + HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlDecode(RefreshExplorerUrl)) + "';";
                }
                Page.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, script, true);
            }
        }
        catch
        {
            // Any exception, whether from the move or from the cookie and script steps, ends in
            // this single alert, and no exception reaches the caller.
            Page.ClientScript.RegisterStartupScript(this.GetType(), "Script", "alert('Fel! Objektet kunde inte bytas namn.');", true);
        }
    }
}
