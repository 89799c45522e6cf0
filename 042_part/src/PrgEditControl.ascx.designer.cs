using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_PrgEditControl
{
    /// <summary>
    /// Table-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Table Table;

    /// <summary>
    /// TextBoxPrg-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPrg;

    /// <summary>
    /// ButtonSave-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::UserControls_Button ButtonSave;

    /// <summary>
    /// ButtonStart-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::UserControls_Button ButtonStart;
}
