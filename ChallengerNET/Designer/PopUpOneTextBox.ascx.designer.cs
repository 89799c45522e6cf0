/// <summary>
/// The controls of ~/Panels/Computer/PopUps/PopUpOneTextBox.ascx (075_part/src/PopUpOneTextBox.ascx)
/// that its code-behind uses.
/// </summary>
public partial class Panels_Computer_PopUps_PopUpOneTextBox
{
    protected global::System.Web.UI.WebControls.Panel ContentBlocker;
    protected global::System.Web.UI.WebControls.Panel PopUpSimple;
    protected global::System.Web.UI.WebControls.Label PopUpTitle;
    protected global::System.Web.UI.WebControls.Label DescriptionLabel;
    protected global::System.Web.UI.WebControls.TextBox InputTextbox;
    protected global::ASP.usercontrols_button_ascx SaveClicked;
    protected global::ASP.usercontrols_button_ascx DiscardClicked;
}
