//------------------------------------------------------------------------------
// The declarations of the controls in the markup 079_ASP/src/PopUpMusic.aspx (the page's designer file is not in the tree).
//------------------------------------------------------------------------------

public partial class Panels_Computer_Media_PopUpMusic
{
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::UserControls_MediaEntry mediaentry;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    protected global::UserControls_Button ButtonSelect;
    protected global::UserControls_Button ButtonPlay;
    protected global::UserControls_Button ButtonPlayPlus;
    protected global::UserControls_Button ButtonAdd;
    protected global::UserControls_Button ButtonRemove;
    protected global::UserControls_Button ButtonAlbum;
    protected global::UserControls_Button ButtonArtist;
    protected global::UserControls_Button ButtonYear;
    protected global::UserControls_Button ButtonGenre;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl playlists;
    protected global::System.Web.UI.WebControls.ListBox ListBoxPlaylists;
    protected global::System.Web.UI.WebControls.HiddenField NewList;
    protected global::System.Web.UI.WebControls.Button ButtonNewList;
    protected global::UserControls_Button ButtonClose;
}
