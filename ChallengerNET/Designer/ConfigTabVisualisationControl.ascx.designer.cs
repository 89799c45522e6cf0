/// <summary>
/// The controls of ~/UserControls/Config/ConfigTabVisualisationControl.ascx, as its generated class (178) builds them.
/// </summary>
public partial class UserControls_Config_ConfigTabVisualisation
{
    protected global::System.Web.UI.WebControls.ListBox ListBoxSmartIcon;
    protected global::ASP.usercontrols_map_mapcontrol_ascx MapControl;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivSmartIcon;
    protected global::ASP.usercontrols_iconselecter_ascx NewIconChooserTmi;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divNewIconSelecter;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivSmartIconInfo;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderIconChooser;
    protected global::System.Web.UI.UpdatePanel UpdatePanelSmartIcon;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSmartIcon;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPosX;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowPosX;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPosY;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowPosY;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntPosI;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigSpanSimpleOnly;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowPosI;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPosition;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPosG;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowPosG;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntPosGx;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntPosGy;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowPosGxy;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowGroup;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntegerWidth;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowWidth;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSize;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolShowInScenes;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowShowInScenes;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolShowInGroups;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowShowInGroups;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolShowInAttendSim;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowShowInAttendSim;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowHide;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolShowOnPda;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowShowOnPda;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPDA;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgEditSingleClick;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSingleClick;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolSingleClickUseDefault;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowSingleClickDefault;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSingleClickStandard;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgEditLockSmartIcon;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLockSmartIcon;
    protected global::ASP.usercontrols_iconselecterpopup_ascx iconPopUp;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabVisualisation;
}
