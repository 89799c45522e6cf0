/*
 * Turns per-button configuration, read through HouseBaseAccess, into actions, tile drawings and
 * LED states for this partial UserControl. A click runs the script text stored for the pressed
 * key, and for A, B and C it can also store a new panel name in actPanel with panelIndex set to
 * -1. The load methods refill shared lists (baseFolders, houseFolders, keyReleaseLog, fileNames,
 * lightLog) from folders and files, and most of them add a single blank entry when nothing is
 * found. The drawing methods center an image inside the tile rectangle and clamp it to the tile's
 * size. The LED methods map an integer colour code and a blink code to ID_LED_COLOR_BLINKMODE
 * flags and send the result through switchConnector. Every method except SetShutterGroup catches
 * its own exceptions and reports them to errorReporter.
 */
using System;
using System.Linq;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

using InterfacesAndClasses;

using BradeTix;


namespace Interface_RalneTo
{
    public partial class bradeTix_4D : System.Windows.Forms.UserControl
    {

        // Klicken bei Druck auf Panel-Button
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void ApplyButtonConfig(string PATH, PressKind wasClicked)
        {
            // Any exception from reading the configuration or running a script is caught below and
            // reported, so a failing click does not reach the caller.
            try
            {
                // A new accessor is built for each click, so the values are read from PATH every
                // time.
                HouseBaseAccess DB = new HouseBaseAccess(PATH);
                string click_sc = "";
                string click_switch_to_panel = "";

                // The PressKind tests are separate ifs, but wasClicked holds one value, so only
                // one block runs. In that block the script runs before the panel switch is stored.
                if (wasClicked == PressKind.A)
                {

                    // The test compares the text exactly, so whitespace-only script text is still
                    // passed to RunScript, while the panel name below is tested after Trim.
                    click_sc = DB.ReadText("sc_ClickA", "");
                    if (click_sc != "")
                    {
                        proximityScriptRunner.RunScript(click_sc);
                    }

                    click_switch_to_panel = DB.ReadText("switchTo lbl_A", "");

                    if (click_switch_to_panel.Trim() != "")
                    {
                        // The panel name is stored untrimmed, although the emptiness test above
                        // trims it.
                        actPanel = click_switch_to_panel;
                        panelIndex = -1;
                    }
                }

                if (wasClicked == PressKind.B)
                {
                    click_sc = DB.ReadText("sc_ClickB", "");
                    if (click_sc != "")
                    {
                        proximityScriptRunner.RunScript(click_sc);
                    }
                    click_switch_to_panel = DB.ReadText("switchTo lbl_B", "");

                    if (click_switch_to_panel.Trim() != "")
                    {
                        actPanel = click_switch_to_panel;
                        panelIndex = -1;
                    }
                }


                if (wasClicked == PressKind.C)
                {
                    click_sc = DB.ReadText("sc_ClickC", "");
                    if (click_sc != "")
                    {
                        proximityScriptRunner.RunScript(click_sc);
                    }
                    click_switch_to_panel = DB.ReadText("switchTo lbl_C", "");

                    if (click_switch_to_panel.Trim() != "")
                    {
                        actPanel = click_switch_to_panel;
                        panelIndex = -1;
                    }
                }

                // R1, R2 and R3 read no switchTo key, so these buttons can run a script but never
                // change actPanel or panelIndex.
                if (wasClicked == PressKind.R1)
                {
                    click_sc = DB.ReadText("sc_ClickR1", "");
                    if (click_sc != "")
                    {
                        proximityScriptRunner.RunScript(click_sc);
                    }
                }


                if (wasClicked == PressKind.R2)
                {
                    click_sc = DB.ReadText("sc_ClickR2", "");
                    if (click_sc != "")
                    {
                        proximityScriptRunner.RunScript(click_sc);
                    }
                }

                if (wasClicked == PressKind.R3)
                {
                    click_sc = DB.ReadText("sc_ClickR3", "");
                    if (click_sc != "")
                    {
                        proximityScriptRunner.RunScript(click_sc);
                    }
                }


            }
            catch (Exception ex)
            {
                // The report passes code 0 and the full exception text, including its stack trace.
                errorReporter.RaiseError("MakeButtonClick", 0, ex.ToString(), ex.Source);
            }
        }

