//------------------------------------------------------------------------------
// The declarations of the controls in the markup 079_ASP/src/ShowMedia.aspx (the page's designer file is not in the tree;
// Mono has no HtmlIframe: the frames are generic controls).
//------------------------------------------------------------------------------

public partial class Panels_Computer_Media_ShowMedia
{
    protected global::System.Web.UI.HtmlControls.HtmlHead Head1;
    protected global::System.Web.UI.WebControls.Literal PanelName;
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleDisableSelection;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivDisplay;
    protected global::UserControls_RefreshPicture ImgDisplay;
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.Timer AutoPostBack;
    protected global::System.Web.UI.WebControls.HiddenField Mode;
    protected global::System.Web.UI.WebControls.HiddenField SearchPattern;
    protected global::System.Web.UI.WebControls.HiddenField Command;
    protected global::System.Web.UI.WebControls.HiddenField PosX;
    protected global::System.Web.UI.WebControls.HiddenField PosY;
    protected global::System.Web.UI.WebControls.HiddenField IsPdaMode;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivCommand;
    protected global::UserControls_Button ButtonOff;
    protected global::UserControls_Slider SliderVolume;
    protected global::UserControls_Button ButtonMute;
    protected global::UserControls_Button ButtonPlaylistPrev;
    protected global::UserControls_Button ButtonPlaylistNext;
    protected global::UserControls_Button ButtonRandom;
    protected global::UserControls_Button ButtonLoop;
    protected global::UserControls_Button ButtonRadio;
    protected global::UserControls_Button ButtonFavorites;
    protected global::UserControls_Button ButtonJukebox;
    protected global::UserControls_Button ButtonPlaylists;
    protected global::UserControls_Button ButtonInputs;
    protected global::UserControls_Button ButtonMatrix;
    protected global::UserControls_Button ButtonTODO1;
    protected global::UserControls_Button ButtonTODO2;
    protected global::UserControls_Button ButtonTODO3;
    protected global::UserControls_Button ButtonConfig;
    protected global::UserControls_Button ButtonEqualizer;
    protected global::UserControls_Button ButtonFunctions;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEntries;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ParentEntries;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivHorizontalLine;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl MediaEntries;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl Info;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAnimatedLoading;
    protected global::System.Web.UI.HtmlControls.HtmlImage AniamtedLoading;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivPanel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFramePanel;
    protected global::System.Web.UI.HtmlControls.HtmlInputHidden ActivePopUp;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFramePopUp1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFramePopUp2;
}
