/// <summary>
/// The controls of ~/UserControls/Config/ImageSelectableGridControl.ascx (092's code-behind and generated class).
/// </summary>
public partial class UserControls_Config_ImageSelectableGridControl
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldSelection;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivContainer;
}