        // Media-Ordner einmalig einlesen
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void LoadBaseFolders(HouseBaseAccess DB)
        {

            try
            {

                // The list is cleared first, so repeated calls replace its contents instead of
                // appending. If GetDirectories throws, the list stays empty, because this method
                // adds no blank placeholder.
                baseFolders.Clear();

                // Only direct subfolders are listed, not nested ones. For example, "-old" is
                // skipped and "Radio" is kept.
                foreach (string subdir in Directory.GetDirectories(DB.HauseBasePath + "\\Services\\Media")) // Ausschliessen Ordner beginnend mit "-"
                {
                    if (!Path.GetFileName(subdir).StartsWith("-"))
                    {
                        baseFolders.Add(Path.GetFileName(subdir));
                    }
                }
            }
            catch (Exception ex)
            {
                // This error tag is the same one LoadHouseLists uses.
                errorReporter.RaiseError("GetAllPanels", 0, ex.ToString(), ex.Source);
            }
        }

        // Panels einmalig auf Button A B & C durchsuchen
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void LoadHouseLists(HouseBaseAccess DB)
        {

            // A single try covers all four lists. If a step throws, the lists filled before it are
            // already new, and the lists after it keep their previous contents because they were
            // not yet cleared.
            try
            {

                houseFolders.Clear();

                // The root comes from GlobalParameters.HousBaseRoot, not from the DB accessor that
                // was passed in.
                foreach (string subdir in Directory.GetDirectories(GlobalParameters.HousBaseRoot + "\\Visualisation\\UI-Panels")) // Ausschliessen Ordner beginnend mit "-"
                {
                    if (!Path.GetFileName(subdir).StartsWith("-"))
                    {
                        houseFolders.Add(Path.GetFileName(subdir));
                    }
                }

                // The blank entry guarantees at least one item. An empty UI-Panels folder
                // therefore yields a list holding only "".
                if (houseFolders.Count < 1) { houseFolders.Add(""); }

                keyReleaseLog.Clear();
                
                // einzelne Texte mehrere Buttons
                if (DB.ReadText("ButtonLink", "") != "")
                {

                    // The ButtonLink value names a subfolder, and Strings.txt is read from it.
                    string filename = GlobalParameters.HousBaseRoot + "\\Uhren\\4.3 Zoll RGB ohne Temperaturfühler\\" + DB.ReadText("ButtonLink", "") + "\\Strings.txt";

                    // A missing Strings.txt throws here, so the icon list and the light list are
                    // not rebuilt on that call.
                    string[] filelines = File.ReadAllLines(filename);
                    foreach (string line in filelines)
                    {
                        char[] c = { '|' };
                        // Only the second field is kept. For example, "a|b|c" splits into a, b and
                        // c, and "b" is added.
                        string[] splitstring = line.Split(c);
                        // Only lines that contain a '|' character are taken. A line without one
                        // is skipped.
                        if (splitstring.Length > 1) { keyReleaseLog.Add(splitstring[1]); }
                    }

                }
                if (keyReleaseLog.Count < 1) { keyReleaseLog.Add(""); }



                fileNames.Clear();
                // A second accessor reads interface-wide settings, separate from the per-button
                // DB.
                HouseBaseAccess DBVar = new HouseBaseAccess(GlobalParameters.HousBaseRoot + "\\Interfaces\\bradeTix_4D");
                // Only *.png files directly inside the "_Pictures" subfolder of the configured
                // icon path are listed.
                string[] icoNames = Directory.GetFiles(DBVar.ReadText("Pfad Button-Icons", "") + "\\_Pictures", "*.png");
                foreach (string subdir in icoNames)
                {
                    // The test trims and lower-cases the name, so "Default.png" and "DEFAULT.png"
                    // are both left out. Names that are kept are stored without that trimming.
                    if (Path.GetFileNameWithoutExtension(subdir).Trim().ToLower() != "default")
                    {
                        fileNames.Add(Path.GetFileNameWithoutExtension(subdir));
                    }
                }
                if (fileNames.Count < 1) { fileNames.Add(""); }

                lightLog.Clear();
                // The graphics folder comes only from the panel named by "switchTo lbl_A". The
                // Exists check means a missing folder gives the blank placeholder instead of an
                // exception.
                if (Directory.Exists(GlobalParameters.HousBaseRoot + "\\Visualisation\\UI-Panels\\" + DB.ReadText("switchTo lbl_A", "") + "\\_Panel-Graphics"))
                {
                    foreach (string subdir in Directory.GetDirectories(GlobalParameters.HousBaseRoot + "\\Visualisation\\UI-Panels\\" + DB.ReadText("switchTo lbl_A", "") + "\\_Panel-Graphics"))
                    {
                        lightLog.Add(Path.GetFileName(subdir));
                    }
                }
                if (lightLog.Count < 1) { lightLog.Add(""); }
            }
            catch (Exception ex)
            {
                errorReporter.RaiseError("GetAllPanels", 0, ex.ToString(), ex.Source);
            }
        }

