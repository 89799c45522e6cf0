/// <summary>
/// The controls of ~/Panels/Computer/ZeroConfig/PopUpSingleInsert.aspx (161_part/src/PopUpSingleInsert.aspx)
/// and its master page, which the markup names by MasterType.
/// </summary>
public partial class Panels_Computer_ZeroConfig_PopUpSingleInsert
{
    protected global::System.Web.UI.WebControls.Label LabelTitle;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivError;
    protected global::System.Web.UI.WebControls.Image ImageController;
    protected global::System.Web.UI.WebControls.Label LabelDevice;
    protected global::System.Web.UI.WebControls.Label LabelAddress;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDesc;
    protected global::System.Web.UI.WebControls.ListBox ListBoxMaps;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivNewMap;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewMap;
    protected global::ASP.usercontrols_button_ascx ButtonBack;
    protected global::ASP.usercontrols_button_ascx ButtonInsert;

    public new global::MasterPages_PopUpMain Master
    {
        get { return (global::MasterPages_PopUpMain)base.Master; }
    }
}
