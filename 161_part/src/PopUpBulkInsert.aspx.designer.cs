#pragma warning disable 1591

public partial class Panels_Computer_ZeroConfig_PopUpBulkInsert
{
    protected global::System.Web.UI.WebControls.Label LabelTitle;

    protected global::System.Web.UI.WebControls.Label NewMapMessage;

    protected global::ASP.usercontrols_button_ascx ButtonGotoSingleInsert;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivError;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMsg;

    protected global::System.Web.UI.WebControls.CheckBox SelectAllCheckBox;

    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderNewDevices;

    protected global::System.Web.UI.UpdatePanel UpdatePanel1;

    protected global::System.Web.UI.UpdatePanel BulkUpdatePanel;

    protected global::ASP.usercontrols_button_ascx ButtonBack;

    protected global::ASP.usercontrols_button_ascx ButtonInsertAll;
}

#pragma warning restore 1591
