//------------------------------------------------------------------------------
// <automatisch generiert>
//     Der Code wurde von einem Tool generiert.
//
//     Änderungen an dieser Datei können falsches Verhalten verursachen und gehen verloren, falls
//     der Code neu generiert wird.
// </automatisch generiert>
//------------------------------------------------------------------------------

public partial class Panels_Computer_Assistants_VideoCamera_CameraWindow {
    
    /// <summary>
    /// LiteralTitle-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern den Designer (Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx.designer.cs).
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal LiteralTitle;
    
    /// <summary>
    /// MainScriptManager-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern den Designer (Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx.designer.cs).
    /// </remarks>
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    
    /// <summary>
    /// CameraPicture-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern den Designer (Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx.designer.cs).
    /// </remarks>
    protected global::UserControls_CameraPicture CameraPicture;
    
    /// <summary>
    /// MainForm-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern den Designer (Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx.designer.cs).
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
}
