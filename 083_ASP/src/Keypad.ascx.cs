/*
 * Builds an on-screen keypad from settings read through HouseBaseAccess: a text box on top and
 * absolutely positioned Button controls below it, one row per line of the "Keys" setting.
 * Page_Load calls InitKeypad, which shows an error message when the base path is missing and
 * otherwise calls InitKeys to size, colour and place each key. Key clicks only add text on the
 * client through an enterKey script. ButtonOk_Click then passes the text box content to the script
 * runner, clears it and raises ClickOk. HouseBaseAccess must be assigned before Page_Load runs.
 */
using System;
using System.Linq;
using System.Text.RegularExpressions;
using InterfacesAndClasses;
using System.IO;

public partial class UserControls_Keypad : System.Web.UI.UserControl
{
    /// <summary>
    /// Raised after the entered text has been passed to the script runner and the box has been
    /// cleared.
    /// </summary>
    public event EventHandler ClickOk;
    private HouseBaseAccess houseBaseAccess;

    private int buttonWidth;
    private int buttonHeight;
    private string buttonBGColor;
    private string buttonFGColor;
    private string buttonFontFace;
    private string buttonFontSize;
    /// <summary>
    /// When true, the keypad is drawn as a labelled black block and its keys are not shown.
    /// </summary>
    private bool programmingMode = false;

    protected void Page_Load(object sender, EventArgs e)
    {
        this.InitKeypad();
    }

    private void InitKeypad()
    {
        // An empty path and a path that is not an existing directory both end here. KeyPad then
        // holds only the error text and the path.
        if (string.IsNullOrEmpty(this.houseBaseAccess.HauseBasePath) || !Directory.Exists(this.houseBaseAccess.HauseBasePath))
        {
            this.KeyPad.InnerText = global::Resources.Resource.MSG_ERROR_KEYPAD_NOT_FOUND + " (" + this.houseBaseAccess.HauseBasePath + ")";
            return;
        }

        this.InitKeys();
    }

    public void UpdateDimension()
    {
        // Unlike InitKeys, this falls back to 150 by 230 pixels when the style values are absent.
        var width = this.houseBaseAccess.ReadText("\\Style\\Width", "150");
        var height = this.houseBaseAccess.ReadText("\\Style\\Height", "230");
        this.KeyPad.Attributes["style"] = "position:relative;width:" + width + "px;height:" + height + "px;background-color:black;color:white";
    }

