/// <summary>
/// The controls of ~/UserControls/Config/ConfigTabPositionControl.ascx (178's code-behind and generated class).
/// </summary>
public partial class UserControls_Config_ConfigTabPosition
{
    protected global::UserControls_Config_ConfigTabControl ConfigTabPosition;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTop;
    protected global::System.Web.UI.WebControls.Label LabelPositions;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderBottom;
}