        // Panel Labels auf Buttons schreiben
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void DrawTileContent(string PATH, System.Drawing.Graphics g, int ox, int oy, int w, int h)
        {
            try
            {

                HouseBaseAccess DB = new HouseBaseAccess(PATH);

                string Filename;
                string Add_Text;
                string Font_Color;

                bool cond_result;
                // The condition text is evaluated by EvalLT and cast to bool. A result that is not
                // a bool throws before anything is drawn, and the error is reported below.
                string cond = DB.ReadText("color conditional Blink", "");
                if (cond != "")
                {
                    cond_result = (bool)proximityScriptRunner.EvalLT(cond);
                }
                else
                {
                    cond_result = false;
                }

                if (cond_result)
                {
                    // When the condition holds, the image path is built from the Icons folder and
                    // the evaluated ButtonLink value.
                    Filename = GlobalParameters.HousBaseRoot + "\\Icons\\" + EvaluateScript(DB.ReadText("ButtonLink", ""));
                    Add_Text = EvaluateScript(DB.ReadText("text_txt", ""));
                    Font_Color = EvaluateScript(DB.ReadText("textcolor", ""));

                    if (Filename.Trim() == "" && Add_Text.Trim() == "")
                    {
                        Filename = GlobalParameters.HousBaseRoot + "\\Visualisation\\UI-Panels\\" + EvaluateScript(DB.ReadText("switchTo lbl_", ""));
                    }

                    if (Filename.Trim() == "" && Add_Text.Trim() == "")
                    {
                        Add_Text = EvaluateScript(DB.ReadText("text_txt", ""));
                    }
                    if (Font_Color.Trim() == "")
                    {
                        Font_Color = EvaluateScript(DB.ReadText("textcolor", ""));
                    }
                }
                else
                {
                    // Otherwise the image path is built from the interface folder and the
                    // evaluated "lbl_" value.
                    Filename = GlobalParameters.HousBaseRoot + "\\Interfaces\\bradeTix_4D" + "\\" + EvaluateScript(DB.ReadText("lbl_", ""));
                    Add_Text = EvaluateScript(DB.ReadText("text_txt", ""));
                    Font_Color = EvaluateScript(DB.ReadText("textcolor", ""));
                }

                // Both branches fall back to white text when no colour is set.
                if (Font_Color.Trim() == "")
                {
                    Font_Color = "White";
                }

                // If the file is absent, no image is drawn, but the text below is still drawn.
                if (File.Exists(Filename))
                {
                    // The loaded image is disposed after drawing, so the file is released after
                    // each redraw.
                    Image i = Image.FromFile(Filename);
                    // For example, with ox = 0, w = 64 and an image 40 wide, new_ox = 0 + 32 - 20
                    // = 12. An image 100 wide is wider than w, so it is placed at ox and squeezed
                    // to 64.
                    int new_ox = ox + (w / 2) - (i.Width / 2);
                    int new_Width = i.Width;
                    if (new_Width > w)
                    {
                        new_ox = ox;
                        new_Width = w;
                    }
                    // Height is clamped on its own, so an image larger than the tile in only one
                    // dimension is drawn with a changed aspect ratio.
                    int new_oy = oy + (h / 2) - (i.Height / 2);
                    int new_Height = i.Height;
                    if (new_Height > h)
                    {
                        new_oy = oy;
                        new_Height = h;
                    }
                    g.DrawImage(i, new_ox, new_oy, new_Width, new_Height);
                    i.Dispose();
                }

                if (Add_Text.Trim() != "")
                {
                    StringFormat sf = new StringFormat();
                    sf.Alignment = StringAlignment.Center;
                    sf.LineAlignment = StringAlignment.Center;

                    // The font family and size come from the configuration, with Arial and 12 as
                    // fallbacks. float.Parse uses the current culture and throws on non-numeric
                    // text, which lands in the catch. An unknown colour name gives a fully
                    // transparent colour. The text box is fixed at 64×70 from ox, oy, whatever w
                    // and h are.
                    g.DrawString(Add_Text, new Font(new FontFamily(EvaluateScript(DB.ReadText("font", "Arial"))), float.Parse(EvaluateScript(DB.ReadText("fontsize", "12"))), FontStyle.Regular, GraphicsUnit.Pixel), new SolidBrush(Color.FromName(Font_Color)), new RectangleF(ox, oy, 64, 70), sf);
                }


            }
            catch (Exception ex)
            {
                errorReporter.RaiseError("ShowButtonLables", 0, ex.ToString(), ex.Source);
            }
        }

