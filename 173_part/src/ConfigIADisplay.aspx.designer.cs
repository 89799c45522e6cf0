public partial class Panels_Computer_Assistants_IADisplays_ConfigIADisplay {
    
    protected global::ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
    
    protected global::ASP.usercontrols_config_configrowcustomparameterscontrol_ascx ConfigRowCustomParameters;
    
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabDisplay;
    
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderPanels;
    
    protected global::ASP.usercontrols_button_ascx ButtonCreateNewPanel;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAddPanel;
    
    protected global::System.Web.UI.WebControls.Button ButtonRefreshPanels;
    
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabPanels;
    
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderInputs;
    
    protected global::ASP.usercontrols_button_ascx ButtonCreateNewInput;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAddInput;
    
    protected global::System.Web.UI.WebControls.Button ButtonRefreshInputs;
    
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabInputs;
    
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderOutputs;
    
    protected global::ASP.usercontrols_button_ascx ButtonCreateNewOutput;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAddOutput;
    
    protected global::System.Web.UI.WebControls.Button ButtonRefreshOutputs;
    
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabOutputs;
    
    protected global::ASP.usercontrols_config_configrowcustomparameterscontrol_ascx ConfigRowCustomParametersScreenSaver;
    
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabScreenSaver;
    
    protected global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
    
    protected global::ASP.usercontrols_config_configtabprgcontrol_ascx ConfigTabPrg;
    
    protected global::ASP.usercontrols_config_configtabinterfacecontrol_ascx ConfigTabInterface;
    
    protected global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;
    
    protected global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    public new global::ASP.masterpages_config_master Master {
        get {
            return ((global::ASP.masterpages_config_master)(base.Master));
        }
    }
}
