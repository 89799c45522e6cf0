/*
 * Code-behind for a page of check boxes that grant actions to four user levels (Special, Power,
 * Normal, Guest), holding the handlers of eleven reset buttons, one for each group of rights.
 * Every handler works in two clicks, keyed on its button's caption. A click while the caption
 * differs from the localized ResetButton text only shows a confirmation and changes the caption to
 * that text. The next click finds the captions equal, sets every box of the group from
 * DefaultUserRights.Equal for its level and action, clears any extra category-style box, and shows
 * the default-values message. The handlers share no state with each other; each reads and writes
 * only its own button and boxes, plus the shared message placeholder and language object.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

using SecurityLib;

public partial class Panels_Computer_Assistants_Security_ConfigUserLevels : YumaPage
{
    /// <summary>
    /// Resets the user-management group: 32 check boxes (eight actions times four levels) plus
    /// CheckBoxKeysReset. The first click only asks for confirmation and arms the button. A click
    /// on an armed button overwrites the boxes with defaults. Only control state on the page
    /// changes here. Nothing in this method stores the resulting rights, so whatever saves the
    /// page's boxes must still run afterwards for a reset to last.
    /// </summary>
    protected void ButtonGeneralResetClicked(object sender, EventArgs e)
    {
        // Plain string equality against the current language's ResetButton text. A button showing
        // any other caption never applies defaults on that click. If ApplicationLanguage returns a
        // different ResetButton string between the two clicks, for example after a language
        // switch, the comparison fails and the confirmation branch runs again instead.
        if (ButtonGeneralReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // Each box takes the bool that DefaultUserRights.Equal returns for its level and
            // action. For example, if Equal(UserLevel.Guest, UserAction.UserCreate) returns false,
            // the Guest box of this row ends unchecked whatever the user had ticked. The box
            // prefix here is Users while the action is UserCreate, so pair boxes with actions by
            // this code, not by name.
            CheckBoxUsersSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserCreate);
            CheckBoxUsersPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserCreate);
            CheckBoxUsersNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserCreate);
            CheckBoxUsersGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserCreate);

            // Same level order (Special, Power, Normal, Guest) for the properties action. Each
            // assignment stands alone and reads no other box, so the order of rows has no effect
            // on the final state.
            CheckBoxUserPropertiesSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserProperties);
            CheckBoxUserPropertiesPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserProperties);
            CheckBoxUserPropertiesNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserProperties);
            CheckBoxUserPropertiesGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserProperties);

            // The delete row: four independent calls, one per level, each fully replacing that
            // box's Checked value.
            CheckBoxUserDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserDelete);
            CheckBoxUserDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserDelete);
            CheckBoxUserDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserDelete);
            CheckBoxUserDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserDelete);

            // Groups row. A new level or action added to the page needs its own line in this
            // branch, or its box keeps whatever state it had before the reset.
            CheckBoxUserGroupsSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserGroups);
            CheckBoxUserGroupsPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserGroups);
            CheckBoxUserGroupsNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserGroups);
            CheckBoxUserGroupsGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserGroups);

            CheckBoxUserFileInfoSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserFileInfo);
            CheckBoxUserFileInfoPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserFileInfo);
            CheckBoxUserFileInfoNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserFileInfo);
            CheckBoxUserFileInfoGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserFileInfo);

            // Three message-related actions follow: UserMessage, UserMessageShow and
            // UserMessageManage. Each is looked up separately, so defaults may grant one without
            // the others.
            CheckBoxUserMessageSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserMessage);
            CheckBoxUserMessagePower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserMessage);
            CheckBoxUserMessageNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserMessage);
            CheckBoxUserMessageGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserMessage);

            CheckBoxUserMessageShowSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserMessageShow);
            CheckBoxUserMessageShowPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserMessageShow);
            CheckBoxUserMessageShowNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserMessageShow);
            CheckBoxUserMessageShowGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserMessageShow);

            CheckBoxUserMessageManageSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.UserMessageManage);
            CheckBoxUserMessageManagePower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.UserMessageManage);
            CheckBoxUserMessageManageNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.UserMessageManage);
            CheckBoxUserMessageManageGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.UserMessageManage);

            // CheckBoxKeysReset is not driven by DefaultUserRights. It is always cleared, so a
            // confirmed reset never leaves it ticked, whatever its earlier state.
            CheckBoxKeysReset.Checked = false;

            // Runs only after every box is set. It passes the placeholder's ID string rather than
            // the control, the language object, the DefaultValues text, and an empty fourth
            // argument. Nothing in this branch changes ButtonGeneralReset.Text back.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // First step of the two-click reset. It asks for confirmation using the ResetMessage
            // text, with null as the third argument, and leaves every check box as it is.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Changing the caption is what arms the reset: the next click finds it equal to
            // ResetButton and takes the first branch. The button has to keep this caption into the
            // next postback for the second click to apply the defaults.
            ButtonGeneralReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the maps group: eight map actions across four levels, giving 32 boxes, plus
    /// CheckBoxMapsCategory. It follows the same caption-keyed two-click pattern as the other reset
    /// handlers on this page.
    /// </summary>
    protected void ButtonMapsResetClicked(object sender, EventArgs e)
    {
        // Compares this group's own button, so arming one group's reset does not arm any other
        // group's button.
        if (ButtonMapsReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // For example, with MapsShow granted by default to Special, Power and Normal but not
            // Guest, this row ends as three ticks and one empty box. The exact pattern comes only
            // from DefaultUserRights.Equal.
            CheckBoxMapsShowSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsShow);
            CheckBoxMapsShowPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsShow);
            CheckBoxMapsShowNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsShow);
            CheckBoxMapsShowGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsShow);

            // The edit row; from here on, each map action gets the same four calls in the fixed
            // level order.
            CheckBoxMapsEditSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsEdit);
            CheckBoxMapsEditPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsEdit);
            CheckBoxMapsEditNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsEdit);
            CheckBoxMapsEditGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsEdit);

            // The add actions (point, line, rectangle, ellipse, text) each have their own row, so
            // defaults can allow some shapes to a level and not others.
            CheckBoxMapsAddPointSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsAddPoint);
            CheckBoxMapsAddPointPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsAddPoint);
            CheckBoxMapsAddPointNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsAddPoint);
            CheckBoxMapsAddPointGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsAddPoint);

            CheckBoxMapsAddLineSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsAddLine);
            CheckBoxMapsAddLinePower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsAddLine);
            CheckBoxMapsAddLineNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsAddLine);
            CheckBoxMapsAddLineGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsAddLine);

            CheckBoxMapsAddRectangleSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsAddRectangle);
            CheckBoxMapsAddRectanglePower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsAddRectangle);
            CheckBoxMapsAddRectangleNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsAddRectangle);
            CheckBoxMapsAddRectangleGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsAddRectangle);

            CheckBoxMapsAddEllipseSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsAddEllipse);
            CheckBoxMapsAddEllipsePower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsAddEllipse);
            CheckBoxMapsAddEllipseNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsAddEllipse);
            CheckBoxMapsAddEllipseGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsAddEllipse);

            CheckBoxMapsAddTextSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsAddText);
            CheckBoxMapsAddTextPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsAddText);
            CheckBoxMapsAddTextNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsAddText);
            CheckBoxMapsAddTextGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsAddText);

            // The boxes named MapsAddRemove are filled from the MapsRemove action, not from an add
            // action. Their names and their action differ, so a maintainer matching boxes to
            // rights must go by this mapping.
            CheckBoxMapsAddRemoveSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsRemove);
            CheckBoxMapsAddRemovePower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsRemove);
            CheckBoxMapsAddRemoveNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsRemove);
            CheckBoxMapsAddRemoveGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsRemove);

            // Colours row, the last map action reset here.
            CheckBoxMapsColorsSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, DefaultUserRights.UserAction.MapsColors);
            CheckBoxMapsColorsPower.Checked = DefaultUserRights.Equal(UserLevel.Power, DefaultUserRights.UserAction.MapsColors);
            CheckBoxMapsColorsNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal, DefaultUserRights.UserAction.MapsColors);
            CheckBoxMapsColorsGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest, DefaultUserRights.UserAction.MapsColors);

            // The category box is cleared unconditionally, not looked up in DefaultUserRights, so
            // its default after a reset is always unchecked.
            CheckBoxMapsCategory.Checked = false;

            // Confirms the reset with the DefaultValues text. It is reached only on the armed
            // click, after all 32 map boxes and the category box are set.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Unarmed click: it only shows the ResetMessage confirmation, and the boxes keep the
            // user's edits.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the maps reset for the next click by making the caption match ResetButton.
            ButtonMapsReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the assistants group: five security-assistant actions across four levels, giving 20
    /// boxes, plus a category box and a fixed choice in RadioAssistantPassword. This is the only
    /// handler here that also changes a selection list.
    /// </summary>
    protected void ButtonAssistantsResetClicked(object sender, EventArgs e)
    {
        // The assistants branch is chosen only when this button's caption already equals the
        // localized ResetButton text.
        if (ButtonAssistantsReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // The call is split over two lines only because of its length. The result for the
            // Special level and the create action becomes the box state directly.
            CheckBoxSecurityAssistantCreateSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.SecurityAssistantCreate);
            CheckBoxSecurityAssistantCreatePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.SecurityAssistantCreate);
            CheckBoxSecurityAssistantCreateNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.SecurityAssistantCreate);
            CheckBoxSecurityAssistantCreateGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.SecurityAssistantCreate);

            // Remove row, with the same four levels in the same order.
            CheckBoxSecurityAssistantRemoveSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.SecurityAssistantRemove);
            CheckBoxSecurityAssistantRemovePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.SecurityAssistantRemove);
            CheckBoxSecurityAssistantRemoveNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.SecurityAssistantRemove);
            CheckBoxSecurityAssistantRemoveGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.SecurityAssistantRemove);

            // The box named SecurityAssistantSpecialSpecial is the Special-level box of the
            // SecurityAssistantSpecial action. The doubled word comes from the action name
            // followed by the level suffix.
            CheckBoxSecurityAssistantSpecialSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.SecurityAssistantSpecial);
            CheckBoxSecurityAssistantSpecialPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.SecurityAssistantSpecial);
            CheckBoxSecurityAssistantSpecialNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.SecurityAssistantSpecial);
            CheckBoxSecurityAssistantSpecialGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.SecurityAssistantSpecial);

            // User-manage row for the assistants, looked up independently of every other action.
            CheckBoxSecurityAssistantUserManageSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.SecurityAssistantUserManage);
            CheckBoxSecurityAssistantUserManagePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.SecurityAssistantUserManage);
            CheckBoxSecurityAssistantUserManageNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.SecurityAssistantUserManage);
            CheckBoxSecurityAssistantUserManageGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.SecurityAssistantUserManage);

            // Message row, the last assistant action; the category box and the radio list follow.
            CheckBoxSecurityAssistantMessageSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.SecurityAssistantMessage);
            CheckBoxSecurityAssistantMessagePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.SecurityAssistantMessage);
            CheckBoxSecurityAssistantMessageNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.SecurityAssistantMessage);
            CheckBoxSecurityAssistantMessageGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.SecurityAssistantMessage);
            // Cleared without consulting defaults, as in the other groups.
            CheckBoxAssistantsCategory.Checked = false;
            // Index 2 selects the third item, since indexes start at zero. It is a fixed position,
            // so reordering the list's items changes which option a reset picks. A list with fewer
            // than three items would throw ArgumentOutOfRangeException on this assignment.
            RadioAssistantPassword.SelectedIndex = 2;

            // Reports the defaults only after both the boxes and the radio selection are set.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Confirmation only; neither the boxes nor RadioAssistantPassword change on this
            // click.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms ButtonAssistantsReset for the next click.
            ButtonAssistantsReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the panel group: two actions (PanelUserToggle, PanelProtocolOpen) across four levels,
    /// giving eight boxes, plus CheckBoxPanelCategory. It is the same two-click scheme on a smaller
    /// set.
    /// </summary>
    protected void ButtonPanelResetClicked(object sender, EventArgs e)
    {
        // With the caption equal to ResetButton, the defaults are applied at once; any other
        // caption leads to the confirmation branch.
        if (ButtonPanelReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // For example, if Equal returns true for Special and Power and false for Normal and
            // Guest, the user-toggle row ends as two ticks followed by two empty boxes.
            CheckBoxPanelUserToggleSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.PanelUserToggle);
            CheckBoxPanelUserTogglePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.PanelUserToggle);
            CheckBoxPanelUserToggleNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.PanelUserToggle);
            CheckBoxPanelUserToggleGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.PanelUserToggle);

            // Protocol-open row, set the same way.
            CheckBoxPanelProtocolOpenSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.PanelProtocolOpen);
            CheckBoxPanelProtocolOpenPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.PanelProtocolOpen);
            CheckBoxPanelProtocolOpenNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.PanelProtocolOpen);
            CheckBoxPanelProtocolOpenGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.PanelProtocolOpen);
            // The panel category box is always cleared on a confirmed reset.
            CheckBoxPanelCategory.Checked = false;

            // Message step for the panel group, after its eight boxes and the category box are
            // set.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Shows the ResetMessage confirmation for the panel group without touching its boxes.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the panel reset for the next click.
            ButtonPanelReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }
     
    /// <summary>
    /// Resets the audio media group: five actions (record, open, play, delete, edit) across four
    /// levels, giving 20 boxes, plus CheckBoxMediaAudioCategory. It uses the same
    /// confirm-then-apply pattern, keyed on ButtonMediaAudioReset's caption.
    /// </summary>
    protected void ButtonMediaAudioResetClicked(object sender, EventArgs e)
    {
        // Only this button's caption is tested, so the video group's reset is unaffected by arming
        // this one.
        if (ButtonMediaAudioReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // Record row. Each level's box is taken straight from DefaultUserRights, with no
            // dependence on the play or open rows.
            CheckBoxMediaAudioRecordSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaAudioRecord);
            CheckBoxMediaAudioRecordPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaAudioRecord);
            CheckBoxMediaAudioRecordNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaAudioRecord);
            CheckBoxMediaAudioRecordGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaAudioRecord);

            // Open row. Defaults may give open without play, or the reverse; nothing here ties
            // them together.
            CheckBoxMediaAudioOpenSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaAudioOpen);
            CheckBoxMediaAudioOpenPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaAudioOpen);
            CheckBoxMediaAudioOpenNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaAudioOpen);
            CheckBoxMediaAudioOpenGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaAudioOpen);

            // Play row, set the same way.
            CheckBoxMediaAudioPlaySpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaAudioPlay);
            CheckBoxMediaAudioPlayPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaAudioPlay);
            CheckBoxMediaAudioPlayNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaAudioPlay);
            CheckBoxMediaAudioPlayGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaAudioPlay);

            // Delete row for audio.
            CheckBoxMediaAudioDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaAudioDelete);
            CheckBoxMediaAudioDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaAudioDelete);
            CheckBoxMediaAudioDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaAudioDelete);
            CheckBoxMediaAudioDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaAudioDelete);

            // Edit row, the last audio action before the category box.
            CheckBoxMediaAudioEditSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaAudioEdit);
            CheckBoxMediaAudioEditPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaAudioEdit);
            CheckBoxMediaAudioEditNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaAudioEdit);
            CheckBoxMediaAudioEditGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaAudioEdit);

            // The audio category box is cleared, not looked up.
            CheckBoxMediaAudioCategory.Checked = false;

            // Reports that the defaults were applied to the audio group.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // First click on the audio reset: confirmation only.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the audio reset button.
            ButtonMediaAudioReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the video media group, which mirrors the audio handler action for action: record,
    /// open, play, delete and edit across four levels, giving 20 boxes, plus
    /// CheckBoxMediaVideoCategory.
    /// </summary>
    protected void ButtonMediaVideoResetClicked(object sender, EventArgs e)
    {
        // The armed test works the same as in the other handlers, but on ButtonMediaVideoReset.
        if (ButtonMediaVideoReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // The rows use the MediaVideo actions, not the MediaAudio ones, so a change to one
            // media group's rights does not carry over to the other.
            CheckBoxMediaVideoRecordSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaVideoRecord);
            CheckBoxMediaVideoRecordPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaVideoRecord);
            CheckBoxMediaVideoRecordNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaVideoRecord);
            CheckBoxMediaVideoRecordGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaVideoRecord);

            // Open row for video.
            CheckBoxMediaVideoOpenSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaVideoOpen);
            CheckBoxMediaVideoOpenPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaVideoOpen);
            CheckBoxMediaVideoOpenNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaVideoOpen);
            CheckBoxMediaVideoOpenGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaVideoOpen);

            // Play row for video.
            CheckBoxMediaVideoPlaySpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaVideoPlay);
            CheckBoxMediaVideoPlayPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaVideoPlay);
            CheckBoxMediaVideoPlayNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaVideoPlay);
            CheckBoxMediaVideoPlayGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaVideoPlay);

            // Delete row for video.
            CheckBoxMediaVideoDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaVideoDelete);
            CheckBoxMediaVideoDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaVideoDelete);
            CheckBoxMediaVideoDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaVideoDelete);
            CheckBoxMediaVideoDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaVideoDelete);

            // Edit row for video.
            CheckBoxMediaVideoEditSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.MediaVideoEdit);
            CheckBoxMediaVideoEditPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.MediaVideoEdit);
            CheckBoxMediaVideoEditNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.MediaVideoEdit);
            CheckBoxMediaVideoEditGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.MediaVideoEdit);

            // Cleared unconditionally, like the audio category box.
            CheckBoxMediaVideoCategory.Checked = false;

            // Message after the video boxes are set.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Confirmation step for the video group.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the video reset.
            ButtonMediaVideoReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the info-panel group, the largest here: twelve actions across four levels, giving 48
    /// boxes, plus CheckBoxInfoPanelCategory. Each viewing action is generally followed by its own
    /// delete action, and every action gets its own lookup.
    /// </summary>
    protected void ButtonInfoPanelResetClicked(object sender, EventArgs e)
    {
        // Applies the defaults only on an armed click; otherwise the code falls to the
        // confirmation branch at the end.
        if (ButtonInfoPanelReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // Logging row, set from InfoPanelLogging.
            CheckBoxInfoPanelLoggingSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelLogging);
            CheckBoxInfoPanelLoggingPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelLogging);
            CheckBoxInfoPanelLoggingNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelLogging);
            CheckBoxInfoPanelLoggingGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelLogging);

            // Detections row. Below it come separate rows for power delete, temperature,
            // temperature delete, audio delete, video, video delete, energy price and energy price
            // delete.
            CheckBoxInfoPanelDetectionsSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetections);
            CheckBoxInfoPanelDetectionsPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetections);
            CheckBoxInfoPanelDetectionsNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetections);
            CheckBoxInfoPanelDetectionsGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetections);

            // The power-delete row is reset independently of the Detections row above, so defaults
            // may allow viewing detections while denying their deletion.
            CheckBoxInfoPanelDetectionsPowerDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsPowerDelete);
            CheckBoxInfoPanelDetectionsPowerDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsPowerDelete);
            CheckBoxInfoPanelDetectionsPowerDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsPowerDelete);
            CheckBoxInfoPanelDetectionsPowerDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsPowerDelete);

            // Temperature row, then its delete row, each with its own action.
            CheckBoxInfoPanelDetectionsTemperatureSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperature);
            CheckBoxInfoPanelDetectionsTemperaturePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperature);
            CheckBoxInfoPanelDetectionsTemperatureNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperature);
            CheckBoxInfoPanelDetectionsTemperatureGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperature);

            CheckBoxInfoPanelDetectionsTemperatureDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperatureDelete);
            CheckBoxInfoPanelDetectionsTemperatureDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperatureDelete);
            CheckBoxInfoPanelDetectionsTemperatureDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperatureDelete);
            CheckBoxInfoPanelDetectionsTemperatureDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsTemperatureDelete);

             // The audio-delete row has no matching audio viewing row in this group; only the
             // delete action is reset here.
             CheckBoxInfoPanelDetectionsAudioDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsAudioDelete);
            CheckBoxInfoPanelDetectionsAudioDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsAudioDelete);
            CheckBoxInfoPanelDetectionsAudioDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsAudioDelete);
            CheckBoxInfoPanelDetectionsAudioDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsAudioDelete);

            // Video detections row, followed by its delete row.
            CheckBoxInfoPanelDetectionsVideoSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideo);
            CheckBoxInfoPanelDetectionsVideoPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideo);
            CheckBoxInfoPanelDetectionsVideoNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideo);
            CheckBoxInfoPanelDetectionsVideoGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideo);

            CheckBoxInfoPanelDetectionsVideoDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideoDelete);
            CheckBoxInfoPanelDetectionsVideoDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideoDelete);
            CheckBoxInfoPanelDetectionsVideoDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideoDelete);
            CheckBoxInfoPanelDetectionsVideoDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsVideoDelete);

            // Energy price row and its delete counterpart follow the same four-level order.
            CheckBoxInfoPanelDetectionsEnergyPriceSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPrice);
            CheckBoxInfoPanelDetectionsEnergyPricePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPrice);
            CheckBoxInfoPanelDetectionsEnergyPriceNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPrice);
            CheckBoxInfoPanelDetectionsEnergyPriceGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPrice);

            CheckBoxInfoPanelDetectionsEnergyPriceDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPriceDelete);
            CheckBoxInfoPanelDetectionsEnergyPriceDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPriceDelete);
            CheckBoxInfoPanelDetectionsEnergyPriceDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPriceDelete);
            CheckBoxInfoPanelDetectionsEnergyPriceDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDetectionsEnergyPriceDelete);

            // Data row and its delete row close the list of info-panel actions.
            CheckBoxInfoPanelDataSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelData);
            CheckBoxInfoPanelDataPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelData);
            CheckBoxInfoPanelDataNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelData);
            CheckBoxInfoPanelDataGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelData);

            CheckBoxInfoPanelDataDeleteSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.InfoPanelDataDelete);
            CheckBoxInfoPanelDataDeletePower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.InfoPanelDataDelete);
            CheckBoxInfoPanelDataDeleteNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.InfoPanelDataDelete);
            CheckBoxInfoPanelDataDeleteGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.InfoPanelDataDelete);

            // The info-panel category box is cleared, not looked up.
            CheckBoxInfoPanelCategory.Checked = false;

            // Reached after all 48 info-panel boxes are set.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Confirmation only; none of the 48 boxes change on this click.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the info-panel reset.
            ButtonInfoPanelReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the service group: three actions (ServiceRead, ServiceReportsClear,
    /// ServiceReportsProperties) across four levels, giving 12 boxes, plus one extra box that is
    /// cleared.
    /// </summary>
    protected void ButtonServiceResetClicked(object sender, EventArgs e)
    {
        // Same caption test, on ButtonServiceReset.
        if (ButtonServiceReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // Read row. Each box mirrors DefaultUserRights.Equal for its level.
            CheckBoxServiceReadSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.ServiceRead);
            CheckBoxServiceReadPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.ServiceRead);
            CheckBoxServiceReadNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.ServiceRead);
            CheckBoxServiceReadGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.ServiceRead);

            // Reports-clear row.
            CheckBoxServiceReportsClearSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.ServiceReportsClear);
            CheckBoxServiceReportsClearPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.ServiceReportsClear);
            CheckBoxServiceReportsClearNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.ServiceReportsClear);
            CheckBoxServiceReportsClearGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.ServiceReportsClear);

            // Reports-properties row.
            CheckBoxServiceReportsPropertiesSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.ServiceReportsProperties);
            CheckBoxServiceReportsPropertiesPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.ServiceReportsProperties);
            CheckBoxServiceReportsPropertiesNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.ServiceReportsProperties);
            CheckBoxServiceReportsPropertiesGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.ServiceReportsProperties);

            // The box cleared here is named ServiceMessageCategory, although the group's actions
            // are ServiceRead and ServiceReports. Like the category boxes of the other groups, it
            // is set to false without a lookup.
            CheckBoxServiceMessageCategory.Checked = false;

            // Message after the service group is reset.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Confirmation step for the service group.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the service reset.
            ButtonServiceReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the calendar group: CalendarOpen and EditCalendarActions across four levels, giving
    /// eight boxes, plus CheckBoxCalendarCategory.
    /// </summary>
    protected void ButtonCalendarResetClicked(object sender, EventArgs e)
    {
        // The armed test is on ButtonCalendarReset.
        if (ButtonCalendarReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // Open row for the calendar.
            CheckBoxCalendarOpenSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special, 
                                                                DefaultUserRights.UserAction.CalendarOpen);
            CheckBoxCalendarOpenPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.CalendarOpen);
            CheckBoxCalendarOpenNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.CalendarOpen);
            CheckBoxCalendarOpenGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.CalendarOpen);

            // The edit row's boxes are named EditCalendarActions, and so is their action. It is
            // looked up separately from CalendarOpen, so defaults may allow editing without
            // opening, or the reverse.
            CheckBoxEditCalendarActionsSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.EditCalendarActions);
            CheckBoxEditCalendarActionsPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.EditCalendarActions);
            CheckBoxEditCalendarActionsNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.EditCalendarActions);
            CheckBoxEditCalendarActionsGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.EditCalendarActions);
            // The calendar category box is always cleared.
            CheckBoxCalendarCategory.Checked = false;

            // Message after the calendar group is reset.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Confirmation step for the calendar group.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the calendar reset.
            ButtonCalendarReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

    /// <summary>
    /// Resets the cameras group: a single action, RetrieveCamerasList, across four levels, giving
    /// four boxes. Unlike every other handler here, it clears no category box.
    /// </summary>
    protected void ButtonCamerasResetClicked(object sender, EventArgs e)
    {
        // The armed test is on ButtonCamerasReset.
        if (ButtonCamerasReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // The only row in this group. For example, if Equal returns true only for Special, the
            // Special box ends ticked and the other three end empty.
            CheckBoxRetrieveCamerasListSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.RetrieveCamerasList);
            CheckBoxRetrieveCamerasListPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.RetrieveCamerasList);
            CheckBoxRetrieveCamerasListNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.RetrieveCamerasList);
            CheckBoxRetrieveCamerasListGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.RetrieveCamerasList);

            // The message follows directly after the four camera boxes, with no category step in
            // between.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Confirmation step for the cameras group.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the cameras reset.
            ButtonCamerasReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }

        /// <summary>
        /// Resets the special group: SpecialHealth and SpecialLift across four levels, giving eight
        /// boxes, plus CheckBoxSpecialCategory. Here the word Special names both the group and one
        /// of the levels.
        /// </summary>
        protected void ButtonSpecialResetClicked(object sender, EventArgs e)
    {
        // The armed test is on ButtonSpecialReset.
        if (ButtonSpecialReset.Text == ApplicationGlobal.ApplicationLanguage.ResetButton)
        {
            // The box name ends in Special because it is the Special-level box of the
            // SpecialHealth action; the Power, Normal and Guest boxes follow.
            CheckBoxSpecialHealthSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.SpecialHealth);
            CheckBoxSpecialHealthPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.SpecialHealth);
            CheckBoxSpecialHealthNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.SpecialHealth);
            CheckBoxSpecialHealthGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.SpecialHealth);

            // Lift row, looked up separately from the health row.
            CheckBoxSpecialLiftSpecial.Checked = DefaultUserRights.Equal(UserLevel.Special,
                                                                DefaultUserRights.UserAction.SpecialLift);
            CheckBoxSpecialLiftPower.Checked = DefaultUserRights.Equal(UserLevel.Power,
                                                                DefaultUserRights.UserAction.SpecialLift);
            CheckBoxSpecialLiftNormal.Checked = DefaultUserRights.Equal(UserLevel.Normal,
                                                                DefaultUserRights.UserAction.SpecialLift);
            CheckBoxSpecialLiftGuest.Checked = DefaultUserRights.Equal(UserLevel.Guest,
                                                                DefaultUserRights.UserAction.SpecialLift);

            // The special category box is always cleared.
            CheckBoxSpecialCategory.Checked = false;

            // Message after the special group is reset.
            ErrorManager.ShowMessage(PlaceHolderMessage.ID,
                                    ApplicationGlobal.ApplicationLanguage,
                                    ApplicationGlobal.ApplicationLanguage.DefaultValues,
                                    String.Empty);
        }
        else
        {
            // Confirmation step for the special group.
            ErrorManager.ShowConfirm(PlaceHolderMessage.ID, ApplicationGlobal.ApplicationLanguage, null,
                                    ApplicationGlobal.ApplicationLanguage.ResetMessage);

            // Arms the special reset for the next click.
            ButtonSpecialReset.Text = ApplicationGlobal.ApplicationLanguage.ResetButton;
        }
    }
}