    private void InitKeys()
    {
        try
        {

            {
                bool hidePasswords;
                // The text box switches to password mode only when the "Password" setting parses
                // as true. Text that cannot be parsed leaves the input visible.
                if (bool.TryParse(this.houseBaseAccess.ReadText("Password", "false"), out hidePasswords))
                {
                    if (hidePasswords)
                    {
                        this.KeyPadTextBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password;
                    }
                }
            }

            // One line per row of buttons; single characters become keys and "[name]" becomes one
            // named key. Rows are split on CRLF or LF.
            var keys = this.houseBaseAccess.ReadText("Keys", "123\r\n456\r\n789\r\n[C]0[OK]");
            var lineSplitter = new Regex("\r?\n");

            #region Set width if defined

            var width = this.houseBaseAccess.ReadText("\\Style\\Width", string.Empty);
            int tempInt;
            if (!string.IsNullOrEmpty(width) && int.TryParse(width, out tempInt))
            {
                // Rows containing "[" are skipped because their length counts bracket characters,
                // not keys. With the default layout and a width of 150, the widest plain row has 3
                // keys, so each button is 50 pixels wide.
                var maxButtonsInRow = 0;

                var lines = lineSplitter.Split(keys);
                foreach (var line in lines)
                {
                    if (!line.Contains("[") && line.Length > maxButtonsInRow)
                    {
                        maxButtonsInRow = line.Length;
                    }
                }

                // If every row contains brackets, maxButtonsInRow stays 0 and the current
                // ButtonWidth value is kept.
                if (maxButtonsInRow > 0)
                {
                    this.buttonWidth = (int.Parse(width) / (maxButtonsInRow));
                }
            }
            #endregion

            #region Set height if defined
            var height = this.houseBaseAccess.ReadText("\\Style\\Height", string.Empty);
            if (!string.IsNullOrEmpty(height) && int.TryParse(height, out tempInt))
            {
                var linesCounts = lineSplitter.Split(keys).Length;

                if (linesCounts > 0)
                {
                    // The text box height is subtracted first. With a height of 230, no font size
                    // (so a text box of 30) and four rows, each button is (230 - 30) / 4 = 50
                    // pixels high.
                    this.buttonHeight = (int.Parse(height) - this.TextBoxHeight) / (linesCounts);
                }
            }
            #endregion

            // buttonNumber counts rows and sets each key's top offset below the text box.
            // maxColumn counts keys in the current row and sets the left offset.
            var buttonNumber = 0;
            var maxColumn = 0;
            var widestRow = 0;

            foreach (var line in lineSplitter.Split(keys))
            {
                maxColumn = 0;
                for (int i = 0; i < line.Length; i++)
                {
                    var buttonElement = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
                    buttonElement.Attributes["style"] = "position:absolute;top:" + ((buttonNumber * this.buttonHeight) + TextBoxHeight) + "px;left:" + (maxColumn * this.buttonWidth) + "px";
                    var button = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");


                    var value = line.Substring(i, 1);

                    // A "[" starts a named key: the text up to the next "]" becomes its value, and
                    // i jumps to that "]" so the loop increment continues after it. For
                    // "[C]0[OK]", i goes from 0 to 2, then 3 reads "0", then 4 jumps to 7, which
                    // gives three keys.
                    if (value == "[")
                    {
                        //value is Control
                        var start = i + 1;
                        var close = line.IndexOf("]", start);
                        value = line.Substring(start, close - start);
                        i = i + value.Length + 1;

                        //set style

                        var bgColorString = buttonBGColor;
                        var fgColorString = buttonFGColor;

                        // The named keys "C" and "OK" get fixed colours. Any other name can take
                        // its own colours from style entries named after the key plus
                        // "ButtonBGColor" or "ButtonFGColor"; otherwise the control defaults
                        // apply.
                        if (!string.IsNullOrEmpty(value) && value.ToLower() == "c")
                        {
                            bgColorString = "#FFFF88";
                            fgColorString = "#000000";
                            // The value is renamed to "Clear" so the client script receives
                            // "Clear", while the label set below is shortened back to "C".
                            value = "Clear";
                        }
                        else if (!string.IsNullOrEmpty(value) && value.ToLower() == "ok")
                        {
                            bgColorString = "#88FF88";
                            fgColorString = "#000000";
                        }
                        else
                        {
                            if (this.houseBaseAccess.ExistsText("\\Style\\" + value + "ButtonBGColor"))
                            {
                                bgColorString = this.houseBaseAccess.ReadText("\\Style\\" + value + "ButtonBGColor", bgColorString);
                            }
                            if (this.houseBaseAccess.ExistsText("\\Style\\" + value + "ButtonFGColor"))
                            {
                                fgColorString = this.houseBaseAccess.ReadText("\\Style\\" + value + "ButtonFGColor", fgColorString);
                            }
                        }

                        // Colours of named keys pass through Visi2Helper.GetColor, while plain
                        // keys use the stored colour strings as they are.
                        button.Color = Visi2Helper.GetColor(bgColorString);
                        button.TextColor = Visi2Helper.GetColor(fgColorString);
                    }
                    else
                    {
                        button.TextColor = this.buttonFGColor;
                        button.Color = this.buttonBGColor;
                    }






                    button.Text = value;
                    if (value.ToLower() == "clear")
                    {
                        button.Text = "C";
                    }

                    button.Width = buttonWidth;
                    button.Height = this.buttonHeight;
                    button.TextFont = buttonFontFace;
                    button.TextSize = buttonFontSize;
                    // An empty value gets a click that does nothing. Any other value calls the
                    // text box's enterKey function with that value. Both versions return false, so
                    // the click does not post back.
                    button.OnClientClick = "return false";

                    if (!string.IsNullOrEmpty(value))
                    {
                        button.OnClientClick = "enterKey" + KeyPadTextBox.ClientID + "('" + value + "');return false;";
                    }

                    buttonElement.Controls.Add(button);

                    // In programming mode each button is still built but never added to KeyPad, so
                    // the row and column counters still set the overall size.
                    if (!this.programmingMode)
                    {
                        this.KeyPad.Controls.Add(buttonElement);
                    }

                    maxColumn++;
                }
                widestRow = Math.Max(widestRow, maxColumn);
                buttonNumber++;
            }

            // widestRow holds the button count of the widest row, so the overall width follows
            // the widest line of the layout.
            var calculatedWidth = widestRow * (this.buttonWidth);

            // With the default layout above, the keypad is 3 × 50 = 150 pixels wide and 4 × 50 +
            // 30 = 230 pixels high.
            var calculatedHeight = (buttonNumber * this.buttonHeight) + TextBoxHeight;

            this.KeyPad.Attributes["style"] = "position:relative;width:" + calculatedWidth + "px;height:" + calculatedHeight + "px";

            this.KeyPadTextBox.Height = TextBoxHeight;
            this.KeyPadTextBox.Attributes["style"] = "width:" + calculatedWidth + "px;";
            // Border-box sizing keeps padding and border inside the computed width, so the text
            // box lines up with the key grid.
            this.KeyPadTextBox.Attributes["style"] += "font-size:" + this.ButtonFontSize + "px;"
                                                   + "-moz-box-sizing:border-box;"
                                                   + "-webkit-box-sizing: border-box;"
                                                   + "box-sizing:border-box;";
            this.DivInnerInfo.Attributes["style"] = "display:none";
            this.DivInnerInfo.InnerText = "";
            if (this.programmingMode)
            {
                this.KeyPad.Attributes["style"] += ";background-color:black;color:white";
                this.KeyPadTextBox.Attributes["style"] += ";display:none";
                this.DivInnerInfo.Attributes["style"] = "color:white";
                this.DivInnerInfo.InnerHtml = "Keypad";
            }
        }
        catch (Exception ex)
        {
            // Any failure while building the keys is rethrown wrapped in a new exception, with the
            // original kept as the inner exception.
            throw new Exception("Fehler beim Initialisieren des Keypads", ex);
        }
    }

