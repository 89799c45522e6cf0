using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigRowControl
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
    /// Image-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Image Image;

    /// <summary>
    /// TitleLabel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label TitleLabel;

    /// <summary>
    /// SubtitleLabel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label SubtitleLabel;

    /// <summary>
    /// EditElement-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Panel EditElement;

    /// <summary>
    /// ContentPlaceHolder-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Panel ContentPlaceHolder;

    /// <summary>
    /// BreakLabel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label BreakLabel;
}
