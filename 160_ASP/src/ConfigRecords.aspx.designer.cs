public partial class Panels_Computer_Assistants_LogAndRecord_ConfigRecords : global::System.Web.SessionState.IRequiresSessionState {
    
    protected global::System.Web.UI.WebControls.PlaceHolder LogAndRecPlaceHolder;
    
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    
    protected global::System.Web.UI.WebControls.Label LabelError;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowName;
    
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    
    protected global::System.Web.UI.WebControls.TextBox TextBoxPath;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPath;
    
    protected global::ASP.usercontrols_button_ascx ButtonCreatenewInstance;
    
    protected global::ASP.usercontrols_config_configrowemptycontrol_ascx ConfigRowCreateInstance;
    
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabNew;
    
    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;
    
    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected new global::ASP.global_asax ApplicationInstance {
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
