/// <summary>
/// The controls of ~/mobile/Assistants/MenuChooser.aspx (171's code-behind and markup).
/// </summary>
public partial class mobile_Assistants_MenuChooser
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl WeekLabel;
    protected global::System.Web.UI.WebControls.PlaceHolder recipyPlaceHolder;
    protected global::System.Web.UI.WebControls.CheckBox Spring;
    protected global::System.Web.UI.WebControls.CheckBox Sommer;
    protected global::System.Web.UI.WebControls.CheckBox Autumn;
    protected global::System.Web.UI.WebControls.CheckBox Winter;
    protected global::System.Web.UI.WebControls.DropDownList TypeDropdown;
    protected global::System.Web.UI.WebControls.TextBox TitleTextBox;
    protected global::UserControls_Button AddMenu;
}
