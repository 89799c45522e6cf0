/// <summary>
/// The controls 008_ASP/src/FoundDevice.ascx declares that its code-behind uses (no designer file
/// in the tree).
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_FoundDevice
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DeviceEntry;

    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAddDevice;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DeviceImage;

    protected global::System.Web.UI.WebControls.Label LabelDisplayTitle;

    protected global::System.Web.UI.WebControls.TextBox TextBoxDisplayName;

    protected global::System.Web.UI.WebControls.Label LabelDisplayDescription;

    protected global::System.Web.UI.WebControls.Label LabelDisplayInfo1;

    protected global::System.Web.UI.WebControls.Label LabelDisplayInfo2;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl HideDeviceFunction;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl UnhideDeviceFunction;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IdentifyDeviceFunction;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ButtonInsertElement;
}
