/*
 * Shows a pop-up page for one radio entry picked by the ID3Key query value, and its buttons play,
 * re-import, delete, re-point or file that entry into favourite lists. Page_Load runs on every
 * request and sets the helper, media access, entry and search-pattern fields that the click
 * handlers later read, because ASP.NET raises postback events after Load. Buttons the entry or
 * user cannot use are removed from divbuttons before rendering. Each handler that changes data
 * ends in UpdateClients, which closes the pop-up and asks the parent window to reload.
 */
using System;
using System.Collections;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;


public class Panels_Computer_Media_PopUpRadio : global::Visi2PageBase, global::System.Web.SessionState.IRequiresSessionState {
    protected global::System.Web.UI.WebControls.HiddenField StreamURL;
    protected global::ASP.usercontrols_mediaentry_ascx mediaentry;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl stream;
    protected global::ASP.usercontrols_button_ascx ButtonPlay;
    protected global::ASP.usercontrols_button_ascx ButtonAdd;
    protected global::ASP.usercontrols_button_ascx ButtonRemove;
    protected global::ASP.usercontrols_button_ascx ButtonUpdate;
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    protected global::ASP.usercontrols_button_ascx ButtonEditURL;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFavorites;
    protected global::System.Web.UI.WebControls.HiddenField NewList;
    protected global::System.Web.UI.WebControls.Button ButtonNewList;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divfavorites;
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;

    /// <summary>
    /// Rebuilt from the request on each Page_Load; the other fields are reset per request too, as
    /// the page object is not kept between postbacks.
    /// </summary>
    private Visi2Helper __visi2;
    private MediaAccess __mediaAccess;
    private RadioEntry __radioEntry;
    private SearchPattern __searchPattern;
    
    /// <summary>
    ///Profile-Eigenschaft.
    ///</summary>
    /// <remarks>
    ///Auto-generierte Eigenschaft.
    ///</remarks>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        [global::System.Diagnostics.DebuggerStepThrough()]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get {
            // The cast throws if the context profile is not a DefaultProfile.
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    ///ApplicationInstance-Eigenschaft.
    ///</summary>
    /// <remarks>
    ///Auto-generierte Eigenschaft.
    ///</remarks>
    protected new global::ASP.global_asax ApplicationInstance {
        [global::System.Diagnostics.DebuggerStepThrough()]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, System.EventArgs e) {
        // Built first so Initialize_Favorites can later read panel parameters from this request.
        this.__visi2 = new Visi2Helper(this.Request);

        // get media access instance
        if (this.Application[@"mediaaccess"] != null) {
            this.__mediaAccess = ((MediaAccess)(this.Application[@"mediaaccess"]));
        }

        // Without a shared MediaAccess or an entry key nothing can be loaded, so the page renders
        // with all buttons and no populated entry.
        if (((this.__mediaAccess == null) 
                    || string.IsNullOrEmpty(this.Request.QueryString[@"ID3Key"]))) {
            return;
        }

        string streamId = this.Request.QueryString[@"ID3Key"];
        this.__radioEntry = this.__mediaAccess.GetRadioEntryById(streamId);

        string searchPattern = this.Request.QueryString[@"SearchPattern"];

        this.__searchPattern = new SearchPattern(searchPattern);

        // Stays 0 when CoverQuality is missing or not an integer; for example "abc" gives 0 and
        // "3" gives 3.
        int coverQuality = 0;
        int tryCoverQuality;

        if ((!(string.IsNullOrEmpty(this.Request.QueryString[@"CoverQuality"])) 
                    && int.TryParse(this.Request.QueryString[@"CoverQuality"], out tryCoverQuality))) {
            coverQuality = tryCoverQuality;
        }

        // An unknown ID3Key leaves the button panel untouched and the media entry control
        // unpopulated.
        if ((this.__radioEntry == null)) { return; }

        // check, if the buttons should be rendered at all
        if ((this.__searchPattern.SearchBy != SearchByEnum.RadioFavoritesList)) { this.divbuttons.Controls.Remove(this.ButtonRemove); }
        // Update and Delete need both a loaded entry and its import record, since re-import and
        // delete work from that import.
        if (((this.__radioEntry.IsLoaded == false) 
                    || (this.__radioEntry.ImportEntry == null))) {
            this.divbuttons.Controls.Remove(this.ButtonUpdate);
            this.divbuttons.Controls.Remove(this.ButtonDelete);
        }
        if ((this.__radioEntry.IsLoaded == false)) { this.divbuttons.Controls.Remove(this.ButtonEditURL); }
        // populate user control
        this.mediaentry.Populate(this.__mediaAccess, this.__radioEntry, coverQuality);
        this.mediaentry.DisableClicks = true;

        // update button status
        if ((SecurityHelper.HasRight(@"changeradiolists", null) == false)) {
            this.divbuttons.Controls.Remove(this.ButtonAdd);
            this.divbuttons.Controls.Remove(this.ButtonRemove);
        }

        // The confirm dialog shows the current stream URL and cancels the postback when declined;
        // the URL is JavaScript-encoded so quotes in it cannot end the script string early.
        this.ButtonEditURL.OnClientClick = (@"return confirm('" 
                    + (HttpUtility.JavaScriptStringEncode(this.__radioEntry.StreamUrl) + @"');"));
    }
    
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void Initialize_Favorites(){
        this.ListBoxFavorites.Items.Clear();

        // The leading empty item has an empty value, so choosing it is ignored by
        // ListBoxFavorites_SelectedIndexChanged.
        ListItem emptyItem = new ListItem(string.Empty, string.Empty);
        this.ListBoxFavorites.Items.Add(emptyItem);

        string playlist = this.__visi2.GetPanelParameter(@"favoritelist", string.Empty);
        ArrayList favoriteLists = ((ArrayList)(this.__mediaAccess.GetRadioFavoritesLists()));

        if (favoriteLists.Contains(playlist)) {
            this.ListBoxFavorites.Items.Add(playlist);
        }

        foreach (string list in favoriteLists) {
            // Skips the current list because it was already placed near the top.
            if (list == playlist) {
                continue;
            }
            emptyItem = new ListItem(list, list);
            this.ListBoxFavorites.Items.Add(emptyItem);
        }

        // The sentinel value {newradiolist} is recognised by the selection handler to start
        // creating a new list.
        this.ListBoxFavorites.Items.Add(new ListItem(@"new radio list...", @"{newradiolist}"));
    }
    
