public partial class Panels_Computer_Assistants_Energy_EnergyMonitor {
    
    /// <summary>
    /// HiddenFieldCurrentDashboard control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldCurrentDashboard;
    
    /// <summary>
    /// HiddenFieldCurrentTimeSpan control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldCurrentTimeSpan;
    
    /// <summary>
    /// HiddenFieldBtnGroupAggregate0 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldBtnGroupAggregate0;
    
    /// <summary>
    /// HiddenFieldBtnGroupAggregate1 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldBtnGroupAggregate1;
    
    /// <summary>
    /// HiddenFieldBtnGroupAggregate2 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldBtnGroupAggregate2;
    
    /// <summary>
    /// HiddenFieldBtnGroupAggregate3 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldBtnGroupAggregate3;
    
    /// <summary>
    /// HiddenFieldOffset0 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldOffset0;
    
    /// <summary>
    /// HiddenFieldOffset1 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldOffset1;
    
    /// <summary>
    /// HiddenFieldOffset2 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldOffset2;
    
    /// <summary>
    /// HiddenFieldOffset3 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldOffset3;
    
    /// <summary>
    /// DivShowTitle control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShowTitle;
    
    /// <summary>
    /// PopUpNewDashboard control.
    /// </summary>
    protected global::ASP.panels_computer_popups_popuponetextbox_ascx PopUpNewDashboard;
    
    /// <summary>
    /// ButtonCreateNew control.
    /// </summary>
    protected global::ASP.usercontrols_button_ascx ButtonCreateNew;
    
    /// <summary>
    /// ButtonSave control.
    /// </summary>
    protected global::ASP.usercontrols_button_ascx ButtonSave;
    
    /// <summary>
    /// ListBoxDashboard control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ListBox ListBoxDashboard;
    
    /// <summary>
    /// ButtonRefresh control.
    /// </summary>
    protected global::ASP.usercontrols_button_ascx ButtonRefresh;
    
    /// <summary>
    /// ButtonDelete control.
    /// </summary>
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    
    /// <summary>
    /// TextBoxMeteoDate control.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxMeteoDate;
    
    /// <summary>
    /// TextBoxMeteoDateW3C control.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxMeteoDateW3C;
    
    /// <summary>
    /// ListBoxMeteo0 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ListBox ListBoxMeteo0;
    
    /// <summary>
    /// ListBoxMeteo1 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ListBox ListBoxMeteo1;
    
    /// <summary>
    /// ListBoxMeteo2 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ListBox ListBoxMeteo2;
    
    /// <summary>
    /// ListBoxMeteo3 control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ListBox ListBoxMeteo3;
}
