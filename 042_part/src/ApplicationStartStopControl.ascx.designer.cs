using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ApplicationStartStopControl
{
    /// <summary>
    /// Button1-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Button Button1;

    /// <summary>
    /// Literal1-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal Literal1;

    /// <summary>
    /// Button2-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Button Button2;

    /// <summary>
    /// Literal2-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal Literal2;
}