    protected void ButtonOk_Click(object sender, EventArgs e)
    {
        // The whole entered string goes to the script runner under the name "Prg" for the node at
        // the base path. The box is then cleared before ClickOk fires.
        ScriptRunner.ScriptRunnerWrapper.RunScript(new HouseBaseData.HBNode(this.houseBaseAccess.HauseBasePath), "Prg", null, this.KeyPadTextBox.Text);
        this.KeyPadTextBox.Text = string.Empty;

        if (this.ClickOk != null)
        {
            this.ClickOk(sender, e);
        }
    }




    public HouseBaseAccess HouseBaseAccess
    {
        get { return this.houseBaseAccess; }
        set { this.houseBaseAccess = value; }
    }

    public int ButtonHeight
    {
        get { return this.buttonHeight; }
        set { this.buttonHeight = value; }
    }

    public int ButtonWidth
    {
        get { return this.buttonWidth; }
        set { this.buttonWidth = value; }
    }

    public string ButtonBGColor
    {
        get { return this.buttonBGColor; }
        set { this.buttonBGColor = value; }
    }

    public string ButtonFGColor
    {
        get { return this.buttonFGColor; }
        set { this.buttonFGColor = value; }
    }

    public string ButtonFontFace
    {
        get { return this.buttonFontFace; }
        set { this.buttonFontFace = value; }
    }

    public string ButtonFontSize
    {
        get { return this.buttonFontSize; }
        set { this.buttonFontSize = value; }
    }

    public int TextBoxHeight
    {
        get
        {
            int asInt;
            // With a numeric font size, the text box is 14 pixels taller than the font, so "16"
            // gives 30. Otherwise the height is 30.
            if (!string.IsNullOrEmpty(this.ButtonFontSize) && int.TryParse(ButtonFontSize, out asInt))
            {
                return asInt + 14;
            }
            return 30;
        }
    }

    public bool ProgrammingMode
    {
        get { return this.programmingMode; }
        set { this.programmingMode = value; }
    }
}
