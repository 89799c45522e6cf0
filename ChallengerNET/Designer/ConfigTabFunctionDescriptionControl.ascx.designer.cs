/// <summary>
/// The controls of ~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx, as its generated class (178) builds them.
/// </summary>
public partial class UserControls_Config_ConfigTabFunctionDescriptionControl
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxDesc;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDesc;
    protected global::System.Web.UI.WebControls.Label Location;
    protected global::System.Web.UI.WebControls.Label number;
    protected global::System.Web.UI.WebControls.Label Description;
    protected global::System.Web.UI.WebControls.Label locationSmall;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Location_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Location_Desc;
    protected global::System.Web.UI.WebControls.Label Device;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Device_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Device_Desc;
    protected global::System.Web.UI.WebControls.Label Channel;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Ch_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Ch_Desc;
    protected global::System.Web.UI.WebControls.Label Switch;
    protected global::System.Web.UI.WebControls.Label number2;
    protected global::System.Web.UI.WebControls.Label description2;
    protected global::System.Web.UI.WebControls.Label location3;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Location_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Location_Desc;
    protected global::System.Web.UI.WebControls.Label device2;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Device_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Device_Desc;
    protected global::System.Web.UI.WebControls.Label channel2;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Ch_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Ch_Desc;
    protected global::System.Web.UI.WebControls.Label connection;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Pin;
    protected global::System.Web.UI.WebControls.Label FieldDevice;
    protected global::System.Web.UI.WebControls.Label number3;
    protected global::System.Web.UI.WebControls.Label description3;
    protected global::System.Web.UI.WebControls.Label location4;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Location_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Location_Desc;
    protected global::System.Web.UI.WebControls.Label device3;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Device_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Device_Desc;
    protected global::System.Web.UI.WebControls.Label channel3;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Ch_Num;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Ch_Desc;
    protected global::System.Web.UI.WebControls.Label connection2;
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Pin;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPosition;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabFunctionDesc;
}
