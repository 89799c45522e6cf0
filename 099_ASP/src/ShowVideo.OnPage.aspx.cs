/*
 * Lists the video sources as buttons and keeps a source-exclusivity line in each source's
 * configuration, numbered by the source's position on the page. Page_Load switches to a fixed-size
 * PDA layout when Pda=1 and sets the culture on every request. On the first request only, it runs
 * Initialization and shows SpanDefault to users with house-config permission. Initialization marks
 * F1–F4 as not available unless the fullscreen state is "1", hides the ten empty buttons, fills up
 * to 21 source buttons from AudioVideo rows ordered by SortOrder, rewrites each row's
 * YesSource/NotSource line to the button's 1-based position, and writes the table back.
 * RestartPlayer and RefreshInformation each send a socket message with "-1" in every slot but one.
 */
using ScriptRunner;
using System;
using System.Collections.Generic;
using System.Data;
using System.Text.RegularExpressions;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using static HouseData;
using static AltaVio;
using static System.Convert;
using static Tools;
using static UserManagement;

public partial class Panels_Computer_Video_ShowVideo : Page
{
    protected void Page_Load(object Sender, EventArgs E)
    {
        // Determine URL parameters

        Dictionary<string, string> parameters = GetURLParameters(Request.Url.Query);
        // PDA handling runs before the IsPostBack return, so the 440×160 panel size and IsPdaMode
        // = "1" are applied on postbacks too.
        if (parameters.TryGetValue("Pda", out string pda) && pda == "1" )
        {
            // Hide navigation panel, because in PDA we use own window and avoids
            // getting to another navigation to maintain the same page status until
            // program exit.

            LoadedFromPanel = GetPanelConfiguration(Request.Url.AbsoluteUri);

            LoadedFromPanel.Settings.PanelWidth = 440;
            LoadedFromPanel.Settings.PanelHeight = 160;

            IsPdaMode.Value = "1";
        }

        SetCulture(Session);

        // Initialization reads and writes the AudioVideo table, so returning here keeps it to the
        // first load.
        if (IsPostBack)
            return;

        Initialization(Session);

        if (UserHasHouseConfigPermission())
            SpanDefault.Attributes.Add("style", "");
        else
            SpanDefault.Attributes.Add("style", "display:none");
    }

    public static void RestartPlayer()
    {
        // Only the video-fullscreen slot carries a command; every other slot is "-1".
        DBHelper.SendSocketMessage(
            "-1",   // PanelId
            "-1",   // PanelCommandId
            "-1",   // Command
            "-1",   // Sound Control Command
            "-1",   // Media Player Command
            "GUIVideoFullscreenState.restart-player", // Video Fullscreen Command
            "-1",   // Clock Command
            "-1",   // Weather Command
            "-1",   // X
            "-1" ); // Y
    }

