/// <summary>
/// The controls of ~/Panels/Computer/Assistants/ImportExport/ImportExport.aspx (plainest markup in
/// Site/; the names are 144's declarations of the same page).
/// </summary>
public partial class Panels_Computer_Assistants_ImportExport_ImportExport
{
    protected global::System.Web.UI.WebControls.ListBox ListBoxFunctions;
    protected global::System.Web.UI.WebControls.ListBox ListBoxCategory;
    protected global::System.Web.UI.WebControls.ListBox ListBoxDevice;
    protected global::System.Web.UI.WebControls.FileUpload FileUpload;
    protected global::ASP.usercontrols_button_ascx ButtonNext;
}
