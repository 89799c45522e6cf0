/// <summary>
/// The controls of ~/Panels/Computer/Assistants/InsertElement/OblerioPage.aspx (030_ASP/src/OblerioPage.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_OblerioPage
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldMap;
    protected global::UserControls_BootstrapButton ButtonBack;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageOblerioInterfaceList;
    protected global::System.Web.UI.WebControls.Literal TextOblerioFoundItems;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderOblerioControllers;
}
