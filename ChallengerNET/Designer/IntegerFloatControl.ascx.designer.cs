/// <summary>
/// The controls of ~/UserControls/Config/IntegerControl.ascx (092_ASP/src/IntegerControl.ascx).
/// </summary>
public partial class UserControls_Config_IntegerControl
{
    protected global::System.Web.UI.WebControls.TextBox TextBox;
    protected global::System.Web.UI.WebControls.Label LabelUnit;
}

/// <summary>
/// The controls of ~/UserControls/Config/FloatControl.ascx (092_ASP/src/FloatControl.ascx).
/// </summary>
public partial class UserControls_Config_FloatControl
{
    protected global::System.Web.UI.WebControls.TextBox TextBox;
    protected global::System.Web.UI.WebControls.Label LabelUnit;
}
