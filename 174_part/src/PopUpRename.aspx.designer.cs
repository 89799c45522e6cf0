public partial class Panels_Computer_Assistants_Common_PopUpRename {
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTitle;
    protected global::System.Web.UI.WebControls.Literal LiteralOldName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewName;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::ASP.usercontrols_button_ascx ButtonRename;
    protected global::ASP.usercontrols_button_ascx ButtonRenameConfirmed;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
}
