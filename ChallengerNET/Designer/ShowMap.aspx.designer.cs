/// <summary>
/// The controls of ~/Panels/Computer/Map/ShowMap.aspx, as its generated class
/// (180_ASP/src/ASP/panels_computer_map_showmap_aspx.cs) builds them.
/// </summary>
public partial class Panels_Computer_Map_ShowMap
{
    protected global::System.Web.UI.WebControls.Literal PanelName1;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.WebControls.HiddenField PrgMode;
    protected global::System.Web.UI.WebControls.HiddenField AddMode;
    protected global::System.Web.UI.WebControls.HiddenField SelectedElement;
    protected global::System.Web.UI.WebControls.HiddenField SelectedType;
    protected global::System.Web.UI.WebControls.HiddenField IgnoreOneClick;
    protected global::System.Web.UI.WebControls.HiddenField Param1;
    protected global::System.Web.UI.WebControls.HiddenField Param2;
    protected global::System.Web.UI.WebControls.HiddenField Param3;
    protected global::System.Web.UI.WebControls.HiddenField Map;
    protected global::System.Web.UI.WebControls.HiddenField ImageRefreshTimerInitial;
    protected global::System.Web.UI.WebControls.HiddenField ImageRefreshTimer;
    protected global::System.Web.UI.WebControls.HiddenField ImageRefreshTimerId;
    protected global::System.Web.UI.WebControls.HiddenField ZoomMode;
    protected global::System.Web.UI.WebControls.HiddenField ZoomWidth;
    protected global::System.Web.UI.WebControls.Button SavePositionButton;
    protected global::System.Web.UI.WebControls.Button DoNothingBtn;
    protected global::System.Web.UI.WebControls.Button NewElementButton;
    protected global::System.Web.UI.WebControls.Button NewBuyElementButton;
    protected global::System.Web.UI.WebControls.Button SaveIndicesButton;
    protected global::System.Web.UI.WebControls.Button DeleteElementsButton;
    protected global::System.Web.UI.WebControls.Button PrgModeButton;
    protected global::System.Web.UI.WebControls.Button ShowHideLayerButton;
    protected global::System.Web.UI.WebControls.Button ConfigButton;
    protected global::System.Web.UI.WebControls.Button ZoomModeButton;
    protected global::System.Web.UI.WebControls.Button GridModeButton;
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanDebug;
    protected global::System.Web.UI.WebControls.Literal PanelName2;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEditMenuAdd;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEditMenuMove;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEditMenuChain;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLayerActor;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLayerMeteo;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLayerSensor;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLayerSwitch;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLayerIndicator;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLayerAudioVideo;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAdditionalIconZoom;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAdditionalIconConfig;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAdditionalIconGridMode;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAdditionalIconDelete;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivUpperRight;
    protected global::System.Web.UI.HtmlControls.HtmlImage imageMap;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMapElements;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivFrames;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl FloorPlanButton;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl Map_Schnitt;
    protected global::System.Web.UI.HtmlControls.HtmlImage GebauedeMapImg2;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivBody;
    protected global::System.Web.UI.HtmlControls.HtmlImage AniamtedLoading;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl CanWeHelpYouContainer;
    protected global::System.Web.UI.WebControls.Button DisablePopUpIntegrate;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageDiv;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageBody;
}
