#pragma warning disable 1591

public partial class Panels_Computer_Assistants_IADisplays_ConfigIADisplay {
    
    /// <summary>
    /// ConfigTabCommon control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    
    /// <summary>
    /// ConfigRowCustomParameters control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParameters;
    
    /// <summary>
    /// ConfigTabDisplay control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabControl ConfigTabDisplay;
    
    /// <summary>
    /// PlaceHolderPanels control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderPanels;
    
    /// <summary>
    /// ButtonCreateNewPanel control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Button ButtonCreateNewPanel;
    
    /// <summary>
    /// ConfigRowAddPanel control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowAddPanel;
    
    /// <summary>
    /// ButtonRefreshPanels control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Button ButtonRefreshPanels;
    
    /// <summary>
    /// ConfigTabPanels control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabControl ConfigTabPanels;
    
    /// <summary>
    /// PlaceHolderInputs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderInputs;
    
    /// <summary>
    /// ButtonCreateNewInput control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Button ButtonCreateNewInput;
    
    /// <summary>
    /// ConfigRowAddInput control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowAddInput;
    
    /// <summary>
    /// ButtonRefreshInputs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Button ButtonRefreshInputs;
    
    /// <summary>
    /// ConfigTabInputs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabControl ConfigTabInputs;
    
    /// <summary>
    /// PlaceHolderOutputs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderOutputs;
    
    /// <summary>
    /// ButtonCreateNewOutput control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Button ButtonCreateNewOutput;
    
    /// <summary>
    /// ConfigRowAddOutput control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowAddOutput;
    
    /// <summary>
    /// ButtonRefreshOutputs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Button ButtonRefreshOutputs;
    
    /// <summary>
    /// ConfigTabOutputs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabControl ConfigTabOutputs;
    
    /// <summary>
    /// ConfigRowCustomParametersScreenSaver control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParametersScreenSaver;
    
    /// <summary>
    /// ConfigTabScreenSaver control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabControl ConfigTabScreenSaver;
    
    /// <summary>
    /// ConfigTabVisu control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    
    /// <summary>
    /// ConfigTabPrg control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    
    /// <summary>
    /// ConfigTabInterface control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    
    /// <summary>
    /// ConfigTabFunctionDesc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;
}
