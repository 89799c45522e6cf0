public partial class Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera
{

    /// <summary>
    /// ConfigRowLogRecVideo control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowLogRecVideo;

    /// <summary>
    /// PrgVideoOverlay control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_PrgEditControl PrgVideoOverlay;

    /// <summary>
    /// TextBoxVideoSendRecDefault control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxVideoSendRecDefault;

    /// <summary>
    /// ListBoxPhotoPicQuality control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPhotoPicQuality;

    /// <summary>
    /// ConfigRowPhotoPicQuality control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowPhotoPicQuality;

    /// <summary>
    /// ListBoxLogRecPhoto control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxLogRecPhoto;

    /// <summary>
    /// TextBoxLogRecPhotoColumm control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxLogRecPhotoColumm;

    /// <summary>
    /// ConfigRowLogRecPhoto control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigRowLogRecPhoto;

    /// <summary>
    /// PrgPhotoOverlay control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_PrgEditControl PrgPhotoOverlay;

    /// <summary>
    /// TextBoxPhotoSendRecDefault control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPhotoSendRecDefault;
}
