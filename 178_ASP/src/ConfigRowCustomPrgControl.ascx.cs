/*
 * A user control that shows one custom program row on a configuration page. On init it loads the
 * program text named by Filename through a HouseBaseAccess, fills the row's title and subtitle,
 * and, for scenes, offers a default RunScene program. On each load, and after a text change or a
 * default insert, UpdateOverlay parses the script and rebuilds an image strip: one image per
 * recognised statement, chosen by its function category, or a single notice when the script is not
 * in simple form. Save writes the text back; without the subscription it only clears the stored
 * program when the editor text is blank.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using InterfacesAndClasses2.ScriptRunner;
using InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper;
using VBScriptParser;
using ParserLogic = VBScriptParser.ParserLogic;

public partial class UserControls_Config_ConfigRowCustomPrgControl : System.Web.UI.UserControl
{
    #region PublicMembers

    private string _filename;
    public string Filename { get { return _filename; } set { _filename = value; } }

    private string _title;
    public string Title { get { return _title; } set { _title = value; } }

    private string _subtitle;
    public string Subtitle { get { return _subtitle; } set { _subtitle = value; } }

    /// <summary>
    /// Forwarded to the inner ConfigRowCustomPrg control; this class keeps no copy.
    /// </summary>
    public bool HasDeleteButton { get { return ConfigRowCustomPrg.HasDeleteButton; } set { ConfigRowCustomPrg.HasDeleteButton = value; } }
    public string ConfirmDeleteText { get { return ConfigRowCustomPrg.ConfirmDeleteText; } set { ConfigRowCustomPrg.ConfirmDeleteText = value; } }

    /// <summary>
    /// Raised with this control as sender when the inner row's delete is clicked; the forwarding is
    /// wired only when the subscription check in Page_Load passes.
    /// </summary>
    public event EventHandler DeleteClicked;

    #endregion

    #region Page events handler

    protected void Page_Init(object sender, EventArgs e)
    {
        // InitCustomPrg reads _filename here, so Filename must be set before this control's Init
        // runs.
        InitCustomPrg();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Without the subscription neither handler is attached, so delete clicks are not forwarded
        // and text edits do not refresh the overlay.
        if (SecurityHelper.HasSubscription(BuildVariant.AllowBrilevo))
        {
            ConfigRowCustomPrg.DeleteClicked += ConfigRowCustomPrg_DeleteClicked;
            PrgEdit.ProgramTextBox.TextChanged += ProgramTextBoxOnTextChanged;
        }

        // Runs on every request, postbacks included, so the strip always reflects the current
        // PrgEdit.Program.
        UpdateOverlay(PrgEdit.Program);
    }

    #endregion

    #region DeleteClicked

    void ConfigRowCustomPrg_DeleteClicked(object sender, EventArgs e)
    {
        if (DeleteClicked != null)
            DeleteClicked(this, e);
    }

    #endregion

    #region InitCustomPrg

    void InitCustomPrg()
    {
        // For "dir\prg_Light.txt", filename is "prg_Light.txt" (used for the description lookup)
        // and desc is "prg_Light" (the key for the program text).
        string filename = Path.GetFileName(_filename);
        string desc = Path.GetFileNameWithoutExtension(_filename);
        HouseBaseAccess houseBaseAccess = new HouseBaseAccess(Path.GetDirectoryName(_filename));
        string prg = houseBaseAccess.ReadText(desc, String.Empty);

        if (!String.IsNullOrEmpty(_title))
            ConfigRowCustomPrg.Title = _title;
        else
        {
           
            // Remove "prg_" part of filename
            string title = desc;
            // The prefix test ignores case, and the prefix is removed only if something non-blank
            // remains: "PRG_Light" becomes "Light", but "prg_" stays "prg_". Substring(4) is
            // reached only after StartsWith has matched, so the length is at least 4.
            if (title.ToLower().StartsWith("prg_") && !string.IsNullOrWhiteSpace(title.Substring(4)))
            {
                title = title.Substring(4);
            }
            ConfigRowCustomPrg.Title = title;

        }

        if (!String.IsNullOrEmpty(_subtitle))
            ConfigRowCustomPrg.Subtitle = _subtitle;
        else
        {
            // A description is used only when no subtitle was given; if the lookup returns null,
            // the subtitle is left unchanged.
            HouseBaseAccess.HBPropDescription desc2 = houseBaseAccess.ReadDescription(filename);
            if (desc2 != null)
                ConfigRowCustomPrg.Subtitle = desc2.Description;
        }

        PrgEdit.Filename = _filename;
        PrgEdit.Program = prg;
        PrgEdit.Desc = desc;

        // Only Direct Scenes can have a default program
        if (HouseBaseHelper.GetHouseBaseType(houseBaseAccess) == HouseBaseType.Scene)
        {
            string defaultDesc = "Taster_" + houseBaseAccess.EntryName;

            // The first four characters of desc are dropped whether or not they are "prg_". The
            // length check keeps Substring from throwing, and a desc of exactly four characters
            // gives a blank rest, so no suffix is added.
            if (!(string.IsNullOrWhiteSpace(desc) || desc.Length < 4 || string.IsNullOrWhiteSpace(desc.Substring(4))))
            {
                defaultDesc += "_" + desc.Substring(4);
            }

            // With EntryName "Hall" and desc "prg_Light", the default becomes RunScene
            // "Taster_Hall_Light", 255.
            PrgEdit.DefaultProgram = "RunScene \"" + defaultDesc + "\", 255";
            PrgEdit.DefaultDesc = Resources.Resource.PROGRAM_EDIT_INSERT_DIRECT_SCENE;
        }
    }

    #endregion

    #region UpdateOverlay

    public void UpdateOverlay(string prgText)
    {
        // Both are cleared so the previous overlay does not carry over; CheckStatement relies on
        // WebControl being null to place the chain image only once.
        PrgEdit.WebControl = null;
        PrgEdit.Images = null;

        // A null sequence is treated as a script outside the simple format.
        ParserLogic.Sequence<ParserLogic.Statement> sequence = VBParser.Parse(prgText, false);

        if (sequence != null)
        {
            PrgEdit.Images = new List<Image>();
            
            foreach (ParserLogic.Statement statement in sequence)
            {
                ParserLogic.IfStmt ifStmt = statement as ParserLogic.IfStmt;
                if (ifStmt != null)
                {
                    // This is an "If..Then" block statement
                    foreach (ParserLogic.Statement stmt in ifStmt.TrueBlocks)
                    {
                        CheckStatement(stmt);
                    }

                    // May be an "ElseIf..Then" block element
                    var elseIfStm = ifStmt.FalseBlocks;
                    // The first false branch's FalseBlocks are checked, then the ElseStatement
                    // chain is walked, visiting the current node's FalseBlocks at each step before
                    // moving to the next.
                    if (elseIfStm != null && elseIfStm.FalseBlocks != null)
                    {
                        foreach (ParserLogic.Statement stmt in elseIfStm.FalseBlocks)
                        {
                            // "ElseIf..Then" would be found only "FalseBlocks"
                            CheckStatement(stmt);
                        }

                        // May be other else-blocks
                        while (elseIfStm.ElseStatement != null)
                        {
                            foreach (ParserLogic.Statement stmt in elseIfStm.FalseBlocks)
                            {
                                // "Else" would be found only "True Blocks"
                                CheckStatement(stmt);
                            }

                            elseIfStm = elseIfStm.ElseStatement;
                        }
                    }
                }
                else
                {
                    // Simple, regular statement
                    CheckStatement(statement);
                }
            }
        }
        else if (!String.IsNullOrEmpty(prgText))
        {
            // The script is not in simple format, should be only advanced scripts
            PrgEdit.Images = new List<Image>()
            {
                new Image()
                {
                    // Reached only for non-empty text that did not parse. Empty text that did not
                    // parse leaves Images null, so no images are shown.
                    ImageUrl = "~/Theme/Symbols/Assistant/False40x40.png",
                    CssClass = "imagetooltip centerChildren picture ",
                    ToolTip = Resources.Resource.PROGRAM_PRO_ONLY
                }
            };
            
            // A plain Control serves as a container for the positioned label. Because WebControl
            // is now set, no chain image can replace it.
            PrgEdit.WebControl = new System.Web.UI.Control();
            var newLabel = new Label()
            {
                Text = Resources.Resource.CONFIG_MSG_PROGRAM_NEEDS_TO_BE_EDITED_IN_PROFESSIONAL_MODE
            };
            newLabel.Attributes["style"] = "position: absolute; left:70px; top:25px;";
            PrgEdit.WebControl.Controls.Add(newLabel);
        }

        // Called last so the panel receives both the image list and the web control as finally
        // built.
        PrgEdit.UpdateImagePanel();
    }

    protected override void OnPreRender(EventArgs e)
    {
        // After a default insert the new text is in the text box, so the overlay is rebuilt from
        // it. The flag is reset so later prerenders do not repeat the rebuild.
        if (PrgEdit.DefaultClicked)
        {
            UpdateOverlay(PrgEdit.ProgramTextBox.Text);
            PrgEdit.DefaultClicked = false;
        }
        
        base.OnPreRender(e);
    }

    public void CheckStatement(ParserLogic.Statement statement)
    {
        ParserLogic.BrickFunction funcStmt = statement as ParserLogic.BrickFunction;

        // Any statement that is not a function call adds a question image and nothing else.
        if (funcStmt == null)
        {
            // Add an "Question" image if no IPS function was found
            PrgEdit.Images.Add(new Image() {ImageUrl = "~/Theme/Symbols/Assistant/Question60x60.png"});
            return;
        }

        // CHecking the function name into the FunctionXmlEntries,
        //  it should be at least one
        FunctionElement functionXmlElement =
            UserControlScriptAssistant.UserSelectedCommand(funcStmt.Identifier.ToString(), "");
        
        // If none is matched in the XML file, return an interrogation image
        if (functionXmlElement.Categories != null)
        {
            // When Categories is null, the statement adds no image at all.
            PrgEdit.Images.Add(SelectImageBasedOncategory(functionXmlElement));
        }
       
        // Only the first chained statement adds the chain badge; after that WebControl is no
        // longer null, and the badge is also skipped when the pro-only notice is already set.
        if (funcStmt.ChainComment != null && PrgEdit.WebControl == null)
        {
            // Add a chain image at the top left corner if needed
            var image = new Image()
            {
                ImageUrl = "~/Theme/Symbols/Bt-30x20-Relation.png"
            };
            image.Attributes["style"] = "position:absolute; left:0;top:0;";
            image.Attributes["title"] = Resources.Resource.PROGRAM_CHAIN_MODE;

            PrgEdit.WebControl = image;
        }
    }

    public void ProgramTextBoxOnTextChanged(object sender, EventArgs eventArgs)
    {
        // The sender is expected to be the program text box. Updating the update panel makes an
        // asynchronous postback render the new strip.
        UpdateOverlay(((TextBox)sender).Text);
        customPrgUpatePanel.Update();
    }

    #endregion

    #region SelectImageBasedOncategory

    /// <summary>
    /// Categories are tested in a fixed order and the first match wins: an entry with both
    /// "Shutter" and "Audio" gets the shutter image. With no match, a question image is used.
    /// </summary>
    private static Image SelectImageBasedOncategory(FunctionElement functionXmlElement)
    {
        Image curCatImage = new Image();

        // If no categories were found, just return the Interrogation image

        if (functionXmlElement.Categories.Contains("Dimmer")) //Licht sind Dimmer
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Dimmer60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Shutter"))
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Shutter60x60.png";
        
        }
        else if (functionXmlElement.Categories.Contains("Audio")) //Musik
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Audio60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Meteo")) //Meteo
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Temp60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Relais")) //Relais
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Relais60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Access"))
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Access60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Alarm")) //Alarm
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Alarm60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Time")) //Zeit
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/time60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Log")) //Log
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/log60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Device")) // Geräte
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/whiteware60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Special")) // Sonstiges
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/special60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Operation")) // Operation
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/switch60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Video")) // Video
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/video60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Camera")) // Camera
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/camera60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Message"))
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/message60x60.png";
        }
        else
        {
            curCatImage.ImageUrl = "~/Theme/Symbols/Assistant/Question60x60.png";
        }

        // The new Image starts with an empty CssClass, so the result is "centerChildren
        // imagetooltip".
        curCatImage.CssClass = curCatImage.CssClass + "centerChildren imagetooltip";

        curCatImage.Attributes["style"] = "border-color: #2a2a2a; border:solid 1px;";

        // The tooltip shows a caption built from the function's XML caption.
        curCatImage.Attributes["title"] =
            ScriptHelper.CreateButtonCaption(functionXmlElement.Caption);

        return curCatImage;
    }

    #endregion

    #region Save

    public void Save()
    {
        // With the subscription any text is written, including empty text. Without it, non-blank
        // edits are not saved, and blank or whitespace text clears the stored program to an empty
        // string.
        if (SecurityHelper.HasSubscription(BuildVariant.AllowBrilevo))
        {
            HouseBaseAccess access = new HouseBaseAccess(Path.GetDirectoryName(_filename));
            string desc = Path.GetFileNameWithoutExtension(_filename);
            access.WriteText(desc, PrgEdit.Program);
        }
        else
        {
            // Delete empty files
            if (string.IsNullOrWhiteSpace(PrgEdit.Program))
            {
                HouseBaseAccess access = new HouseBaseAccess(Path.GetDirectoryName(_filename));
                string desc = Path.GetFileNameWithoutExtension(_filename);
                access.WriteText(desc, string.Empty);
            }
        }
    }

    #endregion
}
