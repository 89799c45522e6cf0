// The controls of ~/Panels/Computer/Assistants/IdentityManagement/ConfigIdentity.aspx
// (135_timeswitch/src/panels/computer/assistants/timeswitch/ConfigIdentity.aspx): 135's designer file
// names them by generated classes that the site serves from markup; here by their code-behind classes.
public partial class Panels_Computer_Assistants_IdentityManagement_ConfigIdentity
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDescription;
    protected global::UserControls_Config_BoolControl EntryActive;
    protected global::UserControls_Config_ConfigRowControl ActiveRow;
    protected global::System.Web.UI.WebControls.DropDownList CategoryDropdown;
    protected global::UserControls_Button ConfigCategories;
    protected global::UserControls_Config_ConfigRowControl ConfigRowCategory;
    protected global::UserControls_Button ButtonDelteIdentity;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDeleteIdentity;
    protected global::UserControls_Config_ConfigTabControl EditIdentityTab;
    protected global::Panels_Computer_Assistants_TimeSwitch_WeekControl Week;
    protected global::UserControls_Config_ConfigRowControl ConfigRowWeekdays;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour0;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour1;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour2;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour3;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour4;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour5;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour6;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour7;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour8;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour9;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour10;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour11;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour12;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour13;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour14;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour15;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour16;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour17;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour18;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour19;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour20;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour21;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour22;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl hour23;
    protected global::System.Web.UI.WebControls.Panel TimeHolder;
    protected global::UserControls_Config_ConfigRowControl ConfigRowTime;
    protected global::UserControls_Config_ConfigTabControl ConfigTabTime;
    protected global::System.Web.UI.WebControls.PlaceHolder TokenPlaceholder;
    protected global::System.Web.UI.WebControls.TextBox NewTokenName;
    protected global::UserControls_Button ButtonNewToken;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowNewToken;
    protected global::UserControls_Config_ConfigRowControl ConfigRowToken;
    protected global::UserControls_Config_ConfigTabControl ConfigtabTokens;
    protected global::Panels_Computer_Assistants_IdentityManagement_ConfigAttributes AttributeTab;
}