        // LED Dimmung auf Buttons zeichnen
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void DrawLightTile(HouseBaseAccess DB, int brightness, System.Drawing.Graphics g, int ox, int oy, int w, int h)
        {
            try
            {

                string Filename;
                System.Drawing.Image bgImg;
                bool bgFromFile = false;

                // The top 2 pixels of the tile are left out: the area starts 2 pixels lower and is
                // 2 pixels shorter.
                h = h - 2;
                oy = oy + 2;
                System.Drawing.Color coverColor = Color.Black;

                // A brightness above zero selects the light picture. Zero or a negative value
                // selects the dark picture.
                if (brightness > 0)
                {
                    Filename = GlobalParameters.HousBaseRoot + "\\Icons\\" + EvaluateScript(DB.ReadText("bg_Light_Picture", ""));
                    if (File.Exists(Filename))
                    {
                        bgImg = Image.FromFile(Filename);
                        // With an image from a file, coverColor stays black.
                        bgFromFile = true;
                    }
                    else
                    {
                        bgImg = Res_Pics.Bg_Licht;
                        // The alpha grows with brightness and is capped at 255, which keeps
                        // FromArgb from throwing. For example, brightness 100 gives alpha 164, and
                        // brightness 200 gives 255.
                        coverColor = Color.FromArgb(Math.Min(64 + brightness, 255), Color.Gold);
                    }
                }
                else
                {
                    Filename = GlobalParameters.HousBaseRoot + "\\Icons\\" + EvaluateScript(DB.ReadText("bg_Dark_Picture", ""));
                    if (File.Exists(Filename))
                    {
                        bgImg = Image.FromFile(Filename);
                        bgFromFile = true;
                    }
                    else
                    {
                        // The dark fallback uses the same resource image but with a gray cover.
                        bgImg = Res_Pics.Bg_Licht;
                        coverColor = Color.Gray;
                    }
                }


                // The image is centered and clamped the same way as in DrawTileContent.
                int new_ox = ox + (w / 2) - (bgImg.Width / 2);
                int new_Width = bgImg.Width;
                if (new_Width > w)
                {
                    new_ox = ox;
                    new_Width = w;
                }
                int new_oy = oy + (h / 2) - (bgImg.Height / 2);
                int new_Height = bgImg.Height;

                if (new_Height > h)
                {
                    new_oy = oy;
                    new_Height = h;
                }


                string add_txt = DB.ReadText("add_txt_licht", "").Trim();

                if (add_txt != "")
                {
                    StringFormat sf2 = new StringFormat();
                    sf2.Alignment = StringAlignment.Center;
                    sf2.LineAlignment = StringAlignment.Center;

                    // The label sits in a 15-pixel band whose top is 11 pixels above the bottom of
                    // the image area.
                    g.DrawString(add_txt, new Font("Arial", 14, FontStyle.Regular, GraphicsUnit.Pixel), new SolidBrush(Color.LightGray), new RectangleF(new_ox, new_oy + new_Height - 11, new_Width, 15), sf2);

                    // The image and cover are then inset 7 pixels on each side and made 14 pixels
                    // shorter, with the top edge unchanged. For example, a 60×60 area becomes
                    // 46×46, shifted 7 pixels right.
                    new_ox = new_ox + 7;
                    new_Width = new_Width - 14;
                    new_Height = new_Height - 14;
                }
                // The cover is filled first, 1 pixel inside the image area. The image is drawn
                // over it, so the cover colour shows only where the image lets it through.
                g.FillRectangle(new SolidBrush(coverColor), new_ox + 1, new_oy + 1, new_Width - 2, new_Height - 2);
                g.DrawImage(bgImg, new_ox, new_oy, new_Width, new_Height);
                // Only an image loaded from a file is disposed. The resource image is left
                // undisposed.
                if (bgFromFile) { bgImg.Dispose(); }

            }
            catch (Exception ex)
            {
                errorReporter.RaiseError("ShowLedBrightnessOnButtons", 0, ex.ToString(), ex.Source);
            }
        }

