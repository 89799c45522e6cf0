/// <summary>
/// The controls of ~/Panels/Computer/Media/Config/PopUpNewMediaTube.aspx (167's markup).
/// </summary>
public partial class Panels_Computer_Media_Config_PopUpNewMediaTube
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.RequiredFieldValidator reqName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.WebControls.ListBox ListBoxType;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::ASP.usercontrols_button_ascx ButtonSave;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
}
