/*
 * Edits one media consumer entry stored in its own folder below
 * HouseBasePath/Actors/MediaConsumer, together with that entry's Sources subfolders. Page_Load
 * takes the entry name from the query string, checks that the resulting path stays inside the
 * consumer folder, and opens the HouseBaseAccess that every later method shares. On the first
 * request, Initialize copies stored keys into the controls, and ButtonSaveClicked writes the same
 * keys back. The panel list boxes and the source table with its per-source edit and delete buttons
 * are rebuilt on every request, so they exist before any click handler runs. The source add and
 * delete handlers then trigger a second postback so the rebuilt table shows the change.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Panel;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Resources;

public class Panels_Computer_Video_EditConfig : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    #region Controls

    /// <summary>
    /// Markup controls. The Off, On, volume, mute and default groups each pair program text boxes
    /// with a disable check box. The four function keys F1 to F4 each have caption text, color,
    /// text size, program and pressed texts, a panel and a PDA panel list, three panel parameters
    /// and a disable check box.
    /// </summary>
    protected HtmlLink AltaVioStyleSheet;
    protected HtmlLink boot;
    protected HtmlLink fonts;
    protected HtmlLink icons;
    protected HtmlLink altavioboot;
    protected HtmlLink altaviobootAdd;
    protected ScriptManager MainScriptManager;
    protected HiddenField BackAds;
    protected TextBox TextBoxConsumer;
    protected TextBox TextBoxDescription;
    protected PlaceHolder PlaceHolderTable;
    protected Literal LiteralValidationNewSource;
    protected TextBox TextBoxNewSourceName;
    protected ListBox ListBoxSources;
    protected ASP.usercontrols_button_ascx ButtonNew;
    protected TextBox TextBoxAllowedMMIs;
    protected TextBox TextBoxForbiddenMMIs;
    protected ASP.usercontrols_button_ascx ButtonOff;
    protected TextBox Prg_Off;
    protected ASP.usercontrols_button_ascx Button1;
    protected TextBox Pressed_Off;
    protected ASP.usercontrols_button_ascx Button2;
    protected ASP.usercontrols_button_ascx ButtonOn;
    protected TextBox Prg_On;
    protected ASP.usercontrols_button_ascx Button4;
    protected TextBox Pressed_On;
    protected ASP.usercontrols_button_ascx Button5;
    protected CheckBox CheckBoxDisableOn;
    protected ASP.usercontrols_button_ascx ButtonVolumeDown;
    protected ASP.usercontrols_button_ascx ButtonVolumeUp;
    protected TextBox Prg_VolDn;
    protected ASP.usercontrols_button_ascx Button6;
    protected TextBox Prg_VolUp;
    protected ASP.usercontrols_button_ascx Button7;
    protected CheckBox CheckBoxDisableVolume;
    protected ASP.usercontrols_button_ascx ButtonMute;
    protected TextBox Prg_Mute;
    protected ASP.usercontrols_button_ascx Button8;
    protected TextBox Pressed_Mute;
    protected ASP.usercontrols_button_ascx Button9;
    protected CheckBox CheckBoxDisableMute;
    protected ASP.usercontrols_button_ascx ButtonDefault;
    protected TextBox Prg_Default;
    protected ASP.usercontrols_button_ascx Button10;
    protected CheckBox CheckBoxDisableDefault;
    protected ASP.usercontrols_button_ascx ButtonF1;
    protected TextBox TextBoxTxtF1;
    protected TextBox TextBoxColorF1;
    protected TextBox TextBoxTextSizeF1;
    protected TextBox Prg_F1;
    protected ASP.usercontrols_button_ascx Button11;
    protected TextBox Pressed_F1;
    protected ASP.usercontrols_button_ascx Button12;
    protected ListBox ListBoxPanelF1;
    protected ListBox ListBoxPanelPdaF1;
    protected TextBox TextBoxPanelF1_P1;
    protected TextBox TextBoxPanelF1_P2;
    protected TextBox TextBoxPanelF1_P3;
    protected CheckBox CheckBoxDisableF1;
    protected ASP.usercontrols_button_ascx ButtonF2;
    protected TextBox TextBoxTxtF2;
    protected TextBox TextBoxColorF2;
    protected TextBox TextBoxTextSizeF2;
    protected TextBox Prg_F2;
    protected ASP.usercontrols_button_ascx Button13;
    protected TextBox Pressed_F2;
    protected ASP.usercontrols_button_ascx Button14;
    protected ListBox ListBoxPanelF2;
    protected ListBox ListBoxPanelPdaF2;
    protected TextBox TextBoxPanelF2_P1;
    protected TextBox TextBoxPanelF2_P2;
    protected TextBox TextBoxPanelF2_P3;
    protected CheckBox CheckBoxDisableF2;
    protected ASP.usercontrols_button_ascx ButtonF3;
    protected TextBox TextBoxTxtF3;
    protected TextBox TextBoxColorF3;
    protected TextBox TextBoxTextSizeF3;
    protected TextBox Prg_F3;
    protected ASP.usercontrols_button_ascx Button16;
    protected TextBox Pressed_F3;
    protected ASP.usercontrols_button_ascx Button17;
    protected ListBox ListBoxPanelF3;
    protected ListBox ListBoxPanelPdaF3;
    protected TextBox TextBoxPanelF3_P1;
    protected TextBox TextBoxPanelF3_P2;
    protected TextBox TextBoxPanelF3_P3;
    protected CheckBox CheckBoxDisableF3;
    protected ASP.usercontrols_button_ascx ButtonF4;
    protected TextBox TextBoxTxtF4;
    protected TextBox TextBoxColorF4;
    protected TextBox TextBoxTextSizeF4;
    protected TextBox Prg_F4;
    protected ASP.usercontrols_button_ascx Button19;
    protected TextBox Pressed_F4;
    protected ASP.usercontrols_button_ascx Button20;
    protected ListBox ListBoxPanelF4;
    protected ListBox ListBoxPanelPdaF4;
    protected TextBox TextBoxPanelF4_P1;
    protected TextBox TextBoxPanelF4_P2;
    protected TextBox TextBoxPanelF4_P3;
    protected CheckBox CheckBoxDisableF4;
    protected Literal LiteralValidation;
    protected HtmlTableRow tr_validation;
    protected ASP.usercontrols_button_ascx ButtonDelete;
    protected ASP.usercontrols_button_ascx ButtonBack;
    protected ASP.usercontrols_button_ascx ButtonSave;
    protected HtmlGenericControl content;
    protected UpdatePanel UpdatePanel;
    protected HtmlForm Daten;

    #endregion

    #region Prooperties

    /// <summary>
    /// Typed view of the request's profile, cast from Context.Profile.
    /// </summary>
    protected global::System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }

    /// <summary>
    /// Typed view of the running application instance, cast from Context.ApplicationInstance.
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    #endregion

    #region Member

    private Visi2Helper _visi2Helper;
    /// <summary>
    /// Store of the edited consumer entry, created in Page_Load on each request and used by every
    /// handler, since ASP.NET runs Page_Load before postback event handlers.
    /// </summary>
    private HouseBaseAccess _houseBaseAccess;

    #endregion

    #region Events

    protected void Page_Load(object sender, EventArgs e)
    {
        // The edit right is checked before any entry path is resolved or opened.
        SecurityHelper.CheckRight("MediaVideo_Edit", null);
        Visi2Helper.SetLastAccessed(Page, Session);
        _visi2Helper = new Visi2Helper(Request);
        string name = string.Empty;
        // An "Ads" parameter takes precedence and is URL-decoded. "entryname" is used as given,
        // and with neither parameter the name stays empty.
        if (!string.IsNullOrEmpty(Request.QueryString["Ads"]))
        {
            name = Visi2Helper.UrlDecode(Request.QueryString["Ads"]);
        }
        else if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            name = Request.QueryString["entryname"];
        }
        string consumerBasePath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaConsumer");
        string consumerPath = System.IO.Path.Combine(consumerBasePath, name);
        // Rejects names that climb out of the consumer folder, such as "..\Other", with HTTP 400.
        // An empty name skips the check and makes consumerPath the base folder itself.
        if (!string.IsNullOrEmpty(name) && !IsInsideFolder(consumerBasePath, consumerPath))
        {
            throw new HttpException(400, "Invalid entry name.");
        }
        _houseBaseAccess = new HouseBaseAccess(consumerPath);
        if (!IsPostBack)
        {
            // On the first request the return address is kept in a hidden field so it survives
            // postbacks. A posted form value wins over the query string value.
            if (!string.IsNullOrEmpty(Request.Form["BackAds"]) || !string.IsNullOrEmpty(Request.QueryString["BackAds"]))
            {
                BackAds.Value = Request.Form["BackAds"];
                if (string.IsNullOrEmpty(BackAds.Value))
                {
                    BackAds.Value = Request.QueryString["BackAds"];
                }
            }
        }
        // The lists are filled before Initialize runs, because Initialize selects stored values
        // that must already be present as items. They are refilled on postbacks as well, and
        // InitListBoxPanel carries the posted selection over.
        this.InitListBoxPanel(ListBoxPanelF1);
        this.InitListBoxPanel(ListBoxPanelF2);
        this.InitListBoxPanel(ListBoxPanelF3);
        this.InitListBoxPanel(ListBoxPanelF4);
        this.InitListBoxPanel(ListBoxPanelPdaF1);
        this.InitListBoxPanel(ListBoxPanelPdaF2);
        this.InitListBoxPanel(ListBoxPanelPdaF3);
        this.InitListBoxPanel(ListBoxPanelPdaF4);
        if (!IsPostBack)
        {
            Initialize();
        }
        // Runs on every request, including postbacks. The dynamically created edit and delete
        // buttons must exist again with the same IDs for their Click events to be raised.
        this.InitSources();

        if (!SecurityHelper.HasRight("MediaVideo_Delete", null))
        {
            // Without the delete right, the delete button is taken out of the control tree so it
            // is not rendered. The delete handler checks the right again on its own.
            ButtonDelete.Parent.Controls.Remove(ButtonDelete);
        }

        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "jscolorInit", "jscolor.init();", true);
        // Appends to any existing client handler. The trailing "return false" cancels the button's
        // own submit.
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_MEDIA_MSG_CONFIRM_DELETE_DISTROBUTION) + "'); return false;";
    }

    /// <summary>
    /// Determines whether a path lies below the given base folder.
    /// </summary>
    private static bool IsInsideFolder(string baseFolder, string path)
    {
        // Builds the base with exactly one trailing separator so a sibling such as
        // "MediaConsumerX" does not pass as a prefix match. For example, base
        // "C:\HB\Actors\MediaConsumer" becomes "C:\HB\Actors\MediaConsumer\", and
        // "C:\HB\Actors\MediaConsumer\..\Other" normalizes to "C:\HB\Actors\Other", which fails
        // the test. An empty base resolves against the current directory.
        string fullBase = System.IO.Path.GetFullPath(string.IsNullOrEmpty(baseFolder) ? "." : baseFolder)
            .TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar)
            + System.IO.Path.DirectorySeparatorChar;
        // GetFullPath resolves ".." and "." segments before comparing, so the check works on the
        // real target and not on the raw text.
        string fullPath = System.IO.Path.GetFullPath(path);
        // The comparison ignores case, matching Windows file system behavior. The base folder
        // itself, without a trailing separator, does not count as inside.
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Initializes the page
    /// </summary>
    private void Initialize()
    {
        // Every key read here has a twin in ButtonSaveClicked. Renaming a key in one place only
        // breaks the round trip.
        TextBoxConsumer.Text = _houseBaseAccess.EntryName;
        TextBoxDescription.Text = _houseBaseAccess.ReadText("Description", string.Empty);
        TextBoxAllowedMMIs.Text = _houseBaseAccess.ReadText("AllowedMMIs", string.Empty);
        TextBoxForbiddenMMIs.Text = _houseBaseAccess.ReadText("ForbiddenMMIs", string.Empty);

        Prg_Off.Text = _houseBaseAccess.ReadText("Prg_Off", string.Empty);
        Pressed_Off.Text = _houseBaseAccess.ReadText("Pressed_Off", string.Empty);

        Prg_On.Text = _houseBaseAccess.ReadText("Prg_On", string.Empty);
        Pressed_On.Text = _houseBaseAccess.ReadText("Pressed_On", string.Empty);
        CheckBoxDisableOn.Checked = _houseBaseAccess.ReadBooleanText("Disabled_On", "false");

        Prg_VolDn.Text = _houseBaseAccess.ReadText("Prg_VolDn", string.Empty);
        Prg_VolUp.Text = _houseBaseAccess.ReadText("Prg_VolUp", string.Empty);
        CheckBoxDisableVolume.Checked = _houseBaseAccess.ReadBooleanText("Disabled_Volume", "false");

        Prg_Mute.Text = _houseBaseAccess.ReadText("Prg_Mute", string.Empty);
        Pressed_Mute.Text = _houseBaseAccess.ReadText("Pressed_Mute", string.Empty);
        CheckBoxDisableMute.Checked = _houseBaseAccess.ReadBooleanText("Disabled_Mute", "false");

        Prg_Default.Text = _houseBaseAccess.ReadText("Prg_Default", string.Empty);
        CheckBoxDisableDefault.Checked = _houseBaseAccess.ReadBooleanText("Disabled_Default", "false");

        TextBoxTxtF1.Text = _houseBaseAccess.ReadText("Txt_F1", string.Empty);
        Prg_F1.Text = _houseBaseAccess.ReadText("Prg_F1", string.Empty);
        Pressed_F1.Text = _houseBaseAccess.ReadText("Pressed_F1", string.Empty);
        CheckBoxDisableF1.Checked = _houseBaseAccess.ReadBooleanText("Disabled_F1", "false");
        // Color and text size fall back to "000000" and "14" when the entry has no stored value.
        // Flags fall back to "false".
        TextBoxColorF1.Text = _houseBaseAccess.ReadText("Color_F1", "000000");
        TextBoxTextSizeF1.Text = _houseBaseAccess.ReadText("TextSize_F1", "14");
        // An empty stored value selects the blank first item that InitListBoxPanel adds, meaning
        // no panel is chosen.
        ListBoxPanelF1.SelectedValue = _houseBaseAccess.ReadText("Panel_F1", string.Empty);
        ListBoxPanelPdaF1.SelectedValue = _houseBaseAccess.ReadText("Panel_F1_PDA", string.Empty);
        TextBoxPanelF1_P1.Text = _houseBaseAccess.ReadText("Panel_F1_P1", string.Empty);
        TextBoxPanelF1_P2.Text = _houseBaseAccess.ReadText("Panel_F1_P2", string.Empty);
        TextBoxPanelF1_P3.Text = _houseBaseAccess.ReadText("Panel_F1_P3", string.Empty);

        TextBoxTxtF2.Text = _houseBaseAccess.ReadText("Txt_F2", string.Empty);
        Prg_F2.Text = _houseBaseAccess.ReadText("Prg_F2", string.Empty);
        Pressed_F2.Text = _houseBaseAccess.ReadText("Pressed_F2", string.Empty);
        CheckBoxDisableF2.Checked = _houseBaseAccess.ReadBooleanText("Disabled_F2", "false");
        TextBoxColorF2.Text = _houseBaseAccess.ReadText("Color_F2", "000000");
        TextBoxTextSizeF2.Text = _houseBaseAccess.ReadText("TextSize_F2", "14");
        ListBoxPanelF2.SelectedValue = _houseBaseAccess.ReadText("Panel_F2", string.Empty);
        ListBoxPanelPdaF2.SelectedValue = _houseBaseAccess.ReadText("Panel_F2_PDA", string.Empty);
        TextBoxPanelF2_P1.Text = _houseBaseAccess.ReadText("Panel_F2_P1", string.Empty);
        TextBoxPanelF2_P2.Text = _houseBaseAccess.ReadText("Panel_F2_P2", string.Empty);
        TextBoxPanelF2_P3.Text = _houseBaseAccess.ReadText("Panel_F2_P3", string.Empty);

        TextBoxTxtF3.Text = _houseBaseAccess.ReadText("Txt_F3", string.Empty);
        Prg_F3.Text = _houseBaseAccess.ReadText("Prg_F3", string.Empty);
        Pressed_F3.Text = _houseBaseAccess.ReadText("Pressed_F3", string.Empty);
        CheckBoxDisableF3.Checked = _houseBaseAccess.ReadBooleanText("Disabled_F3", "false");
        TextBoxColorF3.Text = _houseBaseAccess.ReadText("Color_F3", "000000");
        TextBoxTextSizeF3.Text = _houseBaseAccess.ReadText("TextSize_F3", "14");
        ListBoxPanelF3.SelectedValue = _houseBaseAccess.ReadText("Panel_F3", string.Empty);
        ListBoxPanelPdaF3.SelectedValue = _houseBaseAccess.ReadText("Panel_F3_PDA", string.Empty);
        TextBoxPanelF3_P1.Text = _houseBaseAccess.ReadText("Panel_F3_P1", string.Empty);
        TextBoxPanelF3_P2.Text = _houseBaseAccess.ReadText("Panel_F3_P2", string.Empty);
        TextBoxPanelF3_P3.Text = _houseBaseAccess.ReadText("Panel_F3_P3", string.Empty);

        TextBoxTxtF4.Text = _houseBaseAccess.ReadText("Txt_F4", string.Empty);
        Prg_F4.Text = _houseBaseAccess.ReadText("Prg_F4", string.Empty);
        Pressed_F4.Text = _houseBaseAccess.ReadText("Pressed_F4", string.Empty);
        CheckBoxDisableF4.Checked = _houseBaseAccess.ReadBooleanText("Disabled_F4", "false");
        TextBoxColorF4.Text = _houseBaseAccess.ReadText("Color_F4", "000000");
        TextBoxTextSizeF4.Text = _houseBaseAccess.ReadText("TextSize_F4", "14");
        ListBoxPanelF4.SelectedValue = _houseBaseAccess.ReadText("Panel_F4", string.Empty);
        ListBoxPanelPdaF4.SelectedValue = _houseBaseAccess.ReadText("Panel_F4_PDA", string.Empty);
        TextBoxPanelF4_P1.Text = _houseBaseAccess.ReadText("Panel_F4_P1", string.Empty);
        TextBoxPanelF4_P2.Text = _houseBaseAccess.ReadText("Panel_F4_P2", string.Empty);
        TextBoxPanelF4_P3.Text = _houseBaseAccess.ReadText("Panel_F4_P3", string.Empty);
    }

    private void InitListBoxPanel(ListBox listBox)
    {
        // On a postback, SelectedValue already holds the posted choice. It is saved here because
        // clearing the items drops the selection.
        string selectedValue = listBox.SelectedValue;
        listBox.Items.Clear();
        // The empty first item stands for "no panel". ButtonSaveClicked treats that empty value as
        // the cue to delete the key's panel files.
        listBox.Items.Add(string.Empty);

        // Each panel is listed with its localized description as the text and its entry name as
        // the stored value.
        foreach (HBPanel p in HBPanel.FindAll())
        {
            listBox.Items.Add(new ListItem(p.LocalizedDescription, p.EntryName));
        }

        // The previous choice is restored only if that panel still exists. Otherwise the list
        // starts on the blank item.
        if (!string.IsNullOrEmpty(selectedValue) && listBox.Items.FindByValue(selectedValue) != null)
        {
            listBox.SelectedValue = listBox.Items.FindByValue(selectedValue).Value;
        }
    }

    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        Uri target;
        // A relative BackAds value is resolved against the current URL. The redirect happens only
        // for an http or https target on the same host as this request, and any other value makes
        // the button do nothing.
        if (!string.IsNullOrEmpty(BackAds.Value)
            && Uri.TryCreate(Request.Url, BackAds.Value, out target)
            && (target.Scheme == Uri.UriSchemeHttp || target.Scheme == Uri.UriSchemeHttps)
            && string.Equals(target.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase))
        {
            Response.Redirect(BackAds.Value);
        }
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // Stops before writing anything when ValidateInput reports a message.
        if (!ValidateInput())
        {
            return;
        }

        _houseBaseAccess.WriteText("Description", TextBoxDescription.Text);

        _houseBaseAccess.WriteText("AllowedMMIs", TextBoxAllowedMMIs.Text);
        _houseBaseAccess.WriteText("ForbiddenMMIs", TextBoxForbiddenMMIs.Text);

        _houseBaseAccess.WriteText("Prg_Off", Prg_Off.Text);
        _houseBaseAccess.WriteText("Pressed_Off", Pressed_Off.Text);

        _houseBaseAccess.WriteText("Prg_On", Prg_On.Text);
        _houseBaseAccess.WriteText("Pressed_On", Pressed_On.Text);
        // Check box states are stored as bool.ToString(), that is "True" or "False", and read back
        // by ReadBooleanText in Initialize.
        _houseBaseAccess.WriteText("Disabled_On", CheckBoxDisableOn.Checked.ToString());

        _houseBaseAccess.WriteText("Prg_VolDn", Prg_VolDn.Text);
        _houseBaseAccess.WriteText("Prg_VolUp", Prg_VolUp.Text);
        _houseBaseAccess.WriteText("Disabled_Volume", CheckBoxDisableVolume.Checked.ToString());

        _houseBaseAccess.WriteText("Prg_Mute", Prg_Mute.Text);
        _houseBaseAccess.WriteText("Pressed_Mute", Pressed_Mute.Text);
        _houseBaseAccess.WriteText("Disabled_Mute", CheckBoxDisableMute.Checked.ToString());

        _houseBaseAccess.WriteText("Prg_Default", Prg_Default.Text);
        _houseBaseAccess.WriteText("Disabled_Default", CheckBoxDisableDefault.Checked.ToString());

        _houseBaseAccess.WriteText("Txt_F1", TextBoxTxtF1.Text);
        _houseBaseAccess.WriteText("Prg_F1", Prg_F1.Text);
        _houseBaseAccess.WriteText("Pressed_F1", Pressed_F1.Text);
        _houseBaseAccess.WriteText("Disabled_F1", CheckBoxDisableF1.Checked.ToString());
        _houseBaseAccess.WriteText("Color_F1", TextBoxColorF1.Text);
        _houseBaseAccess.WriteText("TextSize_F1", TextBoxTextSizeF1.Text);
        // SelectedValue is the panel's entry name, or an empty string when the blank item is
        // chosen.
        _houseBaseAccess.WriteText("Panel_F1", ListBoxPanelF1.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F1_PDA", ListBoxPanelPdaF1.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F1_P1", TextBoxPanelF1_P1.Text);
        _houseBaseAccess.WriteText("Panel_F1_P2", TextBoxPanelF1_P2.Text);
        _houseBaseAccess.WriteText("Panel_F1_P3", TextBoxPanelF1_P3.Text);

        _houseBaseAccess.WriteText("Txt_F2", TextBoxTxtF2.Text);
        _houseBaseAccess.WriteText("Prg_F2", Prg_F2.Text);
        _houseBaseAccess.WriteText("Pressed_F2", Pressed_F2.Text);
        _houseBaseAccess.WriteText("Disabled_F2", CheckBoxDisableF2.Checked.ToString());
        _houseBaseAccess.WriteText("Color_F2", TextBoxColorF2.Text);
        _houseBaseAccess.WriteText("TextSize_F2", TextBoxTextSizeF2.Text);
        _houseBaseAccess.WriteText("Panel_F2", ListBoxPanelF2.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F2_PDA", ListBoxPanelPdaF2.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F2_P1", TextBoxPanelF2_P1.Text);
        _houseBaseAccess.WriteText("Panel_F2_P2", TextBoxPanelF2_P2.Text);
        _houseBaseAccess.WriteText("Panel_F2_P3", TextBoxPanelF2_P3.Text);

        _houseBaseAccess.WriteText("Txt_F3", TextBoxTxtF3.Text);
        _houseBaseAccess.WriteText("Prg_F3", Prg_F3.Text);
        _houseBaseAccess.WriteText("Pressed_F3", Pressed_F3.Text);
        _houseBaseAccess.WriteText("Disabled_F3", CheckBoxDisableF3.Checked.ToString());
        _houseBaseAccess.WriteText("Color_F3", TextBoxColorF3.Text);
        _houseBaseAccess.WriteText("TextSize_F3", TextBoxTextSizeF3.Text);
        _houseBaseAccess.WriteText("Panel_F3", ListBoxPanelF3.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F3_PDA", ListBoxPanelPdaF3.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F3_P1", TextBoxPanelF3_P1.Text);
        _houseBaseAccess.WriteText("Panel_F3_P2", TextBoxPanelF3_P2.Text);
        _houseBaseAccess.WriteText("Panel_F3_P3", TextBoxPanelF3_P3.Text);

        _houseBaseAccess.WriteText("Txt_F4", TextBoxTxtF4.Text);
        _houseBaseAccess.WriteText("Prg_F4", Prg_F4.Text);
        _houseBaseAccess.WriteText("Pressed_F4", Pressed_F4.Text);
        _houseBaseAccess.WriteText("Disabled_F4", CheckBoxDisableF4.Checked.ToString());
        _houseBaseAccess.WriteText("Color_F4", TextBoxColorF4.Text);
        _houseBaseAccess.WriteText("TextSize_F4", TextBoxTextSizeF4.Text);
        _houseBaseAccess.WriteText("Panel_F4", ListBoxPanelF4.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F4_PDA", ListBoxPanelPdaF4.SelectedValue);
        _houseBaseAccess.WriteText("Panel_F4_P1", TextBoxPanelF4_P1.Text);
        _houseBaseAccess.WriteText("Panel_F4_P2", TextBoxPanelF4_P2.Text);
        _houseBaseAccess.WriteText("Panel_F4_P3", TextBoxPanelF4_P3.Text);

        // Runs after the writes above. With no panel chosen for F1, every file whose name starts
        // with "Panel_F1" in the entry folder is removed, including the PDA and parameter values
        // just written for that key.
        if (ListBoxPanelF1.SelectedValue == string.Empty)
        {
            foreach (string filePath in Directory.GetFiles(_houseBaseAccess.HauseBasePath, "Panel_F1*"))
            {
                IOAccess.FileDelete(filePath);
            }
        }

        if (ListBoxPanelF2.SelectedValue == string.Empty)
        {
            foreach (string filePath in Directory.GetFiles(_houseBaseAccess.HauseBasePath, "Panel_F2*"))
            {
                IOAccess.FileDelete(filePath);
            }
        }

        if (ListBoxPanelF3.SelectedValue == string.Empty)
        {
            foreach (string filePath in Directory.GetFiles(_houseBaseAccess.HauseBasePath, "Panel_F3*"))
            {
                IOAccess.FileDelete(filePath);
            }
        }

        if (ListBoxPanelF4.SelectedValue == string.Empty)
        {
            foreach (string filePath in Directory.GetFiles(_houseBaseAccess.HauseBasePath, "Panel_F4*"))
            {
                IOAccess.FileDelete(filePath);
            }
        }

        // After saving, the user is sent to the view page for this consumer, passing its entry
        // name.
        Response.Redirect("ShowVideo.aspx?consumer=" + _houseBaseAccess.EntryName);
    }

    /// <summary>
    /// Validates input.
    /// </summary>
    /// <returns>True if input is valid, otherwise false.</returns>
    private bool ValidateInput()
    {
        // The message literal is emptied first, so its text decides both the validation row's
        // visibility and the return value.
        LiteralValidation.Text = string.Empty;
        // The validation row is hidden with inline CSS when there is no message and shown
        // otherwise.
        tr_validation.Attributes["style"] = !string.IsNullOrEmpty(LiteralValidation.Text) ? string.Empty : "display:none";
        return string.IsNullOrEmpty(LiteralValidation.Text);
    }

    /// <summary>
    /// Validates new source.
    /// </summary>
    /// <returns>True if new source is valid, otherwise false.</returns>
    private bool ValidateNewSource()
    {
        // Errors are appended as HTML lines, so any non-empty text means the name is rejected.
        LiteralValidationNewSource.Text = string.Empty;
        if (string.IsNullOrEmpty(TextBoxNewSourceName.Text))
        {
            LiteralValidationNewSource.Text += Resource.MSG_ERR_NAME_CANNOT_BE_EMPTY + ".<br/>";
        }
        else if (Directory.Exists(_houseBaseAccess.HauseBasePath + "\\Sources\\" + TextBoxNewSourceName.Text))
        {
            LiteralValidationNewSource.Text += string.Format(Resource.MSG_SOURCE_0_EXISTS_ALREADY + ".<br/>", TextBoxNewSourceName.Text);
        }

        return string.IsNullOrEmpty(LiteralValidationNewSource.Text);
    }

    /// <summary>
    /// Initializes the sources.
    /// </summary>
    private void InitSources()
    {
        this.InitListBoxSources();

        // The "Off" folder is rendered first so its row heads the table. The loop below skips it
        // by a case-insensitive name test so it is not listed twice.
        string hbaPath = _houseBaseAccess.HauseBasePath + "\\Sources\\";
        if (Directory.Exists(hbaPath + "Off"))
        {
            this.InitSource(hbaPath + "Off");
        }
        foreach (string directory in Directory.GetDirectories(hbaPath))
        {
            if (!string.IsNullOrEmpty(System.IO.Path.GetFileName(directory)) && System.IO.Path.GetFileName(directory).ToLower() != "off")
            {
                this.InitSource(directory);
            }
        }
    }

    /// <summary>
    /// Initializes the sources list box.
    /// </summary>
    private void InitListBoxSources()
    {
        // Keeps the posted selection, because the list is cleared and refilled on every request.
        string selectedValue = string.Empty;
        if (!string.IsNullOrEmpty(ListBoxSources.SelectedValue))
        {
            selectedValue = ListBoxSources.SelectedValue;
        }
        ListBoxSources.Items.Clear();
        // Item index 0 is a placeholder that is not a folder. ButtonNewSourceClicked treats
        // SelectedIndex 0 as "start empty" and any higher index as "copy this source".
        ListBoxSources.Items.Add("-- Neu --");
        foreach (string directory in Directory.GetDirectories(_houseBaseAccess.HauseBasePath + "\\Sources"))
        {
            string directoryName = System.IO.Path.GetFileName(directory);
            // The "Off" folder is left out of the list (case-insensitive), so it cannot be picked
            // as a copy template.
            if (string.IsNullOrEmpty(directoryName) || directoryName.ToLower() != "off")
            {
                ListBoxSources.Items.Add(directoryName);
            }
        }
        // The selection is restored only if that folder still exists, for example not after it was
        // deleted.
        if (!string.IsNullOrEmpty(selectedValue) && ListBoxSources.Items.FindByValue(selectedValue) != null)
        {
            ListBoxSources.SelectedValue = selectedValue;
        }
    }

    /// <summary>
    /// Initializes the sources table.
    /// </summary>
    /// <param name="directory">The directory of the source.</param>
    private void InitSource(string directory)
    {
        // Opens the source folder's own store to read its Description and SelectorPic keys.
        HouseBaseAccess houseBaseAccess = new HouseBaseAccess(directory);

        string name = System.IO.Path.GetFileName(directory);
        // Each source becomes one table row with three cells: the folder name, an optional symbol
        // button with the description, and the edit and delete buttons.
        HtmlTableRow tableRow = new HtmlTableRow();
        HtmlTableCell tableCell = new HtmlTableCell();

        tableCell.Controls.Add(new Label() { Text = "&nbsp;" + name });
        tableRow.Cells.Add(tableCell);

        tableCell = new HtmlTableCell();
        string description = houseBaseAccess.ReadText("Description", string.Empty);
        // The 40 by 40 symbol button is added only when SelectorPic is set. Its value becomes part
        // of the image name under MediaSources.
        if (houseBaseAccess.ReadText("SelectorPic", string.Empty) != string.Empty)
        {
            UserControls_Button button = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");
            button.Width = 40;
            button.Height = 40;
            button.Symbol = "MediaSources/Bt-MediaDist-" + houseBaseAccess.ReadText("SelectorPic", string.Empty) + ".png";
            tableCell.Controls.Add(button);
        }
        tableCell.Controls.Add(new Label() { Text = "&nbsp;" + description });
        tableRow.Cells.Add(tableCell);

        tableCell = new HtmlTableCell();
        if (!string.IsNullOrEmpty(name))
        {
            tableCell.Controls.Add(this.CreateEditButton(name));

            // The "Off" source gets an edit button but no delete button, so it cannot be removed
            // from this page.
            if (name.ToLower() != "off")
            {
                tableCell.Controls.Add(new Label() { Text = "&nbsp;" });
                tableCell.Controls.Add(this.CreateDeleteButton(name));
            }
        }
        tableRow.Cells.Add(tableCell);

        // Rows go straight into the placeholder. Because InitSources runs on every request, the
        // table reflects the folders as they were when Page_Load ran.
        this.PlaceHolderTable.Controls.Add(tableRow);
    }

    /// <summary>
    /// Handles the click event of ButtonNewSource.
    /// </summary>
    protected void ButtonNewSourceClicked(object sender, EventArgs e)
    {
        if (!this.ValidateNewSource())
        {
            return;
        }

        // The candidate folder is checked twice: it must not contain characters invalid in a file
        // name, and its full path must stay below Sources. Either failure returns without creating
        // anything or showing a message.
        string directoryName = _houseBaseAccess.HauseBasePath + "\\Sources\\" + TextBoxNewSourceName.Text;
        if (TextBoxNewSourceName.Text.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0
            || !IsInsideFolder(_houseBaseAccess.HauseBasePath + "\\Sources", directoryName))
        {
            return;
        }

        // Create new directory and config file
        HouseBaseData.IOAccess.DirectoryCreate(directoryName);
        // SelectedIndex 0 is the placeholder item, so only a real source selection is copied into
        // the new folder as its starting content.
        if (this.ListBoxSources.SelectedIndex > 0)
        {
            string selectedDirectory = _houseBaseAccess.HauseBasePath + "\\Sources\\" + this.ListBoxSources.SelectedValue;
            Visi2Helper.CopyFolder(selectedDirectory, directoryName, null);
        }
        HouseBaseAccess hba = new HouseBaseAccess(directoryName);
        // The new source's description starts as its folder name, and it is written after the copy
        // so it replaces any copied description.
        hba.WriteText("Description", TextBoxNewSourceName.Text);

        // This handler runs after Page_Load has already built the table and list, so a second
        // postback of the UpdatePanel is requested to rebuild them with the new source.
        ScriptManager.RegisterStartupScript(this.UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
    }

    /// <summary>
    /// Creates the edit button.
    /// </summary>
    /// <param name="name">The name of the source.</param>
    /// <returns>The edit button.</returns>
    private UserControls_Button CreateEditButton(string name)
    {
        UserControls_Button button = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");
        button.Width = 50;
        button.Height = 30;
        button.Text = Resource.EDIT;
        button.Click += ButtonEditClicked;
        // The ID encodes the source name after the "Edit" prefix, and ButtonEditClicked strips
        // that prefix to recover it. It must stay stable across requests so the click can be
        // matched to the recreated button.
        button.ID = "Edit" + name;

        return button;
    }

    /// <summary>
    /// Handles the click event of ButtonEdit.
    /// </summary>
    private void ButtonEditClicked(object sender, EventArgs e)
    {
        // The ID is read from the sender's parent, which must be the control built by
        // CreateEditButton. For ID "EditTV", source becomes "TV".
        string source = ((Control)sender).Parent.ID.Substring("Edit".Length);
        // Passes this consumer's entry name and the chosen source to the source editor page.
        Response.Redirect("EditSource.aspx?entryname=" + _houseBaseAccess.EntryName + "&source=" + source);
    }

    /// <summary>
    /// Creates the delete button.
    /// </summary>
    /// <param name="name">The name of the source.</param>
    /// <returns>The delete button.</returns>
    private UserControls_Button CreateDeleteButton(string name)
    {
        UserControls_Button button = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");
        button.Width = 30;
        button.Height = 30;
        button.Symbol = "tmi-cancel";
        button.SymbolSize = 10;
        button.SymbolColor = "ffffff";
        button.Color = "Red";
        button.Click += ButtonDeleteClicked;
        // The trailing "return false" cancels the button's own submit.
        button.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.MSG_CONFIRM_DELETE_SOURCE) + "'); return false;";
        // The ID is "Delete" followed by the source name. GetHbaDirectory strips that prefix to
        // find the folder to remove.
        button.ID = "Delete" + name;

        return button;
    }

    /// <summary>
    /// Handles the click event of ButtonDelete.
    /// </summary>
    private void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // The folder is derived from the clicked button's parent ID. For "DeleteTV" the result is
        // <entry folder>\Sources\TV.
        string directory = this.GetHbaDirectory((Control)sender);

        // The existence test lets a repeated or stale click on a source already removed pass
        // without error.
        if (Directory.Exists(directory))
        {
            // Deletes recursively, including every file inside the source folder.
            HouseBaseData.IOAccess.DirectoryDelete(directory, true);
        }

        // Requests a fresh UpdatePanel postback, as after adding a source, so the deleted source
        // disappears from the rebuilt table and list.
        ScriptManager.RegisterStartupScript(this.UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
    }

    /// <summary>
    /// Gets the HBA directory.
    /// </summary>
    /// <param name="button">The button.</param>
    /// <returns>The HBA directory.</returns>
    private string GetHbaDirectory(Control button)
    {
        // Relies on the parent ID having the "Delete" prefix set in CreateDeleteButton. Any other
        // ID shorter than six characters makes Substring throw.
        return _houseBaseAccess.HauseBasePath + "\\Sources\\" + button.Parent.ID.Substring("Delete".Length);
    }

    #endregion

    /// <summary>
    /// Deletes the media distribution.
    /// </summary>
    /// <param name="sender">The sender.</param>
    /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    protected void ButtonDeleteMediaDistributionClicked(object sender, EventArgs e)
    {
        // The delete right is checked again here, independent of whether Page_Load removed the
        // button.
        SecurityHelper.CheckRight("MediaVideo_Delete", null);

        // Removes the consumer's whole entry folder recursively, including all of its sources.
        HouseBaseData.IOAccess.DirectoryDelete(_houseBaseAccess.HauseBasePath, true);
        // Selects the Video main tab via cookie and drops the Video tab cookie before the page
        // reloads.
        Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Video");
        Visi2Helper.RemoveCookie(Request, Response, "Visi2TabVideo");
        // Navigates the topmost browser window to /Visi2, leaving this page and any enclosing
        // frame.
        ScriptManager.RegisterStartupScript(this, this.GetType(), "reloadPage", "top.location.href = '/Visi2';", true);
    }
}
