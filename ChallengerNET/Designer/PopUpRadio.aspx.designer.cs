//------------------------------------------------------------------------------
// The declarations of the controls in the markup 079_ASP/src/PopUpRadio.aspx (the page's designer file is not in the tree).
//------------------------------------------------------------------------------

public partial class Panels_Computer_Media_PopUpRadio
{
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.WebControls.HiddenField StreamURL;
    protected global::UserControls_MediaEntry mediaentry;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    protected global::UserControls_Button ButtonPlay;
    protected global::UserControls_Button ButtonAdd;
    protected global::UserControls_Button ButtonRemove;
    protected global::UserControls_Button ButtonUpdate;
    protected global::UserControls_Button ButtonDelete;
    protected global::UserControls_Button ButtonEditURL;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divfavorites;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFavorites;
    protected global::System.Web.UI.WebControls.HiddenField NewList;
    protected global::System.Web.UI.WebControls.Button ButtonNewList;
}
