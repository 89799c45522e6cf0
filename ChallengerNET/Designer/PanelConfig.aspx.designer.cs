#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Assistants/PanelData/PanelConfig.aspx (053's PanelConfig.aspx.cs) that its
/// plainest markup (Site/Panels/Computer/Assistants/PanelData/PanelConfig.aspx) declares.
/// </summary>
public partial class Panels_Computer_Assistants_PanelData_PanelConfig
{
    protected global::System.Web.UI.HtmlControls.HtmlForm form;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.WebControls.HiddenField IsPdaMode;
    protected global::System.Web.UI.WebControls.Label Titel;
    protected global::System.Web.UI.WebControls.Label LabelFixedViewUrl;
    protected global::System.Web.UI.WebControls.Literal LiteralActUserLevel;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_choosepanel;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_description;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_language;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_scrolling;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_panel_grid;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_fixed_view;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_sidepanel;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_touchpanel;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_clock;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_media_entries;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_background;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_map;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_topo_zoom_mode;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_header;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_advanced;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_autoboot;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_features;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_links;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_security;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_voip;
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanel;
    protected global::System.Web.UI.WebControls.ListBox ListBoxLanguage;
    protected global::System.Web.UI.WebControls.ListBox ListBoxScrolling;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFixedView;
    protected global::System.Web.UI.WebControls.ListBox ListBoxSidePanel;
    protected global::System.Web.UI.WebControls.ListBox ListBoxClockDateFormat;
    protected global::System.Web.UI.WebControls.ListBox ListBoxClockTimeFormat;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTopoDisplayMode;
    protected global::System.Web.UI.WebControls.ListBox ListBoxZoomMode;
    protected global::System.Web.UI.WebControls.ListBox ListBoxAutoBoot;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeatureMap;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeatureAssitants;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeatureEnergy;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeaturePanels;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeatureMediaAudio;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeatureMediaVideo;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeatureInformation;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFeatureService;
    protected global::System.Web.UI.WebControls.ListBox ListBoxSecurityFromLevel;
    protected global::System.Web.UI.WebControls.ListBox ListBoxSecurityToLevel;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.WebControls.TextBox TextBoxScrollbarColor;
    protected global::System.Web.UI.WebControls.TextBox TextBoxScrollbuttonsScrolling;
    protected global::System.Web.UI.WebControls.TextBox TextBoxGridSizeMove;
    protected global::System.Web.UI.WebControls.TextBox TextBoxGridSizeResize;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSidePanelMinSize;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSidePanelMaxSize;
    protected global::System.Web.UI.WebControls.TextBox TextBoxMediaMaxEntries;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl1;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl2;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl3;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl4;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl5;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl6;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl7;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl8;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUrl9;
    protected global::System.Web.UI.WebControls.TextBox TextBoxAutoBootHour;
    protected global::System.Web.UI.WebControls.TextBox TextBoxAutoBootMaxMemo;
    protected global::System.Web.UI.WebControls.TextBox TextBoxAutoBootMaxCpu;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPhoneDomain;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPhoneNumber;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPhoneUser;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPhonePassword;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxIsSimpleTouchpanel;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxBackgroundHideGrid;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxFlipHorizontal;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxFlipVertical;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAutoBootSunday;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAutoBootMonday;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAutoBootTuesday;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAutoBootWednesday;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAutoBootThursday;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAutoBootFriday;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAutoBootSaturday;
    protected global::UserControls_Button ButtonSelectPanel;
    protected global::UserControls_Button ButtonDeletePanel;
    protected global::UserControls_Button ButtonReset;
    protected global::UserControls_Button ButtonSave;
}