        // Zeichne Brightness-Anzeige bei Dimmung
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void DrawShutterTile(HouseBaseAccess DB, int brightness, System.Drawing.Graphics g, int ox, int oy, int w, int h)
        {
            try
            {
                string Filename;
                System.Drawing.Color coverColor = Color.Black;

                // As in DrawLightTile, the top 2 pixels are excluded.
                h = h - 2;
                oy = oy + 2;

                // This is the default area used when no image is found. For example, with w = 64
                // and h = 68 after the shrink, the area is inset 10 pixels, so it is 44 wide and
                // 58 high.
                int new_ox = ox + 10;
                int new_Width = w - 20;
                int new_oy = oy + 10;
                int new_Height = h - 10;
                System.Drawing.Image bgImg = null;

                // A brightness above zero selects the Dim_UP image. Any other value selects
                // Dim_DOWN.
                if (brightness > 0)
                {
                    Filename = GlobalParameters.HousBaseRoot + "\\Icons\\" + EvaluateScript(DB.ReadText("Dim_UP_Filename", ""));
                    if (File.Exists(Filename))
                    {
                        bgImg = Image.FromFile(Filename);
                    }
                }
                else
                {
                    Filename = GlobalParameters.HousBaseRoot + "\\Icons\\" + EvaluateScript(DB.ReadText("Dim_DOWN_Filename", ""));
                    if (File.Exists(Filename))
                    {
                        bgImg = Image.FromFile(Filename);
                    }
                }

                // A found image replaces the default area with a centered area clamped to the
                // tile.
                if (bgImg != null)
                {
                    new_ox = ox + (w / 2) - (bgImg.Width / 2);
                    new_Width = bgImg.Width;
                    if (new_Width > w)
                    {
                        new_ox = ox;
                        new_Width = w;
                    }

                    new_oy = oy + (h / 2) - (bgImg.Height / 2);
                    new_Height = bgImg.Height;
                    if (new_Height > h)
                    {
                        new_oy = oy;
                        new_Height = h;
                    }
                }


                string add_txt = DB.ReadText("add_txt_licht", "").Trim();

                if (add_txt != "")
                {
                    StringFormat sf2 = new StringFormat();
                    sf2.Alignment = StringAlignment.Center;
                    sf2.LineAlignment = StringAlignment.Center;

                    // Unlike in DrawLightTile, the label band spans the full tile width from ox.
                    g.DrawString(add_txt, new Font("Arial", 14, FontStyle.Regular, GraphicsUnit.Pixel), new SolidBrush(Color.LightGray), new RectangleF(ox, new_oy + new_Height - 11, w, 15), sf2);

                    new_ox = new_ox + 7;
                    new_Width = new_Width - 14;
                    new_Height = new_Height - 14;
                }

                if (bgImg != null)
                {
                    // Every image on this path was loaded from a file, so it is always disposed
                    // after drawing.
                    g.FillRectangle(new SolidBrush(coverColor), new_ox + 1, new_oy + 1, new_Width - 2, new_Height - 2);
                    g.DrawImage(bgImg, new_ox, new_oy, new_Width, new_Height);
                    bgImg.Dispose();
                }
                else
                {
                    // The brightness variable is reused as the bar height. (255 - brightness) *
                    // new_Height is divided by 255 in integer arithmetic before the 0.8 factor is
                    // applied. With new_Height = 58, brightness 0 gives 46, brightness 128 gives
                    // 127*58/255 = 28, then 22.4, rounded to 22, and brightness 255 gives 0.
                    brightness = (int)Math.Round((255 - brightness) * new_Height / 255 * 0.8d);

                    g.FillRectangle(new SolidBrush(Color.FromArgb(200, 230, 255)), new_ox, new_oy, new_Width, brightness);
                    g.DrawRectangle(new Pen(Color.LightSkyBlue, 3), new_ox, new_oy, new_Width, brightness);
                    // The outer frame is fixed at 80% of the area height, for example (int)(58 *
                    // 0.8) = 46, so the bar fills at most that frame.
                    g.DrawRectangle(new Pen(Color.LightSkyBlue, 3), new_ox, new_oy, new_Width, (int)((double)new_Height * 0.8d));

                    for (int l = 1; l < brightness; l = l + 5)
                    {
                        g.DrawRectangle(new Pen(Color.LightSkyBlue, 2), new_ox, new_oy, new_Width, l);
                    }

                }



            }
            catch (Exception ex)
            {
                errorReporter.RaiseError("ShowLedBrightnessOnButtonsDimm", 0, ex.ToString(), ex.Source);
            }
        }

