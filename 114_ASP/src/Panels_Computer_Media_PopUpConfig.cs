#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Media_PopUpConfig class.
/// </summary>
public class Panels_Computer_Media_PopUpConfig : global::Visi2PageBase, global::System.Web.SessionState.IRequiresSessionState {
    
    /// <summary>
    /// BackAds control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.HiddenField BackAds;
    
    /// <summary>
    /// popup_title control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_title;
    
    /// <summary>
    /// ButtonRadioUpdate control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonRadioUpdate;
    
    /// <summary>
    /// ButtonMediaUpdate control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonMediaUpdate;
    
    /// <summary>
    /// ButtonConfig control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonConfig;
    
    /// <summary>
    /// UpdatePanelMain control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    
    /// <summary>
    /// Page_Load method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, global::System.EventArgs e) {
        if (!global::SecurityHelper.HasRight("MediaChangeScanTool", null)) {
            this.ButtonRadioUpdate.Parent.Controls.Remove(this.ButtonRadioUpdate);
        }
        if (!global::SecurityHelper.HasRight("MediaChangeRebuildTool", null)) {
            this.ButtonMediaUpdate.Parent.Controls.Remove(this.ButtonMediaUpdate);
        }
        if (!global::SecurityHelper.HasRight("MediaChangeConfigTool", null)) {
            this.ButtonConfig.Parent.Controls.Remove(this.ButtonConfig);
        }

        if ((!base.IsPostBack)) {
            this.BackAds.Value = ((this.Request.UrlReferrer != null) ? this.Request.UrlReferrer.ToString() : string.Empty);
        }
    }
    
    /// <summary>
    /// ButtonRadioUpdateClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonRadioUpdateClicked(object sender, global::System.EventArgs e) {
        global::SecurityHelper.CheckRight("MediaChangeScanTool", null);
        global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"
		var position = $('#ctl00_PageContent_ButtonRadioUpdate').offset();
		position.top += 32;
		position.left += -345 + $('#ctl00_PageContent_ButtonRadioUpdate').width();
		popup_scan(position);
", true);
    }
    
    /// <summary>
    /// ButtonMusicUpdateClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonMusicUpdateClicked(object sender, global::System.EventArgs e) {
        global::SecurityHelper.CheckRight("MediaChangeRebuildTool", null);
        global::System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"
		var position = $('#ctl00_PageContent_ButtonMediaUpdate').offset();
		position.top += 32;
		position.left += -345 + $('#ctl00_PageContent_ButtonMediaUpdate').width();
		popup_rebuild(position);
", true);
    }
    
    /// <summary>
    /// ButtonConfigClicked method.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonConfigClicked(object sender, global::System.EventArgs e) {
        global::SecurityHelper.CheckRight("MediaChangeConfigTool", null);
        string href = global::PopUpInfo.Get(PopUpType.MediaUpdateConfig).ConfigPage;
        href += (("?page=" + global::Visi2Helper.UrlEncode(this.Request.QueryString["page"])) 
                    + ("&backads=" + global::Visi2Helper.UrlEncode(this.BackAds.Value)));
        global::System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), string.Empty, ("window.location.replace(\'" + global::System.Web.HttpUtility.JavaScriptStringEncode(href) + "\');\r\n"), true);
    }
    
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
}

#pragma warning restore 1591
