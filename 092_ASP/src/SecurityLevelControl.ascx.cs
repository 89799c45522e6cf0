/*
 * Shows ten buttons for security levels 0 to 9 and marks as pressed the one matching
 * UserRight.SecurityLevel. Page_Init gives each button a tooltip from its own resource string,
 * formatted with that level's description. UpdateButtons runs on every load and whenever UserRight
 * is assigned, so UserRight must be set before Page_Load runs. A click derives the level from the
 * button's position, writes it into UserRight and refreshes the pressed states.
 */
using Resources;
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;


public partial class UserControls_Config_SecurityLevelControl : System.Web.UI.UserControl
{
    private UserRight _userRight;

    /// <summary>
    /// Tooltips are rebuilt during Init on every request, before any load or click handling.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        ((UserControls_Button)ButtonLevel0).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_0_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(0));
        ((UserControls_Button)ButtonLevel1).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_1_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(1));
        ((UserControls_Button)ButtonLevel2).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_2_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(2));
        ((UserControls_Button)ButtonLevel3).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_3_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(3));
        ((UserControls_Button)ButtonLevel4).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_4_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(4));
        ((UserControls_Button)ButtonLevel5).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_5_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(5));
        ((UserControls_Button)ButtonLevel6).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_6_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(6));
        ((UserControls_Button)ButtonLevel7).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_7_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(7));
        ((UserControls_Button)ButtonLevel8).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_8_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(8));
        ((UserControls_Button)ButtonLevel9).Tooltip = String.Format(Resource.CONFIG_SECURITY_BUTTON_LEVEL_9_TOOLTIP, SecurityHelper.GetSecurityLevelDescription(9));
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateButtons();
    }

    /// <summary>
    /// Each button is pressed only when its level equals UserRight.SecurityLevel, so a level
    /// outside 0 to 9 leaves all ten unpressed; a null UserRight throws here.
    /// </summary>
    private void UpdateButtons()
    {
        ((UserControls_Button)ButtonLevel0).Pressed = (UserRight.SecurityLevel == 0);
        ((UserControls_Button)ButtonLevel1).Pressed = (UserRight.SecurityLevel == 1);
        ((UserControls_Button)ButtonLevel2).Pressed = (UserRight.SecurityLevel == 2);
        ((UserControls_Button)ButtonLevel3).Pressed = (UserRight.SecurityLevel == 3);
        ((UserControls_Button)ButtonLevel4).Pressed = (UserRight.SecurityLevel == 4);
        ((UserControls_Button)ButtonLevel5).Pressed = (UserRight.SecurityLevel == 5);
        ((UserControls_Button)ButtonLevel6).Pressed = (UserRight.SecurityLevel == 6);
        ((UserControls_Button)ButtonLevel7).Pressed = (UserRight.SecurityLevel == 7);
        ((UserControls_Button)ButtonLevel8).Pressed = (UserRight.SecurityLevel == 8);
        ((UserControls_Button)ButtonLevel9).Pressed = (UserRight.SecurityLevel == 9);
    }

    public UserRight UserRight
    {
        get { return _userRight; }
        set
        {
            // Refreshing right after assignment keeps the pressed states in step even when
            // UserRight is set after Page_Load.
            _userRight = value;
            UpdateButtons();
        }
    }

    protected void ButtonLevelClicked(object sender, EventArgs e)
    {
        // The sender is a control inside the button, so its Parent is the UserControls_Button
        // itself.
        UserControls_Button button = (UserControls_Button)((Control)sender).Parent;
        // The level is the button's index among its parent's controls divided by two, so the
        // markup must keep exactly one other control per button; index 6 or 7 gives level 3.
        ViewState["SecurityLevel"] = button.Parent.Controls.IndexOf(button) / 2;
        this.UserRight.SecurityLevel = (int)ViewState["SecurityLevel"];
        UpdateButtons();
    }
}