    public void Initialization(HttpSessionState Session)
    {
        // Video fullscreen mode (GUIVideoFullscreen)

        // GUI video fullscreen target is the AltaVio solution host machine, not the client machine or the server machine.
        // This is because is possible to configure a remote media player database and a remote media library,
        // but the GUI for fullscreen video is always local.

        try
        {
            // Only the reply "1" keeps the F1–F4 buttons usable; any other reply, or an exception,
            // gives each of them the NOT_AVAILABLE text and an empty tooltip.
            string command = SingleEntryProvider("VideoFullScreen Get state");

            if (command != "1") // Unknown state
            {
                // Disable UI elements

                ButtonF1.Text = Resource.NOT_AVAILABLE;
                ButtonF1.Tooltip = "";

                ButtonF2.Text = Resource.NOT_AVAILABLE;
                ButtonF2.Tooltip = "";

                ButtonF3.Text = Resource.NOT_AVAILABLE;
                ButtonF3.Tooltip = "";

                ButtonF4.Text = Resource.NOT_AVAILABLE;
                ButtonF4.Tooltip = "";
            }
        }
        catch
        {
            // Disable UI elements

            ButtonF1.Text = Resource.NOT_AVAILABLE;
            ButtonF1.Tooltip = "";

            ButtonF2.Text = Resource.NOT_AVAILABLE;
            ButtonF2.Tooltip = "";

            ButtonF3.Text = Resource.NOT_AVAILABLE;
            ButtonF3.Tooltip = "";

            ButtonF4.Text = Resource.NOT_AVAILABLE;
            ButtonF4.Tooltip = "";
        }

        // Hide Empty buttons

        ButtonEmpty1.Visible = false;
        ButtonEmpty2.Visible = false;
        ButtonEmpty3.Visible = false;
        ButtonEmpty4.Visible = false;
        ButtonEmpty5.Visible = false;
        ButtonEmpty6.Visible = false;
        ButtonEmpty7.Visible = false;
        ButtonEmpty8.Visible = false;
        ButtonEmpty9.Visible = false;
        ButtonEmpty10.Visible = false;

        // Sources buttons

        List<UserControls_Button> sourceButtons = new List<UserControls_Button>
        {
            ButtonSource1,  ButtonSource2,  ButtonSource3,  ButtonSource4,  ButtonSource5,
            ButtonSource6,  ButtonSource7,  ButtonSource8,  ButtonSource9,  ButtonSource10,
            ButtonSource11, ButtonSource12, ButtonSource13, ButtonSource14, ButtonSource15,
            ButtonSource16, ButtonSource17, ButtonSource18, ButtonSource19, ButtonSource20,
            ButtonSource21
        };

        // The access clause becomes "1 = 1" for administrators (case-insensitive) and "1 = 0"
        // otherwise, so Administrator-level sources are listed only for administrators.
        using (DataTable dataTable = QueryHouse(
            "AudioVideo.Name AS Name" + Environment.NewLine +
            ",AudioVideo.TypedPicture AS TypedPicture" + Environment.NewLine +
            ",SortOrder" + Environment.NewLine +
            ",Configuration" + Environment.NewLine +
            "FROM AudioVideo" + Environment.NewLine +
            "WHERE AudioVideo.Category = 'Video-Source'" + Environment.NewLine +
            "AND AudioVideo.Class = ''" + Environment.NewLine +
            "AND (AudioVideo.AccessLevel != 'Administrator' OR " + (string.Equals(UserAccessLevel, "Administrator", StringComparison.OrdinalIgnoreCase) ? "1 = 1" : "1 = 0") + ")" + Environment.NewLine +
            "ORDER BY SortOrder" ) )
        {
            int videoSourceCount = 0;

            foreach (DataRow dataRow in dataTable.Rows)
            {
                // Show Button

                if (videoSourceCount < 21)
                    sourceButtons[videoSourceCount].Visible = true;
                else 
                    break;

                // Source Name

                string accessoryName = EffectiveNameProvider(dataRow.Table.Columns, dataRow.ItemArray);

                sourceButtons[videoSourceCount].Text = FormatButtonText(accessoryName);

                // The effective name replaces Name in the row and is written back by UpdateTable.
                dataRow["Name"] = accessoryName;

                // TypedPicture

                string picture = dataRow["TypedPicture"].ToString().Trim();

                // An empty TypedPicture clears the symbol; otherwise Picture converts the value.
                if (picture == "")
                    sourceButtons[videoSourceCount].Symbol = "";
                else
                    sourceButtons[videoSourceCount].Symbol = Picture(picture);

                // Handle video source uniqueness: "Input source must be exclusive (YesSource<n> / NotSource<n>)?"

                string configuration = dataRow["Configuration"].ToString().Trim() + "\r\n";

                // Only the first YesSource line and the first NotSource line are considered,
                // because Regex.Match returns the earliest match.
                string eqPattern = @"(?m)^(YesSource)(\d+)(.*)$";
                string neqPattern = @"(?m)^(NotSource)(\d+)(.*)$";

                Match eqmatch = Regex.Match(configuration, eqPattern);
                Match neqMatch = Regex.Match(configuration, neqPattern);

                if (!neqMatch.Success && !eqmatch.Success)
                {
                    // A row with neither line gets a NotSource line for its position; the fourth
                    // row gets position 4.
                    dataRow["Configuration"] = configuration + NotSourcePattern(videoSourceCount + 1);
                }

                // For the third row with configuration "NotSource1=0:0", the group is "1", not
                // "3": the old line is removed, "NotSource3" is absent, and the stored value is
                // "NotSource3=0:0\r\n".
                if (neqMatch.Success && neqMatch.Groups[2].Value != Convert.ToString(videoSourceCount + 1))
                {
                    string pattern = @"(?m)^" + neqMatch.Groups[0].Value + @"[\r\n]*";
                    string matchText = Regex.Replace(configuration, pattern, "");
                    string currentSource = "NotSource" + (videoSourceCount + 1);

                    // If a line for the current position already exists, the original
                    // configuration, with its added "\r\n", is stored as it is.
                    if (!Regex.IsMatch(matchText, @"(?m)^" + currentSource))
                        dataRow["Configuration"] = (matchText + currentSource + "=0:0 ").Trim() + "\r\n";
                    else
                        dataRow["Configuration"] = configuration;
                }

                // This block also starts from the original configuration, so when both a YesSource
                // line and a NotSource line need renumbering, this result overwrites the NotSource
                // rewrite.
                if (eqmatch.Success && eqmatch.Groups[2].Value != Convert.ToString(videoSourceCount + 1))
                {
                    string pattern = @"(?m)^" + eqmatch.Groups[0].Value + @"[\r\n]*";
                    string matchText = Regex.Replace(configuration, pattern, "");
                    string currentSource = "YesSource" + (videoSourceCount + 1);

                    if (!Regex.IsMatch(matchText, @"(?m)^" + currentSource))
                        dataRow["Configuration"] = (matchText + currentSource + "=1:1 ").Trim() + "\r\n";
                    else
                        dataRow["Configuration"] = configuration;
                }

                videoSourceCount++;
            }

            // Save the row column values data.

            DBHelper.UpdateTable("AudioVideo", dataTable);
        }
    }

    /// <summary>
    /// Each segment between "&lt;br /&gt;" tags gets its first character uppercased and is cut to
    /// 18 characters. "living room tv&lt;br /&gt;hdmi" becomes "Living room tv&lt;br /&gt;Hdmi",
    /// and "a very long source name" becomes "A very long source". Empty segments stay empty.
    /// </summary>
    public string FormatButtonText(string Text)
    {
        string[] tokens = Text.Split(new string[] { @"<br />" }, StringSplitOptions.None);

        for (int index = 0; index < tokens.Length; index++)
        {
            string modifiedText = tokens[index];

            if (modifiedText.Length != 0)
                modifiedText = modifiedText.Substring(0, 1).ToUpper() + modifiedText.Substring(1);
            if (modifiedText.Length > 18)
                modifiedText = modifiedText.Substring(0, 18);

            tokens[index] = modifiedText;
        }

        return string.Join(@"<br />", tokens);
    }

    public static void RefreshInformation()
    {
        // Only the Command slot carries "refresh-information"; the rest are "-1".
        DBHelper.SendSocketMessage(
            "-1",   // PanelId
            "-1",   // PanelCommandId
            "refresh-information", // Command
            "-1",   // Sound Control Command
            "-1",   // Media Player Command
            "-1",   // Video Fullscreen Command
            "-1",   // Clock Command
            "-1",   // Weather Command
            "-1",   // X
            "-1" ); // Y
    }
}
