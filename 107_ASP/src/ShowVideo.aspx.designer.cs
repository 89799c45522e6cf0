public partial class Panels_Mobile_ShowVideo {
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldLoadingTime;
    
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldSelectedMenuId;
    
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMenus;
    
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;

    // An HtmlGenericControl: Mono 6.8 has no HtmlIframe and makes the iframe so.
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFrame;
    
    protected global::System.Web.UI.UpdatePanel UpdatePanelContent;
}
