#pragma warning disable 1591

public partial class Panels_Computer_Assistants_SetRCUSender_ConfigRCUSender {
    /// <summary>
    /// ConfigTabCommon control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;

    /// <summary>
    /// IntegerMaxProtocolsPerSecond control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_IntegerControl IntegerMaxProtocolsPerSecond;

    /// <summary>
    /// ConfigRowMaxProtocolsPerSecond control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowMaxProtocolsPerSecond;

    /// <summary>
    /// ListBoxCommands control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxCommands;

    /// <summary>
    /// ButtonExecuteCommand control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Button ButtonExecuteCommand;

    /// <summary>
    /// UpdatePanelCommands control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanelCommands;

    /// <summary>
    /// ConfigRowCommands control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowCommands;

    /// <summary>
    /// ConfigTabRCUSender control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabControl ConfigTabRCUSender;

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

    /// <summary>
    /// Master property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    public new global::ASP.masterpages_config_master Master {
        get {
            return ((global::ASP.masterpages_config_master)(base.Master));
        }
    }
}
