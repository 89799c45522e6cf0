using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigTabsControl
{
    /// <summary>
    /// Main-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Panel Main;

    /// <summary>
    /// FlagChoice-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.HiddenField FlagChoice;

    /// <summary>
    /// AcceptButton-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.LinkButton AcceptButton;

    /// <summary>
    /// StartButton-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.LinkButton StartButton;

    /// <summary>
    /// CancelButton-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.LinkButton CancelButton;
}
