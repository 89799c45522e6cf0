/// <summary>
/// The controls ~/UserControls/FunctionWizard/FunctionControl.ascx declares (as its generated class in 100_ASP builds them),
/// for its code-behind, whose designer file is missing.
/// </summary>
public partial class UserControls_FunctionWizard_FunctionControl
{
    protected global::ASP.usercontrols_functionwizard_addcontrol_ascx Add;
    protected global::ASP.usercontrols_functionwizard_removecontrol_ascx Remove;
    protected global::System.Web.UI.WebControls.Panel addRemove;
    protected global::System.Web.UI.WebControls.Panel leftImage;
    protected global::System.Web.UI.WebControls.Panel InfoImage;
    protected global::ASP.usercontrols_button_ascx ToogleButton;
    protected global::System.Web.UI.WebControls.Literal LiteralCaption;
    protected global::System.Web.UI.WebControls.Label Caption;
    protected global::System.Web.UI.WebControls.Label FallBackCaption;
    protected global::System.Web.UI.WebControls.Label Description;
    protected global::System.Web.UI.WebControls.Panel HeaderPanel;
    protected global::System.Web.UI.WebControls.Label webshortLabel;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderDescription;
    protected global::System.Web.UI.WebControls.Label tooltipLabel;
    protected global::System.Web.UI.WebControls.Label returnDescriptionLabel;
    protected global::System.Web.UI.WebControls.Panel webPanel;
    protected global::ASP.usercontrols_button_ascx Run;
    protected global::System.Web.UI.WebControls.Panel RunEvalImage;
    protected global::System.Web.UI.WebControls.Panel ContentPanel;
    protected global::System.Web.UI.WebControls.Panel OverPanel;
    protected global::System.Web.UI.WebControls.Panel addRemovePanel;
    protected global::System.Web.UI.UpdatePanel FunctionUpdatePanel;
}
