#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Assistants_InsertElement_CelloCard control.
/// </summary>
///<remarks>
/// Automatically generated class.
///</remarks>
public partial class Panels_Computer_Assistants_InsertElement_CelloCard {
    
    /// <summary>
    /// ButtonRunPage control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonRunPage;
    
    /// <summary>
    /// CardCello control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl CardCello;
}
#pragma warning restore 1591
