#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Media_PopUpPlaylist class.
/// </summary>
public class Panels_Computer_Media_PopUpPlaylist : global::Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    
    /// <summary>
    /// ListName control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.HiddenField ListName;
    
    /// <summary>
    /// mediaentry control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_mediaentry_ascx mediaentry;
    
    /// <summary>
    /// ButtonSelect control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonSelect;
    
    /// <summary>
    /// ButtonPlay control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonPlay;
    
    /// <summary>
    /// ButtonPlayPlus control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonPlayPlus;
    
    /// <summary>
    /// ButtonRename control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonRename;
    
    /// <summary>
    /// ButtonCopy control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonCopy;
    
    /// <summary>
    /// ButtonEmpty control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonEmpty;
    
    /// <summary>
    /// ButtonDelete control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    
    /// <summary>
    /// ButtonRandom control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonRandom;
    
    /// <summary>
    /// ButtonLoop control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonLoop;
    
    /// <summary>
    /// divbuttons control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    
    /// <summary>
    /// ButtonClose control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonClose;
    
    /// <summary>
    /// UpdatePanelMain control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    
    private global::MediaAccess m_oMediaAccess;
    
    private global::InterfacesAndClasses.HouseBaseAccess m_oHouseBaseConfig;
    
    private global::SearchPattern m_oMediaSearchEntry;
    
    private string m_sSearchEntry;
    
    private global::SearchEntry m_oSearchEntry;
    
    /// <summary>
    /// Profile property.
    /// </summary>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance {
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    /// <summary>
    /// Page_Load method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, global::System.EventArgs e) {
        if ((this.Application["MediaAccess"] != null)) {
            this.m_oMediaAccess = ((global::MediaAccess)(this.Application["MediaAccess"]));
        }
        
        if (((this.m_oMediaAccess == null) 
                    || string.IsNullOrEmpty(this.Request.QueryString["searchentry"]))) {
            return;
        }
        
        PageInit(this.Request.QueryString["querypath"]);
        this.m_sSearchEntry = this.Request.QueryString["searchentry"];
        this.m_sSearchEntry = global::Visi2Helper.Base64Decode(this.m_sSearchEntry);
        this.m_oMediaSearchEntry = new global::SearchPattern(this.m_sSearchEntry);
        this.m_oSearchEntry = this.m_oMediaAccess.GetSingleSearchEntry(this.m_oMediaSearchEntry);
        
        int iIndex = 0;
        int iTemp;
        if (!string.IsNullOrEmpty(this.Request.QueryString["index"]) && int.TryParse(this.Request.QueryString["index"], out iTemp)) {
            iIndex = iTemp;
        }
        
        this.mediaentry.Populate(this.m_oMediaAccess, this.m_oSearchEntry, iIndex);
        this.mediaentry.DisableClicks = true;
        
        if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.RadioFavorites)) {
            this.divbuttons.Controls.Remove(this.ButtonPlay);
            this.divbuttons.Controls.Remove(this.ButtonPlayPlus);
            this.divbuttons.Controls.Remove(this.ButtonLoop);
            this.divbuttons.Controls.Remove(this.ButtonRandom);
        }
        
        if (((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.RadioFavorites) && !global::SecurityHelper.HasRight("MediaChangeRadioFavorites", null)) 
                    || ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.PlayList) && !global::SecurityHelper.HasRight("MediaChangePlaylist", null))) {
            this.divbuttons.Controls.Remove(this.ButtonRename);
            this.divbuttons.Controls.Remove(this.ButtonCopy);
            this.divbuttons.Controls.Remove(this.ButtonEmpty);
            this.divbuttons.Controls.Remove(this.ButtonDelete);
        }
        
        this.ButtonRename.OnClientClick = "return popup_rename(\'" + global::System.Web.HttpUtility.JavaScriptStringEncode(this.m_oMediaSearchEntry.SearchKeyword) + "\');";
        this.ButtonCopy.OnClientClick = "return popup_copy(\'" + global::System.Web.HttpUtility.JavaScriptStringEncode(this.m_oMediaSearchEntry.SearchKeyword) + "\');";
    }
    
    /// <summary>
    /// PageInit method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void PageInit(string url) {
        if (!global::Visi2Helper.IsPathWithinHouseBasePath(global::Visi2Helper.HouseBasePath + (@"\" + url))) {
            throw new global::System.Web.HttpException(400, "Invalid path.");
        }
        this.m_oHouseBaseConfig = new global::InterfacesAndClasses.HouseBaseAccess((global::Visi2Helper.HouseBasePath + (@"\" + url)));
        
        bool bTemp;
        
        if (bool.TryParse(this.m_oHouseBaseConfig.ReadText("random", "False"), out bTemp)) {
            this.ButtonRandom.Pressed = bTemp;
        }
        if (bool.TryParse(this.m_oHouseBaseConfig.ReadText("loop", "False"), out bTemp)) {
            this.ButtonLoop.Pressed = bTemp;
        }
    }
    
    /// <summary>
    /// ButtonSelectClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonSelectClicked(object sender, global::System.EventArgs e) {
        global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"
			var url = window.opener.location.pathname +  window.opener.location.search;
			url += (url.indexOf('?') == -1 ? '?' : '&') + 'title=" + global::System.Web.HttpUtility.JavaScriptStringEncode(global::System.Convert.ToString(this.m_oMediaSearchEntry)) + @"';
			window.opener.location.replace(url);
			", true);
    }
    
    /// <summary>
    /// ButtonPlayClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonPlayClicked(object sender, global::System.EventArgs e) {
        global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"
			window.opener.location.replace('../' + window.opener.location.search + '" + global::System.Web.HttpUtility.JavaScriptStringEncode(this.Request.QueryString["currentplaylistentry"]) + "');", true);
    }
    
    /// <summary>
    /// ButtonRenameClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonRenameClicked(object sender, global::System.EventArgs e) {
        if ((this.ListName.Value == this.m_oMediaSearchEntry.SearchKeyword)) {
            PopUpClose();
        }
        
        if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.PlayList)) {
            if (global::System.IO.File.Exists(this.m_oMediaAccess.GetMusicPlaylistFilename(this.ListName.Value))) {
                global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "alert(\'This List already exists, choose another name.\');", true);
                return;
            }
            
            this.m_oMediaAccess.RenameMusicPlaylist(this.m_oMediaSearchEntry.SearchKeyword, this.ListName.Value);
            global::SearchPattern oParent = new global::SearchPattern(global::SearchByEnum.PlayList, string.Empty, this.ListName.Value);
            global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, (@"
				var url = window.opener.location.pathname + window.opener.location.search;
				url += (url.indexOf('?') == -1 ? '?' : '&') + 'title=" + global::System.Web.HttpUtility.JavaScriptStringEncode(global::System.Convert.ToString(oParent)) + @"';
				window.opener.location.replace(url);
				"), true);
        }
        
        if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.RadioFavorites)) {
            if (global::System.IO.File.Exists(this.m_oMediaAccess.GetRadioFavoriteFilename(this.ListName.Value))) {
                global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "alert(\'This List already exists, choose another name.\');", true);
                return;
            }
            
            this.m_oMediaAccess.RenameRadioFavorite(this.m_oMediaSearchEntry.SearchKeyword, this.ListName.Value);
            global::SearchPattern oParent = new global::SearchPattern(global::SearchByEnum.RadioFavorites, string.Empty, this.ListName.Value);
            global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, (@"
				var url = window.opener.location.pathname + window.opener.location.search;
				url += (url.indexOf('?') == -1 ? '?' : '&') + 'title=" + global::System.Web.HttpUtility.JavaScriptStringEncode(global::System.Convert.ToString(oParent)) + @"';
				window.opener.location.replace(url);
				"), true);
        }
        
        PopUpClose();
    }
    
    /// <summary>
    /// ButtonCopyClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonCopyClicked(object sender, global::System.EventArgs e) {
        if ((this.ListName.Value == this.m_oMediaSearchEntry.SearchKeyword)) {
            PopUpClose();
        }
        
        if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.PlayList)) {
            if (global::System.IO.File.Exists(this.m_oMediaAccess.GetMusicPlaylistFilename(this.ListName.Value))) {
                global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "alert(\'This List already exists, choose another name.\');", true);
                return;
            }
            this.m_oMediaAccess.CopyMusicPlaylist(this.m_oMediaSearchEntry.SearchKeyword, this.ListName.Value);
        }
        if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.RadioFavorites)) {
            if (global::System.IO.File.Exists(this.m_oMediaAccess.GetRadioFavoriteFilename(this.ListName.Value))) {
                global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "alert(\'This List already exists, choose another name.\');", true);
                return;
            }
            this.m_oMediaAccess.CopyRadioFavorite(this.m_oMediaSearchEntry.SearchKeyword, this.ListName.Value);
        }
        PopUpClose();
    }
    
    /// <summary>
    /// ButtonEmptyClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonEmptyClicked(object sender, global::System.EventArgs e) {
        if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.PlayList)) {
            this.m_oMediaAccess.EmptyMusicPlaylist(this.m_oMediaSearchEntry.SearchKeyword);
        }
        else {
            if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.RadioFavorites)) {
                this.m_oMediaAccess.EmptyRadioFavorite(this.m_oMediaSearchEntry.SearchKeyword);
            }
        }
        
        PopUpClose();
    }
    
    /// <summary>
    /// ButtonDeleteClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonDeleteClicked(object sender, global::System.EventArgs e) {
        if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.PlayList)) {
            this.m_oMediaAccess.DeleteMusicPlaylist(this.m_oMediaSearchEntry.SearchKeyword);
        }
        else {
            if ((this.m_oMediaSearchEntry.SearchBy == global::SearchByEnum.RadioFavorites)) {
                this.m_oMediaAccess.DeleteRadioFavorite(this.m_oMediaSearchEntry.SearchKeyword);
            }
        }
        
        PopUpClose();
    }
    
    /// <summary>
    /// PopUpClose method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void PopUpClose() {
        global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "window.close();", true);
    }
    
    /// <summary>
    /// ButtonRandomClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonRandomClicked(object sender, global::System.EventArgs e) {
        bool bRandom;
        
        if (bool.TryParse(this.m_oHouseBaseConfig.ReadText("random", "False"), out bRandom)) {
            this.m_oHouseBaseConfig.WriteText("random", (!bRandom).ToString());
            this.ButtonRandom.Pressed = !bRandom;
        }
    }
    
    /// <summary>
    /// ButtonLoopClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonLoopClicked(object sender, global::System.EventArgs e) {
        bool bLoop;
        
        if (bool.TryParse(this.m_oHouseBaseConfig.ReadText("loop", "False"), out bLoop)) {
            this.m_oHouseBaseConfig.WriteText("loop", (!bLoop).ToString());
            this.ButtonLoop.Pressed = !bLoop;
        }
    }
    
    /// <summary>
    /// ButtonPlayPlusClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonPlayPlusClicked(object sender, global::System.EventArgs e) {
        global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"
			window.opener.location.replace('../' + window.opener.location.search + '" + global::System.Web.HttpUtility.JavaScriptStringEncode(this.Request.QueryString["currentplaylistentry"]) + "');", true);
    }
}

#pragma warning restore 1591