        // LED Farben auf Buttons setzen 
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void SetLedFromConfig(string PATH, BradeTix.ePositionId positionId)
        {
            try
            {
                HouseBaseAccess DB = new HouseBaseAccess(PATH);

                bool col_cond_result;
                // This uses the same condition key as DrawTileContent, so the tile content and the
                // LED switch to their dynamic variants under the same condition.
                string cond_col = DB.ReadText("color conditional Blink", "");
                if (cond_col != "")
                {
                    col_cond_result = (bool)proximityScriptRunner.EvalLT(cond_col);
                }
                else
                {
                    col_cond_result = false;
                }

                string ButtonColor;
                int ledFarbe;
                string BlinkModus;
                int ledBlinkModus;

                if (col_cond_result)
                {
                    // The dynamic keys are used first. Each falls back on its own to the static
                    // key when it is empty, and the fallback value is not trimmed.
                    ButtonColor = EvaluateScript(DB.ReadText("ButtonColor Dyn", "")).Trim();
                    BlinkModus = EvaluateScript(DB.ReadText("color status Blink Dyn", "")).Trim();
                    if (ButtonColor == "")
                    {
                        ButtonColor = EvaluateScript(DB.ReadText("ButtonColor", ""));
                    }
                    if (BlinkModus == "")
                    {
                        BlinkModus = EvaluateScript(DB.ReadText("color status Blink", ""));
                    }
                }
                else
                {
                    ButtonColor = EvaluateScript(DB.ReadText("ButtonColor", "")).Trim();
                    BlinkModus = EvaluateScript(DB.ReadText("color status Blink", "")).Trim();
                }
                if (ButtonColor != "")
                {
                    // The evaluated result is turned into text and parsed. Text that fails to
                    // parse leaves ledFarbe at 0, which means Off. A null result throws at
                    // ToString, so the error is reported and SetLed is not called.
                    int.TryParse(proximityScriptRunner.EvalLT(ButtonColor).ToString(), out ledFarbe);
                }
                else
                {
                    ledFarbe = 0;
                }
                if (BlinkModus != "")
                {
                    int.TryParse(proximityScriptRunner.EvalLT(BlinkModus).ToString(), out ledBlinkModus);
                }
                else
                {
                    ledBlinkModus = 0;
                }


                BradeTix.ID_LED_COLOR_BLINKMODE farbe = 0;

                // Codes 1 to 6 map to single colours, and any code of 7 or more maps to White. A
                // negative code matches no test and keeps the starting value 0.
                if (ledFarbe == 0) { farbe = ID_LED_COLOR_BLINKMODE.Off; }
                if (ledFarbe == 1) { farbe = ID_LED_COLOR_BLINKMODE.Red; }
                if (ledFarbe == 2) { farbe = ID_LED_COLOR_BLINKMODE.Green; }
                if (ledFarbe == 3) { farbe = ID_LED_COLOR_BLINKMODE.Blue; }
                if (ledFarbe == 4) { farbe = ID_LED_COLOR_BLINKMODE.Yellow; }
                if (ledFarbe == 5) { farbe = ID_LED_COLOR_BLINKMODE.Magenta; }
                if (ledFarbe == 6) { farbe = ID_LED_COLOR_BLINKMODE.Cyan; }
                if (ledFarbe >= 7) { farbe = ID_LED_COLOR_BLINKMODE.White; }

                // Blink modes are ORed onto the colour: 1 gives fast blink, 2 medium, 3 to 10
                // slow, 11 breath slow, 12 breath medium, and 13 or more breath fast. Zero or a
                // negative value adds nothing. For example, colour 2 with mode 12 gives Green |
                // BreathMedium.
                if (ledBlinkModus == 1) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.FastBlink; }
                if (ledBlinkModus == 2) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.MediumBlink; }
                if (ledBlinkModus == 3) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.SlowBlink; }
                if (ledBlinkModus == 4) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.SlowBlink; }
                if (ledBlinkModus > 4 && ledBlinkModus <= 10) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.SlowBlink; }
                if (ledBlinkModus == 11) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.BreathSlow; }
                if (ledBlinkModus == 12) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.BreathMedium; }
                if (ledBlinkModus >= 13) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.BreathFast; }

                // The combined value is sent for positionId on the switch at switchAddress.
                switchConnector.Connector.SetLed(switchAddress, positionId, farbe);


            }
            catch (Exception ex)
            {
                errorReporter.RaiseError("SetLedColorOnButtons", 0, ex.ToString(), ex.Source);
            }
        }

        // Setzen der LED Farben generic 
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void SetLedFromSection(HouseBaseAccess DB, string pre, BradeTix.ePositionId positionId)
        {
            try
            {

                string ButtonColor;
                int ledFarbe;
                string BlinkModus;
                int ledBlinkModus;

                DB.ReadText("color conditional Blink", "");
                // The keys are formed by prefixing pre, so pre "X" reads "XButtonColor" and
                // "XBlink". There is no conditional dynamic variant here.
                ButtonColor = EvaluateScript(DB.ReadText(pre + "ButtonColor", "")).Trim();
                BlinkModus = EvaluateScript(DB.ReadText(pre + "Blink", "")).Trim();
                // Parsing, the colour mapping and the blink mapping below work exactly as in
                // SetLedFromConfig. Unparseable text gives 0.
                if (ButtonColor != "")
                {
                    int.TryParse(proximityScriptRunner.EvalLT(ButtonColor).ToString(), out ledFarbe);
                }
                else
                {
                    ledFarbe = 0;
                }
                if (BlinkModus != "")
                {
                    int.TryParse(proximityScriptRunner.EvalLT(BlinkModus).ToString(), out ledBlinkModus);
                }
                else
                {
                    ledBlinkModus = 0;
                }

                BradeTix.ID_LED_COLOR_BLINKMODE farbe = 0;

                if (ledFarbe == 0) { farbe = ID_LED_COLOR_BLINKMODE.Off; }
                if (ledFarbe == 1) { farbe = ID_LED_COLOR_BLINKMODE.Red; }
                if (ledFarbe == 2) { farbe = ID_LED_COLOR_BLINKMODE.Green; }
                if (ledFarbe == 3) { farbe = ID_LED_COLOR_BLINKMODE.Blue; }
                if (ledFarbe == 4) { farbe = ID_LED_COLOR_BLINKMODE.Yellow; }
                if (ledFarbe == 5) { farbe = ID_LED_COLOR_BLINKMODE.Magenta; }
                if (ledFarbe == 6) { farbe = ID_LED_COLOR_BLINKMODE.Cyan; }
                if (ledFarbe >= 7) { farbe = ID_LED_COLOR_BLINKMODE.White; }

                if (ledBlinkModus == 1) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.FastBlink; }
                if (ledBlinkModus == 2) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.MediumBlink; }
                if (ledBlinkModus == 3) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.SlowBlink; }
                if (ledBlinkModus == 4) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.SlowBlink; }
                if (ledBlinkModus > 4 && ledBlinkModus <= 10) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.SlowBlink; }
                if (ledBlinkModus == 11) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.BreathSlow; }
                if (ledBlinkModus == 12) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.BreathMedium; }
                if (ledBlinkModus >= 13) { farbe = farbe | BradeTix.ID_LED_COLOR_BLINKMODE.BreathFast; }

                // The result is sent through the same connector and address as in
                // SetLedFromConfig.
                switchConnector.Connector.SetLed(switchAddress, positionId, farbe);


            }
            catch (Exception ex)
            {
                errorReporter.RaiseError("SetLedColorGeneric", 0, ex.ToString(), ex.Source);
            }
        }

        // Ausführen von Rollladenbefehlen aus Jalo_Grp Files
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void SetShutterGroup(string Gruppenname, HouseBaseAccess DB, HouseBaseAccess DBG, InterfacesAndClasses.ScriptRunner SCR)
        {
            // There is no try/catch here, so exceptions from ReadText or SetShutterGroupValue
            // reach the caller. The test trims the group id, but the value passed on below is
            // untrimmed.
            if (DB.ReadText("Group Id " + Gruppenname, "").Trim() != "")
            {
                // The group id comes from DB, and both OIDs come from DBG. The second arguments to
                // ReadText are the fallback values handed to it.
                SCR.SetShutterGroupValue(DB.ReadText("Group Id " + Gruppenname, ""), DBG.ReadText("UP/DOWN OID", "0_userdata.0.Jalousien.Gruppen.Button_UP"), DBG.ReadText("STOP OID", "0_userdata.0.Jalousien.Gruppen.Button_STOP"));
            }
        }

    }
}
