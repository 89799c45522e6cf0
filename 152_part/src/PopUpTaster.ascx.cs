/*
 * Builds a popup that shows one button for each action stored in a house-base entry, plus an
 * optional row of scene-editing buttons, and runs the chosen action as a script or opens a scene
 * or configuration page. Page_Load opens the entry named by the PC query value, then AddStuff lays
 * the buttons out on an absolute-position grid and wires each one to a handler. topMargin and
 * leftMargin are shared layout cursors: AddPanel and AddSceneButton advance them, and Page_Load
 * reads topMargin afterwards to enlarge the popup. Each action handler passes a fixed command name
 * to ExecuteScript, which runs the script and closes the popup.
 */
using System;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_SetTaster_PopUpTaster : Visi2PageBase
{
    /// <summary>
    /// Opened once per request in Page_Load and read by every layout and handler method, so it must
    /// be set before AddStuff runs.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess houseBaseAccess;
    private int topMargin;             // Height of additional content above
    /// <summary>
    /// Starts at -55 so that the first +55 step in AddPanel puts the first button at left 0.
    /// </summary>
    private int leftMargin = -55;      // Width of additional content left
    #region Control events
    protected void Page_Load(object sender, EventArgs e)
    {
        // The PC query value is URL-decoded and joined to the house-base folder; a null value
        // gives just the base folder.
        this.houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(
            GetHouseBaseEntryPath(HttpUtility.UrlDecode(Request.QueryString["PC"])));
        // Referer is only set on the first request, so postbacks from the popup's own buttons
        // leave the stored value unchanged.
        if (!IsPostBack)
            Referer = Request.UrlReferrer == null ? string.Empty :
                Request.UrlReferrer.ToString();
        // Runs on postbacks too, because dynamically added buttons must exist again before
        // postback processing for their Click handlers to fire.
        AddStuff();
        // topMargin is only above 0 once a second row exists, e.g. five action panels give
        // topMargin 55 and a window height of 170 + 55 = 225.
        if (!IsPostBack && topMargin > 0)
            // blow up the Map-PopUp window
            ClientScript.RegisterStartupScript(GetType(), string.Empty,
                ScriptHelper.GetScriptResizeMapPopUp(PopUpInfo.Get(PopUpType.Taster).Type.ToString(),
                    230, 170 + topMargin));
        // Users without the CONFIGTASTER right do not get the configuration button.
        if (!SecurityHelper.HasRight("CONFIGTASTER", null))
            ButtonCfg.Visible = false;
    }

    private static string GetHouseBaseEntryPath(string entry)
    {
        // A missing base path counts as empty, and the comparison below then uses the current
        // directory as the base.
        string basePath = Visi2Helper.HouseBasePath ?? string.Empty;
        string path = basePath + entry;
        // GetFullPath resolves segments such as "..", and trailing separators are trimmed so both
        // paths compare in one form.
        string fullBase = Path.GetFullPath(basePath.Length == 0 ? "." : basePath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        string fullPath = Path.GetFullPath(path.Length == 0 ? "." : path)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        // Accepts the base itself or anything below it; adding the separator stops a sibling such
        // as "C:\base2" matching "C:\base". Any other path is rejected with HTTP 400.
        if (!fullPath.Equals(fullBase, StringComparison.OrdinalIgnoreCase) &&
            !fullPath.StartsWith(fullBase + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
            throw new HttpException(400, "Bad Request");
        // Returns the joined path as it was built, not the normalized one used for the check.
        return path;
    }

    /// <summary>
    /// Adds a panel for each entry key with non-empty text, in a fixed order that sets each
    /// button's grid position.
    /// </summary>
    private void AddStuff()
    {
        if (houseBaseAccess.ReadText("SHORT", "") != "")
            AddPanel("TS", string.Empty, "", new EventHandler(ButtonShortClicked), "1x");
        if (houseBaseAccess.ReadText("LONGPRESS", "") != "")
            AddPanel("TL", string.Empty, "", new EventHandler(ButtonLongClicked), "2x");
        if (houseBaseAccess.ReadText("LONGRELEASE", "") != "")
            AddPanel("", string.Empty, "", new EventHandler(ButtonXLongClicked), "3x");
        if (houseBaseAccess.ReadText("REPEAT", "") != "")
            AddPanel("TR", "Repeat", "T", new EventHandler(ButtonRepClicked),
                "Repeat Action");
        if (houseBaseAccess.ReadText("ON", "") != "")
            AddPanel("", "On", "0010", new EventHandler(ButtonOnClicked),
                "On Taster");
        if (houseBaseAccess.ReadText("ON LONG", "") != "")
            AddPanel("", "Long", "0010", new EventHandler(ButtonOnLongClicked),
                "On Long-Press");
        if (houseBaseAccess.ReadText("ON REPEAT", "") != "")
            AddPanel("", "Repeat", "0010", new EventHandler(ButtonOnRepClicked),
                "On Taster Repeat");
        if (houseBaseAccess.ReadText("OFF", "") != "")
            AddPanel("", "Off", "0009", new EventHandler(ButtonOffClicked),
                "Off Taster");
        if (houseBaseAccess.ReadText("OFF LONG", "") != "")
            AddPanel("", "Long", "0009", new EventHandler(ButtonOffLongClicked),
                "Off Long-Press");
        if (houseBaseAccess.ReadText("OFF REPEAT", "") != "")
            AddPanel("", "Repeat", "0009", new EventHandler(ButtonOffRepClicked),
                "Off Taster Repeat");
        if (houseBaseAccess.ReadText("BOTH", "") != "")
            AddPanel("", "Both", "0013", new EventHandler(ButtonBothClicked),
                "On and Off Taster");
        if (houseBaseAccess.ReadText("BRIGHT", "") != "")
            AddPanel("", "Brt", "0019", new EventHandler(ButtonBrtClicked),
                null);
        if (houseBaseAccess.ReadText("DIM", "") != "")
            AddPanel("", "Dim", "C", new EventHandler(ButtonDimClicked),
                null);
        if (houseBaseAccess.ReadText("PRESS", "") != "")
            AddPanel("", string.Empty, "", new EventHandler(ButtonPressClicked),
                "Press Taster");
        if (houseBaseAccess.ReadText("RELEASE", "") != "")
            AddPanel("", string.Empty, "", new EventHandler(ButtonRelClicked),
                "Release Taster");
        AddSceneButtons();
        // Shows the message when neither action panels nor scene buttons were added.
        if (ContentDiv.Controls.Count == 0)
            ContentDiv.InnerText = "No actions available   ";
    }

    /// <summary>
    /// Places each panel on a grid of four columns 55 px apart: left runs 0, 55, 110, 165, and a
    /// fifth panel wraps to left 0 with top raised by 55.
    /// </summary>
    private void AddPanel(string symKey, string text, string symText, EventHandler eventHandler,
        string tooltip)
    {
        leftMargin += 55;
        if (leftMargin > 165)
        {
            topMargin += 55;
            leftMargin = 0;
        }
        Panel panel = new Panel();
        panel.Attributes.Add("style",
            "position: absolute; " +
            "top: " + topMargin + "px; " +
            "left: " + leftMargin + "px;");
        UserControls_Button button =
            (UserControls_Button)LoadControl(Visi2Constants.button);
        // Empty symbol or caption values leave the button's own defaults unchanged.
        if (!String.IsNullOrEmpty(symText)) button.Symbol = symText;
        if (!String.IsNullOrEmpty(text)) button.Text = text;
        button.Click += eventHandler;
        button.Tooltip = tooltip;
        // A null tooltip is treated as empty when concatenated, so the tooltip then starts with
        // the three spaces and the text stored under symKey.
        button.Tooltip += "   " + houseBaseAccess.ReadText(symKey, string.Empty);
        button.TextSize = "18";
        button.TextY = 12;
        panel.Controls.Add(button);
        ContentDiv.Controls.Add(panel);
    }

    /// <summary>
    /// Unlike AddPanel this never wraps, which is enough for the three scene buttons
    /// AddSceneButtons can add, at left 0, 55 and 110.
    /// </summary>
    private void AddSceneButton(string menuInfo, string symText, EventHandler eventHandler,
        string tooltip, bool enabled)
    {
        leftMargin += 55;
        Panel panel = new Panel();
        panel.Attributes.Add("style",
            "position: absolute; " +
            "top: " + topMargin + "px; " +
            "left: " + leftMargin + "px;" +
            "width: 20px; height: 50px");
        UserControls_Button button = (UserControls_Button)
            LoadControl(Visi2Constants.button);
        // A disabled button gets no Click handler or tooltip and is only drawn at 30% opacity.
        if (enabled)
        {
            if (!String.IsNullOrEmpty(symText)) button.Symbol = symText;
            button.Click += eventHandler;
            button.Tooltip = tooltip;
            button.Tooltip += "   " + menuInfo;
        }
        else
            button.Opaque = "30%";
        panel.Controls.Add(button);
        ContentDiv.Controls.Add(panel);
    }

    /// <summary>
    /// The scene row appears only when one of the three entries contains one of the listed closing
    /// tags; it then starts 80 px lower, at left 0.
    /// </summary>
    private void AddSceneButtons()
    {
        string taster1 = houseBaseAccess.ReadText("SHORT", string.Empty);
        string taster2 = houseBaseAccess.ReadText("ON", string.Empty);
        string taster3 = houseBaseAccess.ReadText("OFF", string.Empty);
        if (taster1.Contains("</LR1>") || taster1.Contains("</TL1>") ||
            taster2.Contains("</MR1>") || taster2.Contains("</TM1>") ||
            taster3.Contains("</DR1>") || taster3.Contains("</TD1>"))
        {
            topMargin += 80;
            leftMargin = -55;
            // Each button is enabled only when its text contains "MAIN LEVEL" or "MOOD LEVEL", the
            // two cases ExecuteEditScene can parse.
            if (houseBaseAccess.ReadText("SHORT", "") != "")
                AddSceneButton(taster1, "S", new EventHandler(ButtonEditSceneShortClicked),
                    "Edit Scene (Short-Press)",
                    taster1.Contains("MAIN LEVEL") || taster1.Contains("MOOD LEVEL"));
            if (houseBaseAccess.ReadText("ON", "") != "")
                AddSceneButton(taster2, "L", new EventHandler(ButtonEditSceneLongClicked),
                    "Edit Scene (Long-Press)",
                    taster2.Contains("MAIN LEVEL") || taster2.Contains("MOOD LEVEL"));
            if (houseBaseAccess.ReadText("OFF", "") != "")
                AddSceneButton(taster3, "X", new EventHandler(ButtonEditSceneXLongClicked),
                    "Edit Scene (Extra Long-Press)",
                    taster3.Contains("MAIN LEVEL") || taster3.Contains("MOOD LEVEL"));
        }
    }

    protected void ButtonEditSceneShortClicked(object sender, EventArgs e)
    {
        ExecuteEditScene("SHORT");
    }

    protected void ButtonEditSceneLongClicked(object sender, EventArgs e)
    {
        ExecuteEditScene("LONG");
    }

    protected void ButtonEditSceneXLongClicked(object sender, EventArgs e)
    {
        ExecuteEditScene("XLONG");
    }

    /// <summary>
    /// Takes the program id between the first "&lt;PRG&gt;" and "&lt;/PRG&gt;" after the
    /// "&lt;SRT&gt;" (main level) or "&lt;DIM" (mood level) marker. For example "MAIN
    /// LEVEL&lt;SRT&gt;x&lt;PRG&gt;42&lt;/PRG&gt;" gives "42". Without a matching marker or tag
    /// nothing happens.
    /// </summary>
    protected void ExecuteEditScene(string prgName)
    {
        string prgInfo = houseBaseAccess.ReadText(prgName, string.Empty);
        int pos1 = -1;
        if (prgInfo.Contains("MAIN LEVEL"))
            pos1 = prgInfo.IndexOf("<SRT>");
        else if (prgInfo.Contains("MOOD LEVEL"))
            pos1 = prgInfo.IndexOf("<DIM");
        if (pos1 >= 0)
            pos1 = prgInfo.IndexOf("<PRG>", pos1);
        if (pos1 < 0)
            return;
        // Moves pos1 past the opening tag so the substring holds only the id.
        pos1 += "<PRG>".Length;
        int pos2 = prgInfo.IndexOf("</PRG>", pos1);
        if (pos2 < 0)
            return;
        string prgId = prgInfo.Substring(pos1, pos2 - pos1);
        // Opens the scene editor in the parent page with the URL-encoded id and the stored
        // Referer.
        ClientScript.RegisterStartupScript(GetType(), string.Empty,
            ScriptHelper.GetScriptNewParentPage("EditScene.aspx?PC=" +
                Visi2Helper.UrlEncode(prgId), string.Empty, Referer));
    }

    protected void ButtonShortClicked(object sender, EventArgs e)
    {
        ExecuteScript("SHORT");
    }

    protected void ButtonLongClicked(object sender, EventArgs e)
    {
        ExecuteScript("LONG");
    }

    protected void ButtonXLongClicked(object sender, EventArgs e)
    {
        ExecuteScript("XLONG");
    }

    protected void ButtonRepClicked(object sender, EventArgs e)
    {
        ExecuteScript("REPEAT");
    }

    protected void ButtonOnClicked(object sender, EventArgs e)
    {
        ExecuteScript("ON");
    }

    protected void ButtonOnLongClicked(object sender, EventArgs e)
    {
        ExecuteScript("ON LONG");
    }

    protected void ButtonOnRepClicked(object sender, EventArgs e)
    {
        ExecuteScript("ON REPEAT");
    }

    protected void ButtonOffClicked(object sender, EventArgs e)
    {
        ExecuteScript("OFF");
    }

    protected void ButtonOffLongClicked(object sender, EventArgs e)
    {
        ExecuteScript("OFF LONG");
    }

    protected void ButtonOffRepClicked(object sender, EventArgs e)
    {
        ExecuteScript("OFF REPEAT");
    }

    protected void ButtonBothClicked(object sender, EventArgs e)
    {
        ExecuteScript("BOTH");
    }

    protected void ButtonBrtClicked(object sender, EventArgs e)
    {
        ExecuteScript("BRIGHT");
    }

    protected void ButtonDimClicked(object sender, EventArgs e)
    {
        ExecuteScript("DIM");
    }

    protected void ButtonPressClicked(object sender, EventArgs e)
    {
        ExecuteScript("PRESS");
    }

    protected void ButtonRelClicked(object sender, EventArgs e)
    {
        ExecuteScript("RELEASE");
    }

    /// <summary>
    /// For entry name "Hall" and command "ON" the script text is "EXECUTE HIDENAME Hall &lt;&lt;
    /// ON&gt;&gt;".
    /// </summary>
    protected void ExecuteScript(string cmd)
    {
        string script = @"EXECUTE HIDENAME " + houseBaseAccess.EntryName +
            @" << " + cmd + ">>";
        Visi2Helper.ScriptRunner.RunScript(script);
        // The popup is closed right after the script is handed to the runner.
        CloseCurrentMapPopUpSilverlight();
    }
    #endregion
    /// <summary>
    /// Sends the browser to the configuration page, passing the entry name as PC and the stored
    /// Referer as PS.
    /// </summary>
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        string cfgPage = PopUpInfo.Get(PopUpType.Taster).ConfigPage;
        cfgPage += "?PC=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
        cfgPage += "&PS=" + Visi2Helper.UrlEncode(Referer);
        ClientScript.RegisterStartupScript(GetType(), string.Empty,
            @"window.location.href=GetApplicationPath() + '" + cfgPage + @"';", true);
    }
    /// <summary>
    /// Registered as a startup script, so the popup closes when the postback response loads in the
    /// browser.
    /// </summary>
    private void CloseCurrentMapPopUpSilverlight()
    {
        ClientScript.RegisterStartupScript(GetType(), string.Empty,
            ScriptHelper.GetScriptCloseMapPopUp());}
}
