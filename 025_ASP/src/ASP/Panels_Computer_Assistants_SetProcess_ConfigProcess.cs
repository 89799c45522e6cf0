#pragma warning disable 1591

// The code-behind's class stands in the global namespace, so its declarations do too.
    
    
    /// <summary>
    /// Panels_Computer_Assistants_SetProcess_ConfigProcess 的控件标签声明。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    public partial class Panels_Computer_Assistants_SetProcess_ConfigProcess {
        
        /// <summary>
        /// DescTextBox 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.TextBox DescTextBox;
        
        /// <summary>
        /// ConfigRowDescription 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
        
        /// <summary>
        /// ScanRateTextBox 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.TextBox ScanRateTextBox;
        
        /// <summary>
        /// ConfigRowScanRate 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowScanRate;
        
        /// <summary>
        /// DropDownFirstEntry 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.DropDownList DropDownFirstEntry;
        
        /// <summary>
        /// ConfigRowEntry 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowEntry;
        
        /// <summary>
        /// DropDownLastExit 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.DropDownList DropDownLastExit;
        
        /// <summary>
        /// ConfigRowExit 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowExit;
        
        /// <summary>
        /// ButtonDelete 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_button_ascx ButtonDelete;
        
        /// <summary>
        /// ConfigRowDelete 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDelete;
        
        /// <summary>
        /// ProcessTab 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configtabcontrol_ascx ProcessTab;
        
        /// <summary>
        /// ProcessStepPlaceholder 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.PlaceHolder ProcessStepPlaceholder;
        
        /// <summary>
        /// NewProcessStepTextBox 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.TextBox NewProcessStepTextBox;
        
        /// <summary>
        /// NewProcessStepAtEndCheckBox 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.CheckBox NewProcessStepAtEndCheckBox;
        
        /// <summary>
        /// NewPrevStepDropDown 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.DropDownList NewPrevStepDropDown;
        
        /// <summary>
        /// NewNextStepDropDown 标签。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::System.Web.UI.WebControls.DropDownList NewNextStepDropDown;
        
        /// <summary>
        /// ButtonNewProcessStep 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_button_ascx ButtonNewProcessStep;
        
        /// <summary>
        /// newEntryRow 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configrowcontrol_ascx newEntryRow;
        
        /// <summary>
        /// ConfigTabNewProcessStep 控件。
        /// </summary>
        /// <remarks>
        /// 自动生成的字段。
        /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
        /// </remarks>
        protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabNewProcessStep;
    }
