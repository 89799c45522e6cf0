using System;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;


/// <summary>
/// Panels_Computer_Assistants_IdentityManagement_ConfigAttributes
/// </summary>
public partial class Panels_Computer_Assistants_IdentityManagement_ConfigAttributes {
    
    /// <summary>
    /// ConfigTokenTab control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigTabControl ConfigTokenTab;
    
    /// <summary>
    /// CategoryPlaceHolder control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder CategoryPlaceHolder;
    
    /// <summary>
    /// ConfigrowNewEntry control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Config_ConfigRowControl ConfigrowNewEntry;
    
    /// <summary>
    /// TextBoxNewKey control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewKey;
    
    /// <summary>
    /// TextBoxNewValue control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewValue;
    
    /// <summary>
    /// NewEntry control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Button NewEntry;

    /// <summary>
    /// Builds the whole control tree in code: one tab whose content holds a category placeholder
    /// and a row for adding a new attribute.
    /// </summary>
    protected override void FrameworkInitialize() {
        base.FrameworkInitialize();

        ConfigTokenTab = (global::UserControls_Config_ConfigTabControl)LoadControl("~/UserControls/Config/ConfigTabControl.ascx");
        // IDs are fixed so that posted values and the button event map back to the same controls
        // on postback.
        ConfigTokenTab.ID = "ConfigTokenTab";
        ConfigTokenTab.Tab = GetResourceText("CONFIG_IDENTITY_ATTRIBUTES");
        ConfigTokenTab.Title = GetResourceText("CONFIG_IDENTITY_ATTRIBUTES_MANAGE");
        ConfigTokenTab.Content = new CompiledTemplateBuilder(BuildTabContent);
        Controls.Add(ConfigTokenTab);
    }

    /// <summary>
    /// Runs only when the tab control instantiates its Content template, so the fields assigned
    /// here and in the nested builders stay null until then; code touching CategoryPlaceHolder or
    /// the text boxes must run after the template has been built.
    /// </summary>
    private void BuildTabContent(Control container) {
        CategoryPlaceHolder = new PlaceHolder();
        CategoryPlaceHolder.ID = "CategoryPlaceHolder";
        container.Controls.Add(CategoryPlaceHolder);

        ConfigrowNewEntry = (global::UserControls_Config_ConfigRowControl)LoadControl("~/UserControls/Config/ConfigRowControl.ascx");
        ConfigrowNewEntry.ID = "ConfigrowNewEntry";
        ConfigrowNewEntry.Title = GetResourceText("BUTTON_NEW_ENTRY");
        ConfigrowNewEntry.Subtitle = GetResourceText("CONFIG_IDENTITY_ATTRIBUTES_NEW_DESC");
        ConfigrowNewEntry.Content = new CompiledTemplateBuilder(BuildNewEntryRowContent);
        container.Controls.Add(ConfigrowNewEntry);
    }

    private void BuildNewEntryRowContent(Control container) {
        var nameRow = (global::UserControls_Config_ConfigSubRowControl)LoadControl("~/UserControls/Config/ConfigSubRowControl.ascx");
        nameRow.Title = GetResourceText("CONFIG_IDENTITY_ATTRIBUTE_NAME");
        nameRow.Content = new CompiledTemplateBuilder(BuildNewKeyContent);
        container.Controls.Add(nameRow);

        var valueRow = (global::UserControls_Config_ConfigSubRowControl)LoadControl("~/UserControls/Config/ConfigSubRowControl.ascx");
        valueRow.Title = GetResourceText("CONFIG_IDENTITY_ATTRIBUTE_VALUE");
        valueRow.Content = new CompiledTemplateBuilder(BuildNewValueContent);
        container.Controls.Add(valueRow);
    }

    private void BuildNewKeyContent(Control container) {
        TextBoxNewKey = new TextBox();
        // The skin is applied before any property is set, so the ID and width assigned below win
        // over values from the theme.
        TextBoxNewKey.ApplyStyleSheetSkin(Page);
        TextBoxNewKey.ID = "TextBoxNewKey";
        TextBoxNewKey.Width = Unit.Pixel(250);
        container.Controls.Add(TextBoxNewKey);
    }

    private void BuildNewValueContent(Control container) {
        TextBoxNewValue = new TextBox();
        TextBoxNewValue.ApplyStyleSheetSkin(Page);
        TextBoxNewValue.ID = "TextBoxNewValue";
        // Width is set through the inline style attribute rather than the Width property used for
        // the key box, so a skin applied above cannot override it; both boxes still render 250
        // pixels wide.
        TextBoxNewValue.Attributes["style"] = "width: 250px;";
        container.Controls.Add(TextBoxNewValue);

        // The opening and closing div are separate literals around the button, so the button must
        // stay between these two Add calls or the markup will not nest.
        container.Controls.Add(new LiteralControl("<br/><div class=\"right-Button spaceTop\">"));

        NewEntry = (global::UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        NewEntry.ID = "NewEntry";
        NewEntry.Width = 100;
        NewEntry.Color = "Green";
        NewEntry.Text = GetResourceText("BUTTON_NEW_ENTRY");
        // The handler is attached while the control tree is built during FrameworkInitialize,
        // early enough for the postback event to be raised on the button.
        NewEntry.Click += new EventHandler(NewEntry_OnClick);
        container.Controls.Add(NewEntry);

        container.Controls.Add(new LiteralControl("</div>"));
    }

    private string GetResourceText(string key) {
        // A missing resource key yields null, which Convert.ToString turns into an empty string,
        // so labels render blank instead of throwing.
        return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
    }
}
