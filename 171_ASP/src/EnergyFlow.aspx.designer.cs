//------------------------------------------------------------------------------
// <generierter Code>
//     Dieser Code wurde von einem Tool generiert.
//     Laufzeitversion:4.0.30319.42000
//
//     Änderungen an dieser Datei können falsches Verhalten verursachen und gehen verloren, wenn
//     der Code erneut generiert wird.
// </generierter Code>
//------------------------------------------------------------------------------

public partial class mobile_Assistants_EnergyFlow {
    
    /// <summary>
    /// LabelStandalone-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei mit fester Trennung.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label LabelStandalone;
    
    /// <summary>
    /// LabelEnergyBoughtUsed-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei mit fester Trennung.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label LabelEnergyBoughtUsed;
    
    /// <summary>
    /// LabelFinancial-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Codedatei mit fester Trennung.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label LabelFinancial;
}
