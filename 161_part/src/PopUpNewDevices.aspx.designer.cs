#pragma warning disable 1591

public partial class Panels_Computer_ZeroConfig_PopUpNewDevices
{
    protected global::System.Web.UI.WebControls.Label LabelTitle;

    protected global::ASP.usercontrols_button_ascx ButtonGotoBulkInsert;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivError;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMsg;

    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderNewDevices;

    protected global::ASP.usercontrols_zeroconfig_newnumbereddevicecontrol_ascx NewNumberedDevice;

    protected global::ASP.usercontrols_button_ascx ButtonClose;
}

#pragma warning restore 1591
