using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Button
{
    /// <summary>
    /// DivButton-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButton;

    /// <summary>
    /// StyleBar-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl StyleBar;

    /// <summary>
    /// Literal1-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal Literal1;
}
