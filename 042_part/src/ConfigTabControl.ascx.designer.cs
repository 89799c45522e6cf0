using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigTabControl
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
    /// TabLabel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label TabLabel;

    /// <summary>
    /// TitleLabel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label TitleLabel;

    /// <summary>
    /// ContentPlaceHolder-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder ContentPlaceHolder;

    /// <summary>
    /// AcceptButton-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei.
    /// </remarks>
    protected global::UserControls_Button AcceptButton;
}
