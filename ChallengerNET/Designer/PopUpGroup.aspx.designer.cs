#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Map/PopUpGroup.aspx (180's code-behind; plainest markup in Site/).
/// </summary>
public partial class Panels_Computer_Map_PopUpGroup
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxGroupName;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl UlContainer;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldData;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldTrash;
    protected global::ASP.usercontrols_button_ascx ButtonOk;
}
