public partial class Panels_Mobile_ShowVideo {
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldLoadingTime;
    
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldSelectedMenuId;
    
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMenus;
    
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;

    protected global::System.Web.UI.HtmlControls.HtmlIframe IFrame;
    
    protected global::System.Web.UI.UpdatePanel UpdatePanelContent;
}
