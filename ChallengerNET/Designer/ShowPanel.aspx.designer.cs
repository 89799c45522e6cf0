/// <summary>
/// The controls of ~/Panels/Computer/Panel/ShowPanel.aspx, as its generated class
/// (051_ASP/src/ASP/panels_computer_panel_showpanel_aspx.cs) builds them.
/// </summary>
public partial class Panels_Computer_Panel_ShowPanel
{
    protected global::System.Web.UI.WebControls.Literal PanelName;
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleDisableSelection;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.WebControls.HiddenField PrgMode;
    protected global::System.Web.UI.WebControls.HiddenField Param1;
    protected global::System.Web.UI.WebControls.HiddenField Param2;
    protected global::System.Web.UI.WebControls.HiddenField Param3;
    protected global::System.Web.UI.WebControls.HiddenField P1;
    protected global::System.Web.UI.WebControls.HiddenField P2;
    protected global::System.Web.UI.WebControls.HiddenField P3;
    protected global::System.Web.UI.WebControls.HiddenField P4;
    protected global::System.Web.UI.WebControls.HiddenField P5;
    protected global::System.Web.UI.WebControls.HiddenField P6;
    protected global::System.Web.UI.WebControls.HiddenField P7;
    protected global::System.Web.UI.WebControls.HiddenField P8;
    protected global::System.Web.UI.WebControls.HiddenField P9;
    protected global::System.Web.UI.WebControls.Button SavePositionButton;
    protected global::System.Web.UI.WebControls.Button SaveResizeButton;
    protected global::System.Web.UI.WebControls.Button NewElementButton;
    protected global::System.Web.UI.WebControls.Button EditElementButton;
    protected global::ASP.usercontrols_button_ascx ButtonEditPanel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonEditPanel;
    protected global::ASP.usercontrols_button_ascx ButtonConvert;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonConvert;
    protected global::ASP.usercontrols_button_ascx ButtonProgrammingMode;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonProgrammingMode;
    protected global::ASP.usercontrols_button_ascx ButtonSaveConvert;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonSaveConvert;
    protected global::ASP.usercontrols_button_ascx ButtonUndoConvert;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonUndoConvert;
    protected global::ASP.usercontrols_button_ascx ButtonPaste;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonPaste;
    protected global::ASP.usercontrols_button_ascx ButtonCopy;
    protected global::ASP.usercontrols_button_ascx ButtonCut;
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonCutCopyDelete;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonsManipulate;
    protected global::System.Web.UI.WebControls.Button AutoPostBack;
    protected global::System.Web.UI.UpdatePanel UpdatePanelAutoPostBack;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ContentWithinUpdatePanel;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldPicHash;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ContentWithinUpdatePanelPic;
    protected global::System.Web.UI.UpdatePanel UpdatePanelPic;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl Content;
    protected global::System.Web.UI.HtmlControls.HtmlInputHidden ActivePopUp;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFramePopUp1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFramePopUp2;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageDiv;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageBody;
}
