/// <summary>
/// The controls 030's generated class of ~/Panels/Computer/Assistants/InsertElement/HuePage.aspx
/// (030_ASP/src/ASP/panels_computer_assistants_insertelement_huepage_aspx.cs) builds and the code file does not declare.
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_HuePage
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldMap;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonBack;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BtnBuyBabylon;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BtnManalBabylon;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageHueStart;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl TxtPageHuePairGateway;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BtnPairGateway;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageHuePairGateway;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BtnNotFoundBabylon;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageHueNotFound;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BtnInsertDevice;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageHueAllOk;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BtnPairingOverlayCancel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageHuePairingOverlay;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderBabylons;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageHueGatewaysList;
}
