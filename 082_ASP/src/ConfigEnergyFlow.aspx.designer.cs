using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Energy_ConfigEnergyFlow
{
    /// <summary>
    /// Profile property.
    /// </summary>
    protected global::System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    /// <summary>
    /// Master property.
    /// </summary>
    public new global::ASP.masterpages_config_master Master
    {
        get
        {
            return ((global::ASP.masterpages_config_master)(base.Master));
        }
    }

    /// <summary>
    /// ConfigTabBuilding control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabBuilding;
}
