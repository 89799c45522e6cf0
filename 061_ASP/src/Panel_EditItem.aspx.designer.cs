using System;
using System.Globalization;
using System.Web;
using System.Web.Configuration;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Panel_EditItem
{
    protected global::System.Web.UI.WebControls.DropDownList DropDownListSliderAlignment;

    protected global::usercontrols_config_configrowcontrol_ascx ConfigRow9;

    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderMinValue;

    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderMaxValue;

    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderStepVal;

    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderUnit;

    protected global::usercontrols_config_configrowcontrol_ascx ConfigRowSliderValue;

    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderOpaque;

    protected global::usercontrols_config_configrowcontrol_ascx ConfigRow10;

    protected global::usercontrols_config_configtabcontrol_ascx ConfigTabSlider;

    protected global::usercontrols_config_colorchoosercontrol_ascx Background;

    protected global::usercontrols_config_configrowcontrol_ascx ConfigRowColorBackground;

    protected global::usercontrols_config_colorchoosercontrol_ascx Foreground;

    private string SliderResource(string key)
    {
        return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
    }

    private Label CreateSliderLabel(string text)
    {
        Label label = new Label();
        label.TemplateControl = this;
        label.ApplyStyleSheetSkin(this);
        label.Text = text;
        return label;
    }

    private TextBox CreateSliderTextBox(string id, int width)
    {
        TextBox textBox = new TextBox();
        textBox.TemplateControl = this;
        textBox.ApplyStyleSheetSkin(this);
        textBox.ID = id;
        textBox.Width = Unit.Pixel(width);
        return textBox;
    }

    private TextBox CreateSliderValueTextBox(string id)
    {
        TextBox textBox = CreateSliderTextBox(id, 70);
        ((IAttributeAccessor)textBox).SetAttribute("style", "margin-bottom: 5px;");
        return textBox;
    }

    private static void AddIndentedControls(Control container, params Control[] controls)
    {
        IParserAccessor parser = container;
        foreach (Control control in controls)
        {
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(control);
        }
        parser.AddParsedSubObject(new LiteralControl("\r\n            "));
    }

    private usercontrols_config_configrowcontrol_ascx CreateConfigRow(string id, string titleKey, BuildTemplateMethod content)
    {
        usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
        row.Content = new CompiledTemplateBuilder(content);
        row.InitializeAsUserControl(Page);
        row.ID = id;
        row.Title = SliderResource(titleKey);
        return row;
    }

    private usercontrols_config_colorchoosercontrol_ascx CreateColorChooser(string id)
    {
        usercontrols_config_colorchoosercontrol_ascx chooser = new usercontrols_config_colorchoosercontrol_ascx();
        chooser.InitializeAsUserControl(Page);
        chooser.ColorName = "";
        chooser.ID = id;
        return chooser;
    }

    private DropDownList __BuildControlDropDownListSliderAlignment()
    {
        DropDownListSliderAlignment = new DropDownList();
        DropDownListSliderAlignment.TemplateControl = this;
        DropDownListSliderAlignment.ApplyStyleSheetSkin(this);
        DropDownListSliderAlignment.ID = "DropDownListSliderAlignment";
        DropDownListSliderAlignment.Width = Unit.Pixel(150);
        __BuildControl__control135(DropDownListSliderAlignment.Items);
        return DropDownListSliderAlignment;
    }

    private void BuildSliderAlignmentContent(Control container)
    {
        AddIndentedControls(container, __BuildControlDropDownListSliderAlignment());
    }

    private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow9()
    {
        ConfigRow9 = CreateConfigRow("ConfigRow9", "CONFIG_PANEL_ALLIGNMENT", BuildSliderAlignmentContent);
        return ConfigRow9;
    }

    private void BuildSliderValueContent(Control container)
    {
        TextBoxSliderMinValue = CreateSliderValueTextBox("TextBoxSliderMinValue");
        TextBoxSliderMaxValue = CreateSliderValueTextBox("TextBoxSliderMaxValue");
        TextBoxSliderStepVal = CreateSliderValueTextBox("TextBoxSliderStepVal");
        TextBoxSliderUnit = CreateSliderValueTextBox("TextBoxSliderUnit");

        AddIndentedControls(container,
            CreateSliderLabel(SliderResource("CONFIG_VALUE_MIN")),
            CreateSliderLabel(": "),
            TextBoxSliderMinValue,
            CreateSliderLabel(SliderResource("CONFIG_VALUE_MAX")),
            CreateSliderLabel(": "),
            TextBoxSliderMaxValue,
            CreateSliderLabel(SliderResource("CONFIG_VALUE_STEP")),
            CreateSliderLabel(": "),
            TextBoxSliderStepVal,
            new LiteralControl("<br/>"),
            CreateSliderLabel(SliderResource("CONFIG_VALUE_UNIT")),
            CreateSliderLabel(": "),
            TextBoxSliderUnit);
    }

    private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSliderValue()
    {
        ConfigRowSliderValue = CreateConfigRow("ConfigRowSliderValue", "VALUE", BuildSliderValueContent);
        return ConfigRowSliderValue;
    }

    private void BuildSliderTransparencyContent(Control container)
    {
        TextBoxSliderOpaque = CreateSliderTextBox("TextBoxSliderOpaque", 100);

        Label description = CreateSliderLabel(SliderResource("CONFIG_PANEL_TRANSPARENCY_DESC"));
        description.Font.Size = new FontUnit(new Unit(9d, UnitType.Point));

        AddIndentedControls(container,
            CreateSliderLabel(SliderResource("BACKGROUND")),
            CreateSliderLabel(": "),
            TextBoxSliderOpaque,
            description);
    }

    private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow10()
    {
        ConfigRow10 = CreateConfigRow("ConfigRow10", "TRANSPARENCY", BuildSliderTransparencyContent);
        ConfigRow10.Subtitle = "";
        return ConfigRow10;
    }

    private void BuildSliderTabContent(Control container)
    {
        IParserAccessor parser = container;
        parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        \r\n        "));
        parser.AddParsedSubObject(__BuildControlConfigRow7());
        parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        \r\n        "));
        parser.AddParsedSubObject(__BuildControlConfigRow9());
        parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        \r\n        "));
        parser.AddParsedSubObject(__BuildControlConfigRowSliderValue());
        parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        "));
        parser.AddParsedSubObject(__BuildControlConfigRow10());
        parser.AddParsedSubObject(new LiteralControl("\r\n\r\n    "));
    }

    private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabSlider()
    {
        ConfigTabSlider = new usercontrols_config_configtabcontrol_ascx();
        ConfigTabSlider.Content = new CompiledTemplateBuilder(BuildSliderTabContent);
        ConfigTabSlider.InitializeAsUserControl(Page);
        ConfigTabSlider.ID = "ConfigTabSlider";
        ConfigTabSlider.Tab = SliderResource("SLIDER");
        ConfigTabSlider.Title = SliderResource("CONFIG_PANEL_SLIDER_DESC");
        return ConfigTabSlider;
    }

    private usercontrols_config_colorchoosercontrol_ascx __BuildControlBackground()
    {
        Background = CreateColorChooser("Background");
        return Background;
    }

    private void BuildBackgroundColorContent(Control container)
    {
        AddIndentedControls(container, __BuildControlBackground());
    }

    private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowColorBackground()
    {
        ConfigRowColorBackground = CreateConfigRow("ConfigRowColorBackground", "BACKGROUND", BuildBackgroundColorContent);
        return ConfigRowColorBackground;
    }

    private usercontrols_config_colorchoosercontrol_ascx __BuildControlForeground()
    {
        Foreground = CreateColorChooser("Foreground");
        return Foreground;
    }

    private void __BuildControl__control154(Control container)
    {
        AddIndentedControls(container, __BuildControlForeground());
    }
}
