/*
 * Lays out a grid of buttons from a layout string read through a HouseBaseAccess and collects
 * typed input in a text box. The host must set HouseBaseAccess and the button settings before
 * Page_Load. Page_Load calls InitializeKeypad, which checks the configured path and then either
 * shows a message or calls BuildKeypad. BuildKeypad splits the layout into rows, derives the
 * button size from optional total dimensions, and places one loaded button per key in a positioned
 * cell. Most keys get client-side handlers. Empty keys, and keys matching one looked-up value,
 * post back to ButtonOK_Click, which writes two values out and clears the box.
 */
using System;
using System.IO;
using System.Text.RegularExpressions;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public class UserControls_Keypad : UserControl
{
    protected HtmlGenericControl DivInnerInfo;
    protected HiddenField KeyPadValue;
    protected TextBox KeyPadTextBox;
    protected HtmlGenericControl KeyPad;

    /// <summary>
    /// Must be set through the HouseBaseAccess property before Page_Load; if it is null,
    /// InitializeKeypad throws on its first line.
    /// </summary>
    private HouseBaseAccess houseBaseAccess;
    /// <summary>
    /// These start as the property values. BuildKeypad replaces them only when the total width or
    /// height in the settings parses as an integer.
    /// </summary>
    private int buttonWidth;
    private int buttonHeight;
    private string buttonBGColor;
    private string buttonFGColor;
    private string buttonFontFace;
    private bool programmingMode;

    protected void Page_Load(object sender, EventArgs e)
    {
        InitializeKeypad();
    }

    private void InitializeKeypad()
    {
        // An empty path or a directory that does not exist stops the build, so no buttons are
        // created.
        if (string.IsNullOrEmpty(houseBaseAccess.HauseBasePath) || !Directory.Exists(houseBaseAccess.HauseBasePath))
        {
            KeyPad.InnerText = StringResources.StringLookup.hydkBVKUwe(9672) + houseBaseAccess.HauseBasePath + StringResources.StringLookup.hydkBVKUwe(9734);
            return;
        }
        BuildKeypad();
    }

    /// <summary>
    /// Inserts the two settings into a KeyPad attribute exactly as read, with no number parsing.
    /// Each read falls back to its own default.
    /// </summary>
    public void UpdateDimension()
    {
        string width = houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(9740), StringResources.StringLookup.hydkBVKUwe(9768));
        string height = houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(9778), StringResources.StringLookup.hydkBVKUwe(9808));
        KeyPad.Attributes[StringResources.StringLookup.hydkBVKUwe(9818)] =
            StringResources.StringLookup.hydkBVKUwe(9832) + width +
            StringResources.StringLookup.hydkBVKUwe(9884) + height +
            StringResources.StringLookup.hydkBVKUwe(9908);
    }

    private void BuildKeypad()
    {
        try
        {
            bool hideInput;
            // Only a value that parses as true switches the box to password mode; a false or
            // unparsable value leaves the box unchanged.
            if (bool.TryParse(houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(9986), StringResources.StringLookup.hydkBVKUwe(10006)), out hideInput) && hideInput)
            {
                KeyPadTextBox.TextMode = TextBoxMode.Password;
            }

            string layout = houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(10020), StringResources.StringLookup.hydkBVKUwe(10032));
            Regex rowSeparator = new Regex(StringResources.StringLookup.hydkBVKUwe(10082));
            int parsed;

            string totalWidth = houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(10090), string.Empty);
            if (!string.IsNullOrEmpty(totalWidth) && int.TryParse(totalWidth, out parsed))
            {
                int longestRow = 0;
                foreach (string row in rowSeparator.Split(layout))
                {
                    // Rows that contain the looked-up marker are skipped. Length counts raw
                    // characters, including those of bracketed keys. For example, a total of 310
                    // and a longest row of 3 characters gives 310 / 3 = 103, truncated.
                    if (!row.Contains(StringResources.StringLookup.hydkBVKUwe(10118)) && row.Length > longestRow)
                    {
                        longestRow = row.Length;
                    }
                }
                if (longestRow > 0)
                {
                    buttonWidth = int.Parse(totalWidth) / longestRow;
                }
            }

            string totalHeight = houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(10124), string.Empty);
            if (!string.IsNullOrEmpty(totalHeight) && int.TryParse(totalHeight, out parsed))
            {
                // Regex.Split returns at least one element, so this is at least 1. For example, a
                // total of 230 and 4 rows gives (230 - 30) / 4 = 50, which reserves the same 30
                // that is added to each cell's row offset and to padHeight.
                int rowCount = rowSeparator.Split(layout).Length;
                if (rowCount > 0)
                {
                    buttonHeight = (int.Parse(totalHeight) - 30) / rowCount;
                }
            }

            int rowIndex = 0;
            int maxColumns = 0;
            foreach (string row in rowSeparator.Split(layout))
            {
                int columnIndex = 0;
                for (int position = 0; position < row.Length; position++)
                {
                    HtmlGenericControl cell = new HtmlGenericControl(StringResources.StringLookup.hydkBVKUwe(10154));
                    // The row offset is rowIndex * buttonHeight + 30 and the column offset is
                    // columnIndex * buttonWidth. With 50-high, 30-wide buttons, row 2, column 1
                    // gives 130 and 30.
                    cell.Attributes[StringResources.StringLookup.hydkBVKUwe(10164)] =
                        StringResources.StringLookup.hydkBVKUwe(10178) + (rowIndex * buttonHeight + 30) +
                        StringResources.StringLookup.hydkBVKUwe(10226) + (columnIndex * buttonWidth) +
                        StringResources.StringLookup.hydkBVKUwe(10246);

                    UserControls_Button button = (UserControls_Button)LoadControl(StringResources.StringLookup.hydkBVKUwe(10254));
                    string key = row.Substring(position, 1);
                    // The key is the text up to the next closing marker, and position jumps to
                    // that marker; the loop's ++ then steps past it. For example, an opening
                    // marker at 2 with a 3-character key sets position to 6, and the next key
                    // starts at 7. If there is no closing marker, IndexOf returns -1, Substring
                    // throws, and the catch below wraps the error.
                    if (key == StringResources.StringLookup.hydkBVKUwe(10310))
                    {
                        int start = position + 1;
                        int end = row.IndexOf(StringResources.StringLookup.hydkBVKUwe(10316), start);
                        key = row.Substring(start, end - start);
                        position = position + key.Length + 1;

                        string backColor = buttonBGColor;
                        string foreColor = buttonFGColor;
                        // Two keys, compared case-insensitively, get fixed colors, and the first
                        // also gets a new key text. Any other bracketed key uses per-key color
                        // settings when they exist, falling back to the defaults. Bracketed colors
                        // pass through Visi2Helper.GetColor, while single-character keys take the
                        // raw default strings.
                        if (!string.IsNullOrEmpty(key) && key.ToLower() == StringResources.StringLookup.hydkBVKUwe(10322))
                        {
                            backColor = StringResources.StringLookup.hydkBVKUwe(10328);
                            foreColor = StringResources.StringLookup.hydkBVKUwe(10346);
                            key = StringResources.StringLookup.hydkBVKUwe(10364);
                        }
                        else if (!string.IsNullOrEmpty(key) && key.ToLower() == StringResources.StringLookup.hydkBVKUwe(10378))
                        {
                            backColor = StringResources.StringLookup.hydkBVKUwe(10386);
                            foreColor = StringResources.StringLookup.hydkBVKUwe(10404);
                        }
                        else
                        {
                            if (houseBaseAccess.ExistsText(StringResources.StringLookup.hydkBVKUwe(10422) + key + StringResources.StringLookup.hydkBVKUwe(10440)))
                            {
                                backColor = houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(10470) + key + StringResources.StringLookup.hydkBVKUwe(10488), backColor);
                            }
                            if (houseBaseAccess.ExistsText(StringResources.StringLookup.hydkBVKUwe(10518) + key + StringResources.StringLookup.hydkBVKUwe(10536)))
                            {
                                foreColor = houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(10566) + key + StringResources.StringLookup.hydkBVKUwe(10584), foreColor);
                            }
                        }
                        button.Color = Visi2Helper.GetColor(backColor);
                        button.TextColor = Visi2Helper.GetColor(foreColor);
                    }
                    else
                    {
                        button.TextColor = buttonFGColor;
                        button.Color = buttonBGColor;
                    }

                    button.Text = key;
                    // Only the visible label changes; the unchanged key still decides the click
                    // handling below.
                    if (key.ToLower() == StringResources.StringLookup.hydkBVKUwe(10614))
                    {
                        button.Text = StringResources.StringLookup.hydkBVKUwe(10628);
                    }
                    button.Width = buttonWidth;
                    button.Height = buttonHeight;
                    button.TextFont = buttonFontFace;

                    // An empty key, for example from an empty bracket pair, or a key equal to the
                    // looked-up value posts back to ButtonOK_Click. Every other key gets client
                    // script that embeds the text box's client ID and the key text as they are.
                    if (!string.IsNullOrEmpty(key) && key.ToLower() != StringResources.StringLookup.hydkBVKUwe(10634))
                    {
                        button.OnClientClick = StringResources.StringLookup.hydkBVKUwe(10642);
                        button.OnMouseUp =
                            StringResources.StringLookup.hydkBVKUwe(10672) + KeyPadTextBox.ClientID +
                            StringResources.StringLookup.hydkBVKUwe(10692) + key +
                            StringResources.StringLookup.hydkBVKUwe(10700);
                    }
                    else
                    {
                        button.Click += new EventHandler(ButtonOK_Click);
                    }

                    cell.Controls.Add(button);
                    // In programming mode the cells and buttons are still built and sized, but
                    // they are never attached to KeyPad, so none appear.
                    if (!programmingMode)
                    {
                        KeyPad.Controls.Add(cell);
                    }
                    columnIndex++;
                }
                // Columns count cells, so a bracketed key counts as one column. A row with one
                // single-character key and one two-letter bracketed key is 2 columns but 5
                // characters long, so padWidth can differ from the configured total width.
                maxColumns = Math.Max(maxColumns, columnIndex);
                rowIndex++;
            }

            // The width uses the widest row's column count.
            int padWidth = maxColumns * buttonWidth;
            // For example, 4 rows of 50 gives 4 * 50 + 30 = 230.
            int padHeight = rowIndex * buttonHeight + 30;
            KeyPad.Attributes[StringResources.StringLookup.hydkBVKUwe(10710)] =
                StringResources.StringLookup.hydkBVKUwe(10724) + padWidth +
                StringResources.StringLookup.hydkBVKUwe(10776) + padHeight +
                StringResources.StringLookup.hydkBVKUwe(10800);
            KeyPadTextBox.Attributes[StringResources.StringLookup.hydkBVKUwe(10808)] = StringResources.StringLookup.hydkBVKUwe(10822);
            DivInnerInfo.Attributes[StringResources.StringLookup.hydkBVKUwe(10870)] = StringResources.StringLookup.hydkBVKUwe(10884);
            DivInnerInfo.InnerText = "";

            if (programmingMode)
            {
                // Appends a looked-up fragment to existing attribute values instead of replacing
                // them.
                KeyPad.Attributes[StringResources.StringLookup.hydkBVKUwe(10912)] = KeyPad.Attributes[StringResources.StringLookup.hydkBVKUwe(10926)] + StringResources.StringLookup.hydkBVKUwe(10940);
                KeyPadTextBox.Attributes[StringResources.StringLookup.hydkBVKUwe(11014)] = KeyPadTextBox.Attributes[StringResources.StringLookup.hydkBVKUwe(11028)] + StringResources.StringLookup.hydkBVKUwe(11042);
                DivInnerInfo.Attributes[StringResources.StringLookup.hydkBVKUwe(11072)] = StringResources.StringLookup.hydkBVKUwe(11086);
                DivInnerInfo.InnerHtml = StringResources.StringLookup.hydkBVKUwe(11112);
            }
        }
        catch (Exception ex)
        {
            // Any failure in the build, including a parse or Substring error, is rethrown wrapped
            // with the original as the inner exception.
            throw new Exception(StringResources.StringLookup.hydkBVKUwe(11128), ex);
        }
    }

    protected void ButtonOK_Click(object sender, EventArgs e)
    {
        // Both writes go through a new HouseBaseAccess on Visi2Helper.FSIReceiver, not the
        // injected instance. The first write sends a value read from the injected instance,
        // defaulting to empty; the second sends the typed text. The box is then emptied.
        new HouseBaseAccess(Visi2Helper.FSIReceiver).WriteText(StringResources.StringLookup.hydkBVKUwe(11208), houseBaseAccess.ReadText(StringResources.StringLookup.hydkBVKUwe(11216), string.Empty));
        new HouseBaseAccess(Visi2Helper.FSIReceiver).WriteText(StringResources.StringLookup.hydkBVKUwe(11226), KeyPadTextBox.Text);
        KeyPadTextBox.Text = string.Empty;
    }

    /// <summary>
    /// Read by BuildKeypad during Page_Load, so this and the other properties must be set before
    /// then.
    /// </summary>
    public HouseBaseAccess HouseBaseAccess
    {
        get { return houseBaseAccess; }
        set { houseBaseAccess = value; }
    }

    public int ButtonHeight
    {
        get { return buttonHeight; }
        set { buttonHeight = value; }
    }

    public int ButtonWidth
    {
        get { return buttonWidth; }
        set { buttonWidth = value; }
    }

    public string ButtonBGColor
    {
        get { return buttonBGColor; }
        set { buttonBGColor = value; }
    }

    public string ButtonFGColor
    {
        get { return buttonFGColor; }
        set { buttonFGColor = value; }
    }

    public string ButtonFontFace
    {
        get { return buttonFontFace; }
        set { buttonFontFace = value; }
    }

    public bool ProgrammingMode
    {
        get { return programmingMode; }
        set { programmingMode = value; }
    }
}
