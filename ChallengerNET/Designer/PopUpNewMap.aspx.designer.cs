#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Map/PopUpNewMap.aspx (180).
/// </summary>
public partial class Panels_Computer_Map_PopUpNewMap
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxMapName;
    protected global::System.Web.UI.WebControls.RequiredFieldValidator reqName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::ASP.usercontrols_button_ascx ButtonSave;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
}
