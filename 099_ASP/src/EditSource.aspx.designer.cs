/// <summary>
/// Panels_Computer_Video_EditSource Klasse.
/// </summary>
public partial class Panels_Computer_Video_EditSource {
    
    /// <summary>
    /// boot-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlLink boot;
    
    /// <summary>
    /// fonts-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlLink fonts;
    
    /// <summary>
    /// icons-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlLink icons;
    
    /// <summary>
    /// altavioboot-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlLink altavioboot;
    
    /// <summary>
    /// altaviobootAdd-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlLink altaviobootAdd;
    
    /// <summary>
    /// MainScriptManager-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    
    /// <summary>
    /// TextBoxSourceName-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxSourceName;
    
    /// <summary>
    /// TextBoxDescription-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    
    /// <summary>
    /// tr_desc-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_desc;
    
    /// <summary>
    /// TextBoxSelectorText-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxSelectorText;
    
    /// <summary>
    /// CheckBoxSelectorPic-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxSelectorPic;
    
    /// <summary>
    /// CurrentSymbol-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.HiddenField CurrentSymbol;
    
    /// <summary>
    /// ButtonPrev-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonPrev;
    
    /// <summary>
    /// ImageSymbolPrev-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Image ImageSymbolPrev;
    
    /// <summary>
    /// ImageSymbol-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Image ImageSymbol;
    
    /// <summary>
    /// ImageSymbolNext-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Image ImageSymbolNext;
    
    /// <summary>
    /// ButtonNext-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonNext;
    
    /// <summary>
    /// tr_symbol-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_symbol;
    
    /// <summary>
    /// CheckBoxDisabled-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisabled;
    
    /// <summary>
    /// tr_deactivate-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_deactivate;
    
    /// <summary>
    /// TextBoxAllowedMMIs-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxAllowedMMIs;
    
    /// <summary>
    /// tr_allowed_mmis-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_allowed_mmis;
    
    /// <summary>
    /// TextBoxForbiddenMMIs-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxForbiddenMMIs;
    
    /// <summary>
    /// tr_forbidden_mmis-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_forbidden_mmis;
    
    /// <summary>
    /// TextBoxMixerMixers-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxMixerMixers;
    
    /// <summary>
    /// TextBoxMixerSwitch-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxMixerSwitch;
    
    /// <summary>
    /// ListBoxPanel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanel;
    
    /// <summary>
    /// ListBoxPanelPDA-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelPDA;
    
    /// <summary>
    /// TextBoxPanelP1-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP1;
    
    /// <summary>
    /// TextBoxPanelP2-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP2;
    
    /// <summary>
    /// TextBoxPanelP3-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP3;
    
    /// <summary>
    /// TextBoxPanelP4-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP4;
    
    /// <summary>
    /// TextBoxPanelP5-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP5;
    
    /// <summary>
    /// TextBoxPanelP6-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP6;
    
    /// <summary>
    /// TextBoxPanelP7-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP7;
    
    /// <summary>
    /// TextBoxPanelP8-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP8;
    
    /// <summary>
    /// TextBoxPanelP9-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelP9;
    
    /// <summary>
    /// tr_panel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_panel;
    
    /// <summary>
    /// Prg_Select-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_Select;
    
    /// <summary>
    /// ButtonAssistent-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonAssistent;
    
    /// <summary>
    /// tr_prg_select-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_prg_select;
    
    /// <summary>
    /// LiteralValidation-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal LiteralValidation;
    
    /// <summary>
    /// tr_validation-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_validation;
    
    /// <summary>
    /// ButtonBack-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonBack;
    
    /// <summary>
    /// ButtonSave-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonSave;
    
    /// <summary>
    /// content-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content;
    
    /// <summary>
    /// UpdatePanel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    
    /// <summary>
    /// Daten-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Zum Ändern verschieben Sie die Felddefinition aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlForm Daten;
}
