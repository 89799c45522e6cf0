    public partial class Panels_Computer_Assistants_Sharing_SharingBoolControl {
        
        /// <summary>
        /// ApiImage control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl ApiImage;
        
        /// <summary>
        /// ApiNameLabel control.
        /// </summary>
        protected global::System.Web.UI.WebControls.Label ApiNameLabel;
        
        /// <summary>
        /// ApiInfo control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl ApiInfo;
        
        /// <summary>
        /// EntryApiAccessAllowed control.
        /// </summary>
        protected global::UserControls_Config_BoolControl EntryApiAccessAllowed;
        
        /// <summary>
        /// HiddenFieldApi control.
        /// </summary>
        protected global::System.Web.UI.WebControls.HiddenField HiddenFieldApi;
        
        /// <summary>
        /// HiddenFieldType control.
        /// </summary>
        protected global::System.Web.UI.WebControls.HiddenField HiddenFieldType;
        
        /// <summary>
        /// HiddenFieldName control.
        /// </summary>
        protected global::System.Web.UI.WebControls.HiddenField HiddenFieldName;
        
        /// <summary>
        /// HiddenFieldValue control.
        /// </summary>
        protected global::System.Web.UI.WebControls.HiddenField HiddenFieldValue;
        
        /// <summary>
        /// LinkButton control.
        /// </summary>
        protected global::UserControls_BootstrapButton LinkButton;
        
        /// <summary>
        /// LinkContainer control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl LinkContainer;
    }
