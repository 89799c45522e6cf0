/*
 * Enrolls a token for an identity on a chosen reader, or deletes an existing token. Page_Init
 * fills the reader list and works out which token is meant, from the query string on first load
 * and from the posted hidden field on postback. Page_PreRender fills the option list for the
 * selected reader. Starting an enrollment writes an Enroll command onto the reader and enables a
 * timer whose ticks call Loop, which shows the reader's console output until CommandDone is set,
 * then clears the reader state and navigates back. Stop clears the command and disables the timer.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Controls.Identity;
using HouseBaseData.Sensors;

public partial class Panels_Computer_Assistants_IdentityManagement_ConfigToken : Visi2PageBase
{
    protected void Page_Init(object sender, EventArgs e)
    {
        ConfigTokenTab.HideSaveButton = true;

        SecurityHelper.CheckRight("Identity_Prg", null);

        Session["RouteToken"] = "true";

        // The script ends with return false, so the click's own postback is cancelled and the
        // delete handler runs only if the confirm script triggers it.
        ButtonDelteToken.OnClientClick += $"altavioConfirm(this, '{Visi2Helper.UrlEncode(Resources.Resource.CONFIG_IDENTITY_TOKEN_CONFIRM_DELETE)}'); return false;";

        // The list is rebuilt on every init, before view state and posted values are applied, so
        // the reader chosen on the previous request can still be selected on postback.
        List<HBReader> readers = HBReader.FindAll();
        foreach (HBReader reader in readers)
        {
            ReaderDropdown.Items.Add(new ListItem(reader.DisplayName + " (" + reader.EntryName + ")", reader.EntryName));
        }
        // With no readers, the single item has an empty value, which ButtonStart_OnClick rejects.
        if (readers.Count == 0)
        {
            ReaderDropdown.Text = Resources.Resource.CONFIG_IDENTITY_MSG_PLEASE_CONNECT_READER;
            ReaderDropdown.Items.Add(new ListItem(Resources.Resource.CONFIG_IDENTITY_NO_READER_FOUND, ""));
        }

        // The identity name becomes the second field of the Enroll command.
        _idName = Request.QueryString["ID"];
        _identity = new HBIdentity(Request.QueryString["Identity"]);

        if (!IsPostBack)
        {
            // On first load, a "new" token has no stored token yet; an existing token's name goes
            // into HiddenFieldToken so that later postbacks can find it again.
            if (!String.IsNullOrWhiteSpace(Request.QueryString["Token"]))
            {
                if (Request.QueryString["Token"] != "new")
                {
                    _token = _identity.GetTokenByName(Request.QueryString["Token"]);
                    ConfigTokenTab.Title = _token.Description;
                    ConfigTokenTab.Subtitle = _token.TypeDescription;
                    HiddenFieldToken.Value = _token.Name;
                }
                else ConfigTokenTab.Title = Request.QueryString["TokenName"];
            }
            Console.Text = Resources.Resource.CONFIG_IDENTITY_TOKEN_ENROLL_DESC;
        }
        else
        {
            // Page_Init runs before posted values are loaded into controls, so the token name is
            // read straight from the form rather than from HiddenFieldToken.Value.
            if (Request.QueryString["Token"] != "new")
            {
                _token = _identity.GetTokenByName(Request.Form[HiddenFieldToken.UniqueID]);
                ConfigTokenTab.Title = _token.Name;
                ConfigTokenTab.Subtitle = _token.TypeDescription;
            }
            else
            {
                ConfigTokenTab.Title = HiddenFieldToken.Value;
                ConfigTokenTab.Subtitle = Request.QueryString["TokenName"];
            }
        }
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        var reader = HBReader.FindReaderByName(ReaderDropdown.SelectedValue);
        if (reader != null && reader.HasOptions)
        {
            OptionDropDown.Items.Clear();
            OptionPanel.Visible = true;
            foreach (var option in reader.OptionsList)
            {
                OptionDropDown.Items.Add(new ListItem(GetLocalizedOption(option), option));
            }
        }
        else
        {
            OptionPanel.Visible = false;
        }
    }

    /// <summary>
    /// The match ignores case, so "FingerX3" gets the three-time text; an unknown option gets empty
    /// display text but keeps its raw value.
    /// </summary>
    private static string GetLocalizedOption(string option)
    {
        switch (option.ToLower())
        {
            case "finger": return Resources.Resource.CONFIG_TOKEN_OPTION_FINGER_ONE_TIME;
            case "fingerx3": return Resources.Resource.CONFIG_TOKEN_OPTION_FINGER_THREE_TIME;
            case "rfid": return Resources.Resource.CONFIG_TOKEN_OPTION_RFID;
            default: return string.Empty;
        }
    }


    /// <summary>
    /// These fields live for one request only and are rebuilt by Page_Init or by the handlers.
    /// </summary>
    private HBIdentity.Token _token;
    private HBIdentity _identity;
    private HBReader _reader;
    private string _idName;

    /// <summary>
    /// The reader comes from HiddenFieldReader, which ButtonStart_OnClick sets, so polling follows
    /// the reader chosen at start even if the dropdown changes later.
    /// </summary>
    public void Loop()
    {
        _reader = HBReader.FindReaderByName(HiddenFieldReader.Value);
        if (String.IsNullOrWhiteSpace(_reader.CommandDone))
        {
            Console.Text = String.IsNullOrWhiteSpace(_reader.ConsoleOut) ? Resources.Resource.CONFIG_IDENTITY_READER_INITIALIZING : _reader.LocalizedConsoleOut;
            ConsoleUpdatePanel.Update();
        }
        // CommandDone and ConsoleOut are reset before leaving, so the next enrollment on this
        // reader does not see this result.
        if (!String.IsNullOrWhiteSpace(_reader.CommandDone))
        {
            _reader.CommandDone = "";
            _reader.ConsoleOut = "";

            Console.Text = Resources.Resource.CONFIG_IDENTITY_READER_TOKEN_READ;

            ButtonStart.Pressed = false;
            Master.Back();
        }
    }

    protected void ButtonDelteToken_OnClick(object sender, EventArgs e)
    {
        _identity = new HBIdentity(Request.QueryString["Identity"]);
        _token = _identity.GetTokenByName(HiddenFieldToken.Value);
        _identity.RemoveToken(_token.Name);
        Master.Back();
    }

    protected void Timer_Tick(object sender, EventArgs e)
    {
        Loop();
    }

    protected void ButtonStart_OnClick(object sender, EventArgs e)
    {
        // An empty value means the placeholder item added when no reader was found.
        if (String.IsNullOrWhiteSpace(ReaderDropdown.SelectedValue))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", $"altavioAlert('{Visi2Helper.UrlEncode(Resources.Resource.CONFIG_IDENTETIES_READER_MSG_NO_READER)}');", true);
            return;
        }
        _token = _identity.GetTokenByName(HiddenFieldToken.Value);
        _reader = HBReader.FindReaderByName(ReaderDropdown.SelectedValue);
        // Old results are cleared before the new command, so Loop cannot mistake a previous
        // completion for this one.
        _reader.CommandDone = "";
        _reader.ConsoleOut = "";
        if (_reader.Disabled)
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", $"altavioAlert('{Visi2Helper.UrlEncode(Resources.Resource.CONFIG_IDENTITY_MSG_READER_IS_DEACTIVATED)}');", true);
            Console.Text = Resources.Resource.CONFIG_IDENTITY_MSG_READER_IS_DEACTIVATED;
            return;
        }
        // Fields are joined with "|": for a new token, Enroll|A|7|Card|rfid from identity "A",
        // next ID 7, TokenName "Card" and option "rfid"; an existing token uses its query name and
        // leaves the name field empty.
        if (Request.QueryString["Token"] == "new") _reader.Command = "Enroll|" + _idName + "|" + HBIdentities.GetNextTokenID() +
            "|" + Request.QueryString["TokenName"] + "|" + (OptionDropDown.SelectedValue ?? "");
        else _reader.Command = "Enroll|" + _idName + "|" + Request.QueryString["Token"] + "||" + (OptionDropDown.SelectedValue ?? "");
        // Starts the polling that calls Loop on each tick; the timer's panel is drawn again so the
        // browser gets the running timer.
        TimerAutoPostBack.Enabled = true;
        UpdatePanelAutoPostBack.Update();
        ButtonStart.Pressed = true;
        HiddenFieldReader.Value = ReaderDropdown.SelectedValue;
    }

    /// <summary>
    /// Turns off polling and clears the reader's command and output, so enrollment stops and the
    /// next start begins clean.
    /// </summary>
    protected void ButtonStop_OnClick(object sender, EventArgs e)
    {
        _reader = HBReader.FindReaderByName(ReaderDropdown.SelectedValue);
        ButtonStart.Pressed = false;
        TimerAutoPostBack.Enabled = false;
        UpdatePanelAutoPostBack.Update();
        _reader.CommandDone = "";
        _reader.ConsoleOut = "";
        _reader.Command = "";
        Console.Text = Resources.Resource.CONFIG_IDENTITY_ENROLL_ACTION_ABORTED;
    }

}
