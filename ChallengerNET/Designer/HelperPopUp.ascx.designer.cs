/// <summary>
/// The controls ~/Panels/Computer/FunctionWizards/HelperPopUp.ascx (036_part/src/HelperPopUp.ascx) declares, for its
/// code-behind, whose designer file is missing.
/// </summary>
public partial class Panels_Computer_FunctionWizards_HelperPopUp
{
    protected global::System.Web.UI.WebControls.Panel ContentBlocker;
    protected global::System.Web.UI.WebControls.Panel PopUpSimple;
    protected global::System.Web.UI.WebControls.HiddenField SelectedPage;
    protected global::System.Web.UI.WebControls.HiddenField SelectedVarName;
    protected global::System.Web.UI.WebControls.HiddenField SelectedLinkedValue;
    protected global::System.Web.UI.WebControls.HiddenField SelectedLinkedValue2;
    protected global::System.Web.UI.WebControls.HiddenField ReturnValue;
    protected global::System.Web.UI.WebControls.Label DescriptionLabel;
    protected global::System.Web.UI.WebControls.DropDownList PopUpDropDown;
}
