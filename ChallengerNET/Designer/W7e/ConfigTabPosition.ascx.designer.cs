// The controls of ~/UserControls/Config/ConfigTabPositionControl.ascx (178's generated class
// ASP/usercontrols_config_configtabpositioncontrol_ascx.cs builds them), whose designer file is missing.
public partial class UserControls_Config_ConfigTabPosition
{
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabPosition;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTop;
    protected global::System.Web.UI.WebControls.Label LabelPositions;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderBottom;
}