    #region ui actions

    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonPlayClicked(object sender, System.EventArgs e) {
        // The entry id is encoded before it is placed inside the quoted script argument.
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty,
                @"this.document.close(); PlayRadioEntry('" 
                    + (HttpUtility.JavaScriptStringEncode(System.Convert.ToString(this.__radioEntry.Id)) 
                    + @"');"),
                true);
    }

    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonAddClicked(object sender, System.EventArgs e) {
        this.Initialize_Favorites();

        // Clearing the inline style drops any hiding style from the markup, so the freshly filled
        // favourites list becomes visible.
        this.divfavorites.Attributes["style"] = string.Empty;
    }
    
    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonRemoveClicked(object sender, System.EventArgs e) {
        // The list to remove from is the keyword of the search pattern, which Page_Load only keeps
        // this button for when searching by favourites list.
        string playlist = this.__searchPattern.SearchKeyword;

        try {
            if (string.IsNullOrEmpty(playlist)) { return; }

            this.__mediaAccess.RemoveRadioEntryFromList(this.__radioEntry, playlist);

            this.UpdateClients();

        }
        catch (global::System.Exception ex) {
            // Wraps any failure with the list name so the error shows which list was involved.
            throw new System.Exception((@"cannot remove radio entry from radio list '" 
                            + (playlist + @"'")), ex);
        }
    }

    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ListBoxFavorites_SelectedIndexChanged(object sender, System.EventArgs e) {
        // Rechecks the right on the server, because removing the button from the page does not
        // stop a posted selection change.
        if ((SecurityHelper.HasRight(@"changeradiolists", null) == false)) { return; }
        string playlist = this.ListBoxFavorites.SelectedValue;
        try {
            if (string.IsNullOrEmpty(playlist)) { return; }
            
            if (playlist == @"{newradiolist}") {
                // Asks the user to confirm and then clicks ButtonNewList in the browser, so
                // creating the list happens in a later postback that carries the NewList value.
                ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty,
                @"var dialog = confirm('Create new Radio List with Name'); var o=document.getElementById('" 
                        + (this.ButtonNewList.ClientID + @"'); if(dialog) o.click();"),
                    true);

                return;
            }

            // Any other non-empty value is an existing list name taken straight from the list box.
            this.__mediaAccess.AddRadioEntryToList(this.__radioEntry, playlist);

            this.UpdateClients();

        }

        catch (global::System.Exception ex) {
            throw new System.Exception((@"cannot add radio entry to radio favorite playlist '" 
                            + (playlist + @"'")), ex);
        }
    }

    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonUpdateClicked(object sender, System.EventArgs e) {
        this.__mediaAccess.ReImportRadioEntry(this.__radioEntry);

        this.UpdateClients();
    }

    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonDeleteClicked(object sender, System.EventArgs e) {
        this.__mediaAccess.DeleteRadioEntry(this.__radioEntry);

        this.UpdateClients();
    }

    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonEditURLClicked(object sender, System.EventArgs e) {
        if ((string.IsNullOrEmpty(this.StreamURL.Value) == true)) {
            // All startup scripts here share the same type and empty key, so at most one of them
            // takes effect per request.
            ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"alert('You have to specify a URL!'); return false;", true);
            return;
        }

        this.__mediaAccess.ChangeRadioStreamURL(this.__radioEntry, this.StreamURL.Value);

        this.UpdateClients();
    }
    
    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonCreateNewListClicked(object sender, System.EventArgs e) {
        if ((SecurityHelper.HasRight(@"changeradiolists", null) == false)) { return; }
        if ((string.IsNullOrEmpty(this.NewList.Value) == true)) {
            ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"alert('You have to specify a name!'); return false;", true);
            return;
        }

        string listName = this.NewList.Value;

        // An existing list is reused; for a new one, the name returned by CreateNewRadioFavorite
        // is used for the add, as it may differ from the name typed in.
        if ((this.__mediaAccess.IsRadioFavoriteListExisting(listName) == false))
        {
            listName = this.__mediaAccess.CreateNewRadioFavorite(listName);
        }

        this.__mediaAccess.AddRadioEntryToList(this.__radioEntry, listName);
        
        this.UpdateClients();
    }
    
    [global::System.Diagnostics.DebuggerStepThrough()]
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void UpdateClients(){
        // update clients
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"window.close(); window.parent.CWP_PerformCommand('@$ReloadCommand@$');", true);
    }
    
    #endregion
}
