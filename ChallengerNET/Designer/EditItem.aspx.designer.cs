/// <summary>
/// The controls of ~/Panels/Computer/Panel/EditItem.aspx (061_ASP/src/EditItem.aspx.cs with the plainest markup in
/// Site/Panels/Computer/Panel/EditItem.aspx), whose designer file stands only in pieces (left out in the csproj).
/// </summary>
public partial class Panels_Computer_Panel_EditItem
{
    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }

    protected global::System.Web.UI.WebControls.Panel MainPanelElement;
    protected global::Panels_Computer_Panel_EditPanelTabCommonControl GeneralTab;
    protected global::UserControls_Config_ConfigTabControl ConfigTabLabel;
    protected global::UserControls_Config_ConfigTabControl ConfigTabButton;
    protected global::UserControls_Config_ConfigTabControl ConfigTabFrame;
    protected global::UserControls_Config_ConfigTabControl ConfigTabImage;
    protected global::UserControls_Config_ConfigTabControl ConfigTabVideo;
    protected global::UserControls_Config_ConfigTabControl ConfigTabKeypad;
    protected global::UserControls_Config_ConfigTabControl ConfigTabSlider;
    protected global::UserControls_Config_ConfigTabControl ConfigTabColor;
    protected global::UserControls_Config_ConfigTabControl ConfigTabPrg;
    protected global::UserControls_Config_ConfigRowControl ConfigRowButtonPrgOnClick;
    protected global::UserControls_Config_ConfigRowControl ConfigRowButtonPrgOnPress;
    protected global::UserControls_Config_ConfigRowControl ConfigRowKeyPadProgram;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorBackground;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorForeground;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorBlinkBG;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorBlinkFG;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorBGPressed;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorFGPressed;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorKeyPadCFG;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorKeyPadCBG;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorKeyPadOKFG;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorKeyPadOKBG;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorSliderValue;
    protected global::UserControls_Config_ColorChooserControl Background;
    protected global::UserControls_Config_ColorChooserControl Foreground;
    protected global::UserControls_Config_ColorChooserControl BlinkBG;
    protected global::UserControls_Config_ColorChooserControl BlinkFG;
    protected global::UserControls_Config_ColorChooserControl BGPressed;
    protected global::UserControls_Config_ColorChooserControl FGPressed;
    protected global::UserControls_Config_ColorChooserControl KeypadCFGPressed;
    protected global::UserControls_Config_ColorChooserControl KeypadCBGPressed;
    protected global::UserControls_Config_ColorChooserControl KeypadOKFGPressed;
    protected global::UserControls_Config_ColorChooserControl KeypadOKBGPressed;
    protected global::UserControls_Config_ColorChooserControl Slidervalue;
    protected global::UserControls_Config_BoolControl BoolFrameScrollable;
    protected global::UserControls_Config_BoolControl ButtonBlinkpBool;
    protected global::UserControls_Config_BoolControl ButtonControlLampBool;
    protected global::UserControls_Config_BoolControl ButtonPressedBool;
    protected global::UserControls_Button ButtonBlinkAssistantButton;
    protected global::UserControls_Button ButtonBoolPressed;
    protected global::UserControls_Button ButtonControlLampButton;
    protected global::UserControls_Button ButtonFrameScrollable;
    protected global::UserControls_Button ButtonIconChooserAssistant;
    protected global::UserControls_Button ButtonKeypadKeysAssistant;
    protected global::UserControls_Button ButtonPressedConnectWith;
    protected global::UserControls_Button ButtonSliderCurrentValue;
    protected global::UserControls_Config_PrgEditControl PrgText;
    protected global::UserControls_Config_PrgEditControl ButtonText;
    protected global::UserControls_Config_PrgEditControl ButtonLinkOnClickPrg;
    protected global::UserControls_Config_PrgEditControl ButtonCallOnClickPrg;
    protected global::UserControls_Config_PrgEditControl PrgEditURL;
    protected global::UserControls_Config_PrgEditControl ButtonPrgOnClick;
    protected global::UserControls_Config_PrgEditControl ButtonPrgOnPress;
    protected global::UserControls_Config_PrgEditControl ButtonPrgProgram;
    protected global::UserControls_Config_IconChooserControl ButtonIconChooser;
    protected global::UserControls_Config_IconChooserControl IconChooserControl;
    protected global::System.Web.UI.WebControls.TextBox FontSizeTextBox;
    protected global::System.Web.UI.WebControls.TextBox TransperencyTextbox;
    protected global::System.Web.UI.WebControls.TextBox ButtonSizeTextbox;
    protected global::System.Web.UI.WebControls.TextBox ButtonPressedTextBox;
    protected global::System.Web.UI.WebControls.TextBox ButtonControlLampTextBox;
    protected global::System.Web.UI.WebControls.TextBox ButtonBlinkTextBox;
    protected global::System.Web.UI.WebControls.TextBox ButtonIntervalTextBox;
    protected global::System.Web.UI.WebControls.TextBox ButtonOpacity;
    protected global::System.Web.UI.WebControls.TextBox TextBoxHTML;
    protected global::System.Web.UI.WebControls.TextBox TextBoxScroll;
    protected global::System.Web.UI.WebControls.TextBox TextBoxImageHouseBase;
    protected global::System.Web.UI.WebControls.TextBox TextBoxImageInternet;
    protected global::System.Web.UI.WebControls.TextBox TextBoxRefresh;
    protected global::System.Web.UI.WebControls.TextBox TextBoxKeypadKeys;
    protected global::System.Web.UI.WebControls.TextBox KeypadFontSizeTextbox;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderCurrentValue;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderMinValue;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderMaxValue;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderStepVal;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderUnit;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSliderOpaque;
    protected global::System.Web.UI.WebControls.DropDownList FontTypeDropDown;
    protected global::System.Web.UI.WebControls.DropDownList DropDownAllignment;
    protected global::System.Web.UI.WebControls.DropDownList ButtonFontDropdown;
    protected global::System.Web.UI.WebControls.DropDownList ButtonPressedDirectConnect;
    protected global::System.Web.UI.WebControls.DropDownList DropDownWho;
    protected global::System.Web.UI.WebControls.DropDownList DropDownWhat;
    protected global::System.Web.UI.WebControls.DropDownList DropDownListCameraImageSource;
    protected global::System.Web.UI.WebControls.DropDownList DropDownKeypadPasswordOrNormal;
    protected global::System.Web.UI.WebControls.DropDownList KeypadFontDropdown;
    protected global::System.Web.UI.WebControls.DropDownList DropDownListSliderAlignment;
    protected global::System.Web.UI.WebControls.CheckBox ButtonPressedInvertBackgroundCheckBox;
    protected global::System.Web.UI.WebControls.CheckBox ImageFromHB;
    protected global::System.Web.UI.WebControls.CheckBox ImageFromInternet;
    protected global::System.Web.UI.WebControls.CheckBox ImageFromIcon;
}
