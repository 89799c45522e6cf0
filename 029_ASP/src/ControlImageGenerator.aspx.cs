/*
 * Renders images for a web UI as PNG on request: buttons, labels, sliders and their handles,
 * scroll buttons, media entries, color pickers, overlaid pictures and floor-plan maps, all shaped
 * by query-string parameters. MkPic copies the common parameters into instance fields, picks a
 * builder from the type parameter, lets CPPS mark the result, and encodes it into a MemoryStream.
 * Builders read those fields plus their own query values, and CreateSliderButton changes width and
 * height as it goes. Fonts come from a static PrivateFontCollection that GetFontFamily fills on
 * first use, and one static lock serializes that and every text drawing call. Map images keep
 * derived transparent and inverted copies on disk beside the source and rebuild them when the
 * source is newer.
 */
using System;
using System.IO;
using System.Text;
using System.Web.Security;
using System.Web.UI;
using System.Web;
using altaVio.Graphics;
using System.Drawing.Imaging;
using System.Drawing;
using Color = System.Drawing.Color;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using HouseBaseData;
using System.Linq;


public partial class UserControls_ControlImageGenerator : Page
{
    /// <summary>
    /// Request values copied in by MkPic; the Create methods read these fields rather than the
    /// query string for them, so they hold meaningful values only after MkPic has run for the
    /// current request.
    /// </summary>
    string type = string.Empty;
    string alignment = string.Empty;
    int width;
    int height;
    /// <summary>
    /// Alpha 0–255 applied to color, its darker variants and PressColor; it starts at 0 and changes
    /// only when Opaque parses, so without that parameter those colors are fully transparent.
    /// </summary>
    int opaque;
    string text = string.Empty;
    string symbol = string.Empty;
    /// <summary>
    /// Alpha 0–255 for the scroll-button symbol; MkPic replaces the start value 255 only when
    /// Symbol is present, and CreateScrollButton doubles it for a pressed button.
    /// </summary>
    int symbolOpaque = 255;
    /// <summary>
    /// Pixel size of an icon-font glyph, used both as the font size and to centre the glyph in
    /// CreateButton.
    /// </summary>
    int symbolSize = 20;
    /// <summary>
    /// Only tested for emptiness: any non-empty Theme value selects the inverted map and the white
    /// floor-plan highlight.
    /// </summary>
    string theme;
    /// <summary>
    /// Base fill color built from the Color parameter with alpha opaque; opaque white when Color is
    /// missing or does not parse.
    /// </summary>
    Color color = Color.Empty;
    Color colorDarker70 = Color.Empty;
    Color colorDarker60 = Color.Empty;
    /// <summary>
    /// Each channel of color scaled by 0.3 with alpha opaque; CreateSlider paints the bars outside
    /// the progress range with it.
    /// </summary>
    Color colorDarker30 = Color.Empty;

    /// <summary>
    /// Symbol values with this prefix name a glyph in the icon font instead of an image file;
    /// GetSymbolFullPath returns null for them so that CreateButton draws the glyph.
    /// </summary>
    const string TrueMinimalisticIconsPrefix = "tmi-";

    /// <summary>
    /// Scale factor for the red, green and blue diagonal entries of CreateScrollButton's color
    /// matrix; 1 leaves the symbol's colors unchanged so only its alpha is scaled.
    /// </summary>
    const float DefaultSymbolAlpha = 1f;
    const float DefaultTextAlpha = 1f;

    /// <summary>
    /// Does no work; the image is produced only when MkPic is called.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Shared by every request in the application domain; GetFontFamily creates and fills it on
    /// first use.
    /// </summary>
    static PrivateFontCollection _privateFontCollection;
    /// <summary>
    /// Guards creation of the font collection and every DrawString call in this class, so text
    /// drawing with the shared fonts runs on one thread at a time.
    /// </summary>
    static readonly object _fontLock = new object();

    /// <summary>
    /// Returns null when type is missing or unknown, or when the chosen builder returns null;
    /// otherwise a stream holding the PNG bytes, with its position left at the end of the written
    /// data, so a reader must seek to 0 or call ToArray.
    /// </summary>
    protected MemoryStream MkPic()
    {
        MemoryStream ms = new MemoryStream();
        Bitmap bmp = null;
        // Read once here as a null guard and again for the switch below; both reads return the
        // same query value.
        type = Request.QueryString["type"];
        if (string.IsNullOrEmpty(type)) return null;
        alignment = Request.QueryString["alignment"];

        // W and H use int.Parse, so a present but non-numeric value throws; an absent one leaves
        // the field at 0 on a fresh page instance.
        if (!string.IsNullOrEmpty(Request.QueryString["W"]))
            width = int.Parse(Request.QueryString["W"]);
        if (!string.IsNullOrEmpty(Request.QueryString["H"]))
            height = int.Parse(Request.QueryString["H"]);
        if (!string.IsNullOrEmpty(Request.QueryString["Opaque"]))
        {
            int opaquePercent;
            // A non-numeric Opaque is ignored and leaves opaque unchanged.
            if (int.TryParse(Request.QueryString["Opaque"], out opaquePercent))
            {
                // Percent to alpha, rounded: Opaque 50 gives round(127.5) = 128 and 100 gives 255;
                // values outside 0–100 give an alpha outside 0–255, which Color.FromArgb rejects.
                opaque = (int)Math.Round(opaquePercent / 100f * 255);
            }
        }
        text = Request.QueryString["Text"];
        if (!string.IsNullOrWhiteSpace(text))
        {
            // Text passes through Visi2Helper.UrlDecode and ConvertReplaceCharToCRLF before any
            // builder draws it.
            text = Visi2Helper.UrlDecode(text);
            text = Visi2Helper.ConvertReplaceCharToCRLF(text);
        }
        // Symbol may be a site path, a file name in the theme Symbols folder, an absolute icon
        // path or an icon-font name with the tmi- prefix; GetSymbolFullPath and CreateButton
        // decide which.
        symbol = Request.QueryString["Symbol"];
        if (!string.IsNullOrEmpty(symbol))
        {
            // SymbolOpaque is required whenever Symbol is set, since int.Parse throws on a missing
            // value; the percent is truncated, so 60 gives 153 and 33 gives (int)84.15 = 84.
            symbolOpaque = (int)(int.Parse(Request.QueryString["SymbolOpaque"]) / 100f * 255);
            if (!string.IsNullOrEmpty(Request.QueryString["SymbolSize"]))
            {
                // SymbolSize is optional; without it the glyph keeps size 20.
                symbolSize = int.Parse(Request.QueryString["SymbolSize"]);
            }
        }
        theme = Request.QueryString["Theme"];
        // Built after opaque is known, because CreateColorFromParam applies that alpha to the
        // parsed color.
        color = CreateColorFromParam(Request.QueryString["Color"], opaque);
        // Each channel is truncated after scaling: color (200, 100, 50) gives (60, 30, 15) here
        // and (120, 60, 30) for the 0.6 variant.
        colorDarker30 = Color.FromArgb(opaque, (int)(color.R * 0.3), (int)(color.G * 0.3), (int)(color.B * 0.3));
        colorDarker60 = Color.FromArgb(opaque, (int)(color.R * 0.6), (int)(color.G * 0.6), (int)(color.B * 0.6));
        // Matching is case-insensitive through ToLower; a type not listed leaves bmp null and
        // MkPic returns null.
        switch (Request.QueryString["type"].ToLower())
        {
            case "button":
                bmp = CreateButton();
                break;
            case "scrollbutton":
                bmp = CreateScrollButton();
                break;
            case "label":
                bmp = CreateLabel();
                break;
            case "colorhue_slider":
                bmp = CreateColorHueSlider();
                break;
            case "colorsaturation_slider":
                bmp = CreateColorSaturationSlider();
                break;
            case "slider":
                bmp = CreateSlider();
                break;
            case "sliderbutton":
                bmp = CreateSliderButton();
                break;
            case "floorplan":
                // A missing or unparsable DontChangeTransparency leaves the flag false, so the
                // transparent cache is built or refreshed.
                bool dontChangeTransparency;
                bool.TryParse(Request.QueryString["DontChangeTransparency"], out dontChangeTransparency);
                bmp = CreateFloorPlan(Request.QueryString["Map"], dontChangeTransparency);
                break;
            case "map":
                bool dontChangeTransparency2;
                bool.TryParse(Request.QueryString["DontChangeTransparency"], out dontChangeTransparency2);
                // The flip values are passed as raw strings; CreateMap flips on any non-empty
                // value.
                bmp = CreateMap(Request.QueryString["Map"], Request.QueryString["FlipHorizontal"], Request.QueryString["FlipVertical"], dontChangeTransparency2);
                break;
            case "mediaentry":
                bmp = CreateMediaEntry();
                break;
            case "functionimage":
                // Both locations are physical file paths taken from the query string;
                // CreateFunctionImage checks them before loading.
                bmp = CreateFunctionImage(Request.QueryString["location1"], Request.QueryString["location2"]);
                break;
            case "colorpalette":
                bmp = CreateColorPaletteImage();
                break;
        }

        // Reached for an unmatched type or when CreateFunctionImage rejects a path; the other
        // builders return a bitmap or throw.
        if (bmp == null) return null;

        // Runs on every image before encoding, so the CPPS marks can appear on every image type.
        CPPS(bmp);

        // Encoder parameter for image quality 
        EncoderParameters myEncoderParameters = new EncoderParameters(1);
        // Passed to Save together with the PNG encoder found by MIME type; GetEncoderInfo returns
        // null if no installed encoder matches.
        myEncoderParameters.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (byte)100);
        ImageCodecInfo myImageCodecInfo = GetEncoderInfo("image/png");

        bmp.Save(ms, myImageCodecInfo, myEncoderParameters);

        // The bitmap is disposed once its bytes are in ms; only the stream leaves this method.
        bmp.Dispose();

        return ms;
    }

    /// <summary>
    /// Overlays the second image on the first: the output takes the first image's size, the first
    /// is copied 1:1, then the second is drawn at its own size from the top-left corner, so any
    /// part beyond the first image's bounds is cut off. Returns null if either path lies outside
    /// the house base path.
    /// </summary>
    private Bitmap CreateFunctionImage(string picLocation, string pic2Location, string saveLoation = "")
    {
        if (!Visi2Helper.IsPathWithinHouseBasePath(picLocation) || !Visi2Helper.IsPathWithinHouseBasePath(pic2Location))
        {
            return null;
        }
        // Loading happens only after both paths pass the containment check; a missing or non-image
        // file makes the Bitmap constructor throw.
        Image inputPic = new Bitmap(picLocation);
        Image inputPic2 = new Bitmap(pic2Location);

        Image outputPic = new Bitmap(inputPic.Width, inputPic.Height);

        Rectangle pic1Dimensions = new Rectangle(0, 0, outputPic.Width, outputPic.Height);
        Rectangle pic2Dimensions = new Rectangle(0, 0, inputPic2.Width, inputPic2.Height);

        using (Graphics graphics = Graphics.FromImage(outputPic))
        {
            graphics.SmoothingMode = SmoothingMode.AntiAlias;

            // Source and destination rectangles are the same, so the first image is copied without
            // scaling.
            graphics.DrawImage(inputPic,
            pic1Dimensions,
            pic1Dimensions,
            GraphicsUnit.Pixel);

            graphics.DrawImage(inputPic2,
            pic2Dimensions,
            pic2Dimensions,
            GraphicsUnit.Pixel);

            graphics.Dispose();
        }

        // The save step runs only for callers that pass a location; MkPic never does.
        if (!string.IsNullOrEmpty(saveLoation))
            outputPic.Save(saveLoation, ImageFormat.Png);

        return (Bitmap)outputPic;
    }

    /// <summary>
    /// Builds a hue-by-saturation picker: hue runs left to right over 0–360 degrees, saturation
    /// runs from full at the top of the gradient down to 1/height at its bottom, and a band of
    /// fully saturated hues sits above it. The canvas is height + 200 pixels tall, but drawing
    /// reaches only row height + 99, so the last 100 rows stay as the new bitmap left them.
    /// </summary>
    private Bitmap CreateColorPaletteImage()
    {
        int yellowBarWidth = 100;
        Bitmap colorPicker = new Bitmap(width, height + (yellowBarWidth * 2));
        Graphics g = Graphics.FromImage(colorPicker);

        for (int x = 0; x < width; x++)
        {
            // Hue for column x is x / width * 360, so with width 360 column 90 gets hue 90; the
            // last column stops one step short of 360.
            Color hueColor = CalculateHueColor(0, width, x);
            for (int y = 0; y < height; y++)
            {
                // Passing height - y makes the saturation (height - y) / height: 1 for row 0, 0.5
                // halfway down, 1/height for the last row.
                Color saturationColor = CalculateSaturationColor(hueColor, 0, height, height - y);
                var brush = new SolidBrush(saturationColor);
                var rect = new Rectangle(x, yellowBarWidth + y, 1, 1);
                // Row 0 instead paints a 1-pixel-wide, 101-pixel-tall strip at the very top, so
                // the fully saturated hue fills the band above the gradient; gradient row y lands
                // at pixel row 100 + y.
                if (y == 0)
                    rect = new Rectangle(x, 0, 1, yellowBarWidth + 1);
                g.FillRectangle(brush, rect);
            }
        }

        return colorPicker;
    }

    /// <summary>
    /// Loads the map image from a folder under the house base path and returns it, or a transparent
    /// and/or inverted variant cached beside it. Returns a 1x1 bitmap when the folder lies outside
    /// the Maps directory or neither map.png nor map.jpg exists. Callers in this class dispose the
    /// result.
    /// </summary>
    private Bitmap CreateMap(string mapPath, string flipHorizontal = null, string flipVertical = null, bool doNotChangeTransparency = false)
    {
        // The Map parameter arrives URL-encoded and names a physical folder, which must lie inside
        // the Maps folder of the house base path.
        string folderName = Visi2Helper.UrlDecode(mapPath);
        if (!Visi2Helper.IsPathWithin(folderName, System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Maps")))
        {
            return new Bitmap(1, 1);
        }
        // map.png is preferred; map.jpg is used only when no PNG exists.
        string path = System.IO.Path.Combine(folderName, "map.png");
        if (!System.IO.File.Exists(path))
        {
            path = System.IO.Path.Combine(folderName, "map.jpg");
        }
        // Derived cache files written next to the source: a transparent version and an inverted
        // dark-theme version.
        string transparentPath = System.IO.Path.Combine(folderName, "map-transparent.png");
        string darkThemePath = System.IO.Path.Combine(folderName, "map-inverted.png");

        // Color matrix that inverts RGB and keeps alpha: each channel is multiplied by -1 and the
        // last row adds 1, so a normalised red of 0.2 becomes 0.8 and white becomes black.
        var filter = new float[][]
            {
                new float[] {-1,0,0,0,0},
                new float[] {0,-1,0,0,0},
                new float[] {0,0,-1,0,0},
                new float[] {0,0,0,1,0},
                new float[] {1,1,1,0,1}
            };
        // The cache files below are written with the same PNG encoder and quality setting that
        // MkPic uses for its output.
        ColorMatrix newColorMatrix = new ColorMatrix(filter);
        EncoderParameters myEncoderParameters = new EncoderParameters(1);
        myEncoderParameters.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (byte)100);
        ImageCodecInfo myImageCodecInfo = GetEncoderInfo("image/png");
        // Checked only after the fallback to map.jpg, so a folder with neither file yields 1x1.
        if (!System.IO.File.Exists(path))
        {
            return new Bitmap(1, 1);
        }

        // With DontChangeTransparency the cached transparent file is deleted, so the steps below
        // fall back to the source image.
        if (doNotChangeTransparency)
        {
            if (System.IO.File.Exists(transparentPath))
            {
                //  Datei Löschen
                HouseBaseData.IOAccess.FileDelete(transparentPath);
            }
        }
        else if (!System.IO.File.Exists(transparentPath) || System.IO.File.GetLastWriteTime(path) > System.IO.File.GetLastWriteTime(transparentPath))
        {
            // Reached when transparency is allowed and the transparent copy is missing or older
            // than the source by last write time; BitmapCalculations.ColorToAlpha produces the
            // copy, which is saved as PNG for later requests.
            Bitmap pic = new Bitmap(path);
            //  Transparent
            pic = BitmapCalculations.ColorToAlpha(pic);
            pic.Save(transparentPath, myImageCodecInfo, myEncoderParameters);

            pic.Dispose();
        }

        Bitmap retPic;
        // Dark theme: the inverted file is rebuilt when it is missing, older than the source, or
        // older than an existing transparent file; otherwise the cached file is used as is.
        if (!string.IsNullOrEmpty(theme))
        {
            if (!System.IO.File.Exists(darkThemePath) || System.IO.File.GetLastWriteTime(path) > System.IO.File.GetLastWriteTime(darkThemePath) ||
                System.IO.File.Exists(transparentPath) && System.IO.File.GetLastWriteTime(transparentPath) > System.IO.File.GetLastWriteTime(darkThemePath))
            {
                // Inversion starts from the transparent copy when one exists, so the dark map
                // keeps the transparency computed above.
                Bitmap pic = System.IO.File.Exists(transparentPath) ?
                    new Bitmap(transparentPath) :
                    new Bitmap(path);
                Bitmap newPic = new Bitmap(pic.Width, pic.Height);
                Graphics gp = Graphics.FromImage(newPic);
                System.Drawing.Imaging.ImageAttributes ia = new System.Drawing.Imaging.ImageAttributes();
                ia.SetColorMatrix(newColorMatrix);
                gp.DrawImage(pic, new Rectangle(0, 0, pic.Width, pic.Height),
                          0, 0, pic.Width, pic.Height,
                                 System.Drawing.GraphicsUnit.Pixel, ia);

                // After inversion the hue is shifted through BitmapCalculations.ChangeHue with 0.5
                // before the result is cached.
                newPic = BitmapCalculations.ChangeHue(newPic, 0.5);
                newPic.Save(darkThemePath, myImageCodecInfo, myEncoderParameters);



                pic.Dispose();
                newPic.Dispose();
            }
            // Always read from disk, whether just written or cached; the new Bitmap keeps that
            // file open until it is disposed.
            retPic = new Bitmap(darkThemePath);
        }
        else
        {
            retPic = System.IO.File.Exists(transparentPath) ? new Bitmap(transparentPath) : new Bitmap(path);
        }

        // Both flips test only for a non-empty string, so any value, even false, flips the image.
        if (!string.IsNullOrEmpty(flipHorizontal))
            retPic.RotateFlip(RotateFlipType.RotateNoneFlipX);
        // Rotating 180 degrees and then mirroring on X amounts to a vertical mirror.
        if (!string.IsNullOrEmpty(flipVertical))
            retPic.RotateFlip(RotateFlipType.Rotate180FlipX);

        return retPic;
    }

    /// <summary>
    /// Draws the map onto a W by H canvas at its natural size from the top left, cropping whatever
    /// exceeds the canvas, and can shade one rectangle to mark an area.
    /// </summary>
    private Bitmap CreateFloorPlan(string mapPath, bool doNotChangeTransparency)
    {
        Bitmap newBmp = new Bitmap(width, height);
        Graphics gx = Graphics.FromImage(newBmp);

        Image pic = CreateMap(mapPath, doNotChangeTransparency: doNotChangeTransparency);

        gx.DrawImage(pic,
              new Rectangle(0, 0, pic.Width, pic.Height),
              0, 0, pic.Width, pic.Height, GraphicsUnit.Pixel);

        // CoordX switches the highlight on; CoordY, CoordWidth and CoordHeight must then all be
        // present and numeric, since int.Parse throws otherwise.
        if (!string.IsNullOrEmpty(Request.QueryString["CoordX"]))
        {
            int coordX = int.Parse(Request.QueryString["CoordX"]);
            int coordY = int.Parse(Request.QueryString["CoordY"]);
            int coordWidth = int.Parse(Request.QueryString["CoordWidth"]);
            int coordHeight = int.Parse(Request.QueryString["CoordHeight"]);
            // Without Theme the shade is black with alpha 20; any Theme value switches to white
            // with alpha 60, drawn over the inverted map.
            Color c = Color.FromArgb(20, Color.Black);
            if (!string.IsNullOrEmpty(theme))
            {
                c = Color.FromArgb(60, Color.White);
            }
            gx.FillRectangle(new SolidBrush(c), new Rectangle(coordX, coordY, coordWidth, coordHeight));
        }

        // The map bitmap, including the 1x1 fallback, is released once its pixels are copied.
        pic.Dispose();

        return newBmp;
    }

    /// <summary>
    /// When the CPPS parameter is non-empty and CloudDataStoreHelper.IsCloud is false, draws two
    /// red diagonals corner to corner and the word unlizenziert in 9-pixel red text near the
    /// bottom-left corner, changing the passed image in place.
    /// </summary>
    private void CPPS(System.Drawing.Bitmap pic)
    {
        if (!string.IsNullOrEmpty(Request.QueryString["CPPS"]))
        {
            if (!CloudDataStoreHelper.IsCloud)
            {
                Graphics gp = Graphics.FromImage(pic);
                gp.DrawLine(new Pen(Color.Red, 1f), 0, 0, pic.Width, pic.Height);
                gp.DrawLine(new Pen(Color.Red, 1f), pic.Width, 0, 0, pic.Height);
                // Text is drawn under _fontLock, as everywhere in this class where fonts from the
                // shared collection are used.
                lock (_fontLock)
                {
                    gp.DrawString("unlizenziert",
                        GetFont(9f, FontStyle.Regular),
                        new SolidBrush(Color.Red), 1, pic.Height - 10);
                }
            }
        }
    }

    /// <summary>
    /// Draws a rounded rectangle filled with color, or with a lighter or PressColor fill when
    /// Pressed is 1, then either an image symbol or an icon-font glyph, then the optional text.
    /// Image symbols take precedence: the glyph is drawn only when GetSymbolFullPath returns null
    /// and Symbol carries the icon prefix.
    /// </summary>
    private Bitmap CreateButton()
    {
        bool pressed = false;
        if (!string.IsNullOrEmpty(Request.QueryString["Pressed"]))
        {
            // Only the value 1 means pressed; other numbers mean released, and a non-numeric value
            // throws.
            pressed = int.Parse(Request.QueryString["Pressed"]) == 1;
        }
        Bitmap newBmp = new Bitmap(width, height);
        Graphics gp = Graphics.FromImage(newBmp);

        gp.Clear(Color.Transparent);
        gp.SmoothingMode = SmoothingMode.AntiAlias;
        gp.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;

        Rectangle rect = new Rectangle(0, 0, width, height);
        // Default 10x10 corner ellipses, a 5-pixel radius, on all four corners.
        GraphicsPath path = CreateGraphicsPath(rect, false);

        LinearGradientBrush brush;
        Color c;
        if (pressed)
        {
            // The pressed fill defaults to the base color lightened by 1.3 and is replaced by
            // PressColor when given; both end up with alpha opaque, since the lightened color
            // keeps color's alpha.
            c = GetColorLighter(color, 1.3f);
            if (!string.IsNullOrEmpty(Request.QueryString["PressColor"]))
            {
                c = CreateColorFromParam(Request.QueryString["PressColor"], opaque);
            }
            Color c2 = Color.FromArgb(opaque, (int)(c.R * 0.7), (int)(c.G * 0.7), (int)(c.B * 0.7));
            // Start and end colors are the same, so the gradient brush paints a solid fill.
            brush = new LinearGradientBrush(rect, c, c, LinearGradientMode.Vertical);
        }
        else
        {
            brush = new LinearGradientBrush(rect, color, color, LinearGradientMode.Vertical);
        }

        gp.FillPath(brush, path);

        // Resolves Symbol to an existing image file, or null for an empty Symbol, an icon-font
        // name or a path that fails the checks.
        string symbolFullPath = GetSymbolFullPath();
        if (!string.IsNullOrEmpty(symbolFullPath))
        {
            try
            {
                // Any failure while loading or drawing the symbol is swallowed, leaving the button
                // without it.
                Bitmap symbolPic = new Bitmap(symbolFullPath);
                // The symbol is centred by default; a SymbolX or SymbolY that is present but not
                // numeric sets that coordinate to 0, since TryParse writes 0 on failure.
                int x = (width - symbolPic.Width) / 2;
                if (!string.IsNullOrEmpty(Request.QueryString["SymbolX"]))
                {
                    int.TryParse(Request.QueryString["SymbolX"], out x);
                }
                int y = (height - symbolPic.Height) / 2;
                if (!string.IsNullOrEmpty(Request.QueryString["SymbolY"]))
                {
                    int.TryParse(Request.QueryString["SymbolY"], out y);
                }
                gp.DrawImage(symbolPic,
                    new Rectangle(x, y, symbolPic.Width, symbolPic.Height),
                    0, 0, symbolPic.Width, symbolPic.Height, GraphicsUnit.Pixel);

                symbolPic.Dispose();
            }
            catch { }
        }
        else
        {
            //  True Minimalistic Icon
            if (!string.IsNullOrEmpty(symbol) && symbol.StartsWith(TrueMinimalisticIconsPrefix))
            {
                // The glyph color defaults to white; TextColor accepts a hex value or one of the
                // names ConvertColor knows.
                Color textColor = Color.White;
                if (!string.IsNullOrEmpty(Request.QueryString["TextColor"]))
                {
                    textColor = CreateColorFromParam(ConvertColor(Request.QueryString["TextColor"]), 255);
                }
                var font = GetFont(symbolSize, FontStyle.Regular, "true-minimalistic-icons");
                // Unknown icon names map to the fallback character of
                // ConvertTrueMinimalisticIconToChar.
                var ch = ConvertTrueMinimalisticIconToChar(symbol);
                lock (_fontLock)
                {
                    // Drawn at the top-left of a symbolSize square centred in the bitmap, shifted
                    // 3 pixels left: a 60x60 button with size 20 puts the glyph at (17, 20).
                    gp.DrawString(
                        ch.ToString(),
                        font,
                        new SolidBrush(textColor),
                        (newBmp.Width - symbolSize) / 2 - 3,
                        (newBmp.Height - symbolSize) / 2);
                }
            }
        }


        // Text is drawn last, on top of any symbol or glyph.
        if (!string.IsNullOrEmpty(text))
        {
            Color textColor = Color.White;
            if (!string.IsNullOrEmpty(Request.QueryString["TextColor"]))
            {
                textColor = CreateColorFromParam(Request.QueryString["TextColor"], 255);
            }
            if (pressed)
            {
                // A pressed button uses PressTextColor, or else the inverse of the normal text
                // color, so white text turns black.
                textColor = string.IsNullOrEmpty(Request.QueryString["PressTextColor"]) ? GetColorInvert(textColor) : CreateColorFromParam(Request.QueryString["PressTextColor"], 255);
            }
            // Default text size is 35% of the height in pixels, truncated: a 60-pixel button gets
            // 21.
            var textSize = (int)(height * 0.35);
            if (!string.IsNullOrEmpty(Request.QueryString["TextSize"]))
            {
                textSize = int.Parse(Request.QueryString["TextSize"]);
            }
            Brush b = new SolidBrush(textColor);
            StringFormat drawFormat = new StringFormat();
            drawFormat.Alignment = StringAlignment.Center;

            drawFormat.LineAlignment = StringAlignment.Center;
            var textFamilyName = Request.QueryString["TextFont"];
            // An empty TextFont lets GetFont use the theme default family and style.
            var font = GetFont(textSize, FontStyle.Regular, textFamilyName);

            var textRect = new Rectangle(rect.X, rect.Y, rect.Width, rect.Height);
            int numX = 0;
            // TextX moves the text box's left edge and left-aligns inside it while its right edge
            // stays at the button's right edge: W 120 with TextX 10 gives a box from 10 to 120.
            if (!string.IsNullOrEmpty(Request.QueryString["TextX"]))
            {
                if (int.TryParse(Request.QueryString["TextX"], out numX))
                {
                    textRect.X = numX;
                    textRect.Width = rect.Width - numX;
                    drawFormat.Alignment = StringAlignment.Near;
                }
            }
            // TextY does the same vertically and top-aligns the text; numX is reused to hold the
            // parsed Y.
            if (!string.IsNullOrEmpty(Request.QueryString["TextY"]))
            {
                if (int.TryParse(Request.QueryString["TextY"], out numX))
                {
                    textRect.Y = numX;
                    textRect.Height = rect.Height - numX;
                    drawFormat.LineAlignment = StringAlignment.Near;
                }
            }

            // TextAlign 1 and 2 override the horizontal alignment, including the Near set by
            // TextX; any other value keeps it.
            var textAlign = Request.QueryString["TextAlign"];
            if (!string.IsNullOrEmpty(textAlign))
            {
                if (textAlign.Trim().ToLower() == "1")
                    drawFormat.Alignment = StringAlignment.Near;
                else
                if (textAlign.Trim().ToLower() == "2")
                    drawFormat.Alignment = StringAlignment.Far;
            }

            lock (_fontLock)
            {
                gp.DrawString(text, font, b, textRect, drawFormat);
            }
        }

        return newBmp;
    }

    /// <summary>
    /// Maps an icon name with the tmi- prefix to the character that shows that icon in the icon
    /// font loaded by GetFontFamily. Names are matched exactly and case-sensitively; any unknown
    /// name returns the same character as tmi-door-open.
    /// </summary>
    private char ConvertTrueMinimalisticIconToChar(string cssClass)
    {
        switch (cssClass)
        {
            case "tmi-alert": return 'b';
            case "tmi-alarm-clock": return 'd';
            case "tmi-alert-round": return 'e';
            case "tmi-align-justify": return 'f';
            case "tmi-align-left": return 'g';
            case "tmi-app-window": return 'h';
            case "tmi-arrow-up": return 'c';
            case "tmi-arrow-down": return 'i';
            case "tmi-arrow-left": return 'l';
            case "tmi-chain": return 'o';
            case "tmi-camera-video": return 'r';
            case "tmi-camera-photo": return 's';
            case "tmi-calendar": return 't';
            case "tmi-bluetooth": return 'u';
            case "tmi-battery": return 'w';
            case "tmi-backward": return 'x';
            case "tmi-arrow-right": return 'z';
            case "tmi-chart": return 'A';
            case "tmi-chat": return 'B';
            case "tmi-chat-writing": return 'C';
            case "tmi-chevron-right": return 'D';
            case "tmi-chevron-up": return 'E';
            case "tmi-chevron-down": return 'F';
            case "tmi-chevron-left": return 'G';
            case "tmi-clock": return 'H';
            case "tmi-cloud-rain": return 'I';
            case "tmi-cloud-sun": return 'J';
            case "tmi-cool": return 'K';
            case "tmi-cooling": return 'L';
            case "tmi-disc": return 'M';
            case "tmi-flash": return 'N';
            case "tmi-flag": return 'O';
            case "tmi-fingerprint": return 'P';
            case "tmi-facebook": return 'R';
            case "tmi-eye": return 'S';
            case "tmi-envelope-open": return 'T';
            case "tmi-envelope-closed": return 'U';
            case "tmi-eject": return 'V';
            case "tmi-door-open": return 'W';
            case "tmi-door-closed": return 'X';
            case "tmi-document": return 'Y';
            case "tmi-disk": return 'Z';
            case "tmi-flimap": return '0';
            case "tmi-floormap": return '1';
            case "tmi-folder": return '2';
            case "tmi-folder-open": return '3';
            case "tmi-foreward": return '4';
            case "tmi-foursquare": return '5';
            case "tmi-gear1": return '6';
            case "tmi-gear2": return '7';
            case "tmi-globe": return '8';
            case "tmi-heart": return '9';
            case "tmi-heartbeat": return '!';
            case "tmi-heating": return '"';
            case "tmi-hot": return '#';
            case "tmi-lightblup": return '$';
            case "tmi-light-on": return '%';
            case "tmi-light-off": return '&';
            case "tmi-iphone": return '(';
            case "tmi-info": return ')';
            case "tmi-inbox": return '*';
            case "tmi-images": return '+';
            case "tmi-image": return ',';
            case "tmi-house-out": return '-';
            case "tmi-house-in": return '.';
            case "tmi-house1": return '/';
            case "tmi-list": return ';';
            case "tmi-location": return '<';
            case "tmi-lock-closed": return '=';
            case "tmi-lock-open": return '>';
            case "tmi-magazine": return '?';
            case "tmi-off-minimal": return '@';
            case "tmi-music-mute": return '[';
            case "tmi-music": return ']';
            case "tmi-mug": return '^';
            case "tmi-movie": return '_';
            case "tmi-play": return '`';
            case "tmi-plus": return '{';
            case "tmi-power": return '|';
            case "tmi-print": return '}';
            case "tmi-razorblade": return '~';
            case "tmi-sign-here": return '\\';
            case "tmi-shuffle": return '\xE002';
            case "tmi-shopping-bag": return '\xE003';
            case "tmi-suitcase": return '\xE004';
            case "tmi-suitcase-plus": return '\xE005';
            case "tmi-sun": return '\xE006';
            case "tmi-switch": return '\xE007';
            case "tmi-t": return '\xE008';
            case "tmi-water": return '\xE009';
            case "tmi-washing-machine": return '\xE00A';
            case "tmi-wallet": return '\xE00B';
            case "tmi-valve": return '\xE00C';
            case "tmi-user": return '\xE00D';
            case "tmi-wifi": return '\xE00E';
            case "tmi-threedots": return '\xE00F';
            case "tmi-snow": return '\xE010';
            case "tmi-screen": return '\xE011';
            case "tmi-screen-downleft": return '\xE012';
            case "tmi-pause": return '\xE013';
            case "tmi-moon": return '\xE014';
            case "tmi-minus": return '\xE015';
            case "tmi-menu-minimizer": return '\xE016';
            case "tmi-microphone": return '\xE017';
            case "tmi-measurements": return '\xE018';
            case "tmi-ok": return '\xE019';
            case "tmi-signal": return '\xE01B';
            case "tmi-target": return '\xE01C';
            case "tmi-skype": return '\xE01D';
            case "tmi-remote": return '\xE01E';
            case "tmi-on-minimal": return '\xE01F';
            case "tmi-on-off": return '\xE020';
            case "tmi-resize": return '\xE021';
            case "tmi-paperclip": return '\xE022';
            case "tmi-motor": return '\xE023';
            case "tmi-pen": return '\xE024';
            case "tmi-star": return '\xE026';
            case "tmi-sound-off": return '\xE028';
            case "tmi-screen-upright": return '\xE029';
            case "tmi-trackforward": return '\xE02A';
            case "tmi-trackback": return '\xE02B';
            case "tmi-sound": return '\xE02C';
            case "tmi-sound-mute": return '\xE02D';
            case "tmi-trash": return '\xE02E';
            case "tmi-zoom": return '\xE02F';
            case "tmi-window-open": return '\xE030';
            case "tmi-window-closed": return '\xE031';
            case "tmi-trophy": return '\xE032';
            case "tmi-tv": return '\xE033';
            case "tmi-ralneto": return '\xE034';
            case "tmi-settings-parameter": return '\xE035';
            case "tmi-phone": return '\xE036';
            case "tmi-pin": return '\xE037';
            case "tmi-motor-right": return '\xE038';
            case "tmi-motor-left": return '\xE039';
            case "tmi-house": return ':';
            case "tmi-adjustement": return 'a';
            case "tmi-linewatch": return '\xE03A';
            case "tmi-box-arrow-left": return '\xE03C';
            case "tmi-box-arrow-right": return '\xE03D';
            case "tmi-box-arrow-toinside": return '\xE03E';
            case "tmi-center-signal": return 'y';
            case "tmi-aux": return '\xE040';
            case "tmi-back": return '\xE041';
            case "tmi-fan": return 'Q';
            case "tmi-fan2": return 'p';
            case "tmi-microphone2": return '\xE03B';
            case "tmi-edit": return '\xE042';
            case "tmi-bell": return 'v';
            case "tmi-bell-off": return '\xE043';
            case "tmi-bell-sleep": return '\xE044';
            case "tmi-chart-1": return '\xE045';
            case "tmi-chart-limit": return '\xE046';
            case "tmi-double-chevron-down": return '\xE047';
            case "tmi-double-chevron-left": return '\xE048';
            case "tmi-double-chevron-right": return '\xE049';
            case "tmi-double-chevron-up": return '\xE04A';
            case "tmi-cancel": return 'q';
            case "tmi-shutter-down10": return '\xE04B';
            case "tmi-shutter-middle10": return '\xE04C';
            case "tmi-shutter-up10": return '\xE04D';
            case "tmi-shutter-45deg": return '\xE04E';
            case "tmi-shutter-minus45deg": return '\xE04F';
            case "tmi-stop": return '\xE050';
            case "tmi-triangle-down": return '\xE051';
            case "tmi-triangle-up": return '\xE052';
            case "tmi-shutter-down-angle": return '\xE053';
            case "tmi-shutter-angle-down": return '\xE054';
            case "tmi-shutter-angle-up": return '\xE055';
            case "tmi-spot-down": return '\xE000';
            case "tmi-spot-up": return '\xE027';
            case "tmi-shutter-0": return '\xE001';
            case "tmi-shutter-1": return '\xE056';
            case "tmi-shutter-2": return '\xE057';
            case "tmi-shutter-3": return '\xE058';
            case "tmi-shutter-4": return '\xE059';
            case "tmi-shutter-5": return '\xE05A';
            case "tmi-settings": return '\xE025';
            case "tmi-audio-functions": return '\xE05B';
            case "tmi-calendar-1": return '\xE05C';
            case "tmi-camera-image": return '\xE05D';
            case "tmi-camera-angle": return '\xE05E';
            case "tmi-bed": return '\xE05F';
            case "tmi-camera-standpic": return '\xE060';
            case "tmi-book": return '\xE061';
            case "tmi-clock-plus": return '\xE062';
            case "tmi-clock-no": return '\xE063';
            case "tmi-clock-minus": return '\xE064';
            case "tmi-detector": return '\xE065';
            case "tmi-desk-lamp": return '\xE066';
            case "tmi-copy": return '\xE067';
            case "tmi-coffee": return '\xE068';
            case "tmi-color-picker": return '\xE069';
            case "tmi-cooking-pan": return '\xE06A';
            case "tmi-display-landscape": return '\xE06B';
            case "tmi-display-portrait": return '\xE06C';
            case "tmi-equalizer": return '\xE06D';
            case "tmi-fps-1": return '\xE06E';
            case "tmi-fps-2": return '\xE06F';
            case "tmi-fps-5": return '\xE070';
            case "tmi-function-profile": return '\xE071';
            case "tmi-genre": return '\xE072';
            case "tmi-inputs": return '\xE073';
            case "tmi-komfort": return '\xE075';
            case "tmi-komfortplus": return '\xE076';
            case "tmi-lift": return '\'';
            case "tmi-line-horizontal": return '\xE077';
            case "tmi-line-vertical": return '\xE078';
            case "tmi-layers": return '\xE079';
            case "tmi-microphone-singer": return '\xE07A';
            case "tmi-lightbulp-full": return '\xE07B';
            case "tmi-lightbulp-half": return '\xE07C';
            case "tmi-lightbulp-outside": return '\xE07D';
            case "tmi-lightbulp-scene": return '\xE07E';
            case "tmi-line-25-down": return '\xE07F';
            case "tmi-line-45-down": return '\xE080';
            case "tmi-line-45-up": return '\xE081';
            case "tmi-line-75-down": return '\xE082';
            case "tmi-matrix": return '\xE083';
            case "tmi-lock-cross": return '\xE084';
            case "tmi-motion-pic": return '\xE085';
            case "tmi-movie-strip": return '\xE088';
            case "tmi-pir": return '\xE089';
            case "tmi-record-on": return '\xE08A';
            case "tmi-record-off": return '\xE01A';
            case "tmi-record-movie": return '\xE08B';
            case "tmi-record-image": return '\xE08C';
            case "tmi-radio-favourites": return '\xE08D';
            case "tmi-scene-medium": return '\xE08E';
            case "tmi-scene-short": return '\xE08F';
            case "tmi-scene-long": return '\xE090';
            case "tmi-rf-id": return '\xE091';
            case "tmi-presets": return '\xE092';
            case "tmi-radio": return '\xE03F';
            case "tmi-rename": return '\xE093';
            case "tmi-playlist": return '\xE094';
            case "tmi-refresh": return '\xE095';
            case "tmi-shutter-down": return '\xE096';
            case "tmi-shutter-dormer": return '\xE097';
            case "tmi-shutter-scene": return '\xE098';
            case "tmi-shutter-screen": return '\xE099';
            case "tmi-shutter-up": return '\xE09A';
            case "tmi-shutter-updown": return '\xE09B';
            case "tmi-shutter-marquee-vertical": return '\xE09C';
            case "tmi-shutter-marquee": return '\xE09D';
            case "tmi-spot-mirror": return '\xE09E';
            case "tmi-stairs-down": return '\xE09F';
            case "tmi-stairs-up": return '\xE0A0';
            case "tmi-star-1": return '\xE0A1';
            case "tmi-switchlight-spotdown": return '\xE0A2';
            case "tmi-switch-up": return '\xE0A3';
            case "tmi-switch-textchange": return '\xE0A4';
            case "tmi-switch-short": return '\xE0A5';
            case "tmi-switch-medium": return '\xE0A6';
            case "tmi-switch-long": return '\xE0A7';
            case "tmi-switch-down": return '\xE0A8';
            case "tmi-volume-minus": return '\xE0A9';
            case "tmi-volume-plus": return '\xE0AA';
            case "tmi-suitcase-1": return '\xE0AB';
            case "tmi-whiteware-dish-washer": return '\xE0AC';
            case "tmi-whiteware-oven": return '\xE0AD';
            case "tmi-whiteware-steamer": return '\xE0AE';
            case "tmi-whiteware-tumbler": return '\xE0AF';
            case "tmi-whiteware-washing-machine": return '\xE0B0';
            case "tmi-windbag": return '\xE0B1';
            case "tmi-window-open2": return '\xE0B2';
            case "tmi-wine-glass": return '\xE0B3';
            case "tmi-www": return '\xE0B4';
            case "tmi-display": return '\xE074';
            case "tmi-jukebox": return '\xE0B5';
            case "tmi-arrow-out": return 'j';
            case "tmi-arrow-out-bottom": return 'k';
            case "tmi-arrow-outleft-bottom": return 'm';
            case "tmi-arrow-outright-bottom": return 'n';
            case "tmi-arrow-in": return '\xE0B6';
            case "tmi-arrow-in-bottom": return '\xE0B7';
            case "tmi-arrow-inleft-bottom": return '\xE0B8';
            case "tmi-arrow-inright-bottom": return '\xE0B9';
            case "tmi-boldarrow-down": return '\xE0BA';
            case "tmi-boldarrow-full-down": return '\xE0BB';
            case "tmi-boldarrow-full-left": return '\xE0BC';
            case "tmi-boldarrow-full-right": return '\xE0BD';
            case "tmi-boldarrow-full-up": return '\xE0BE';
            case "tmi-boldarrow-left": return '\xE0BF';
            case "tmi-boldarrow-right": return '\xE0C0';
            case "tmi-boldarrow-up": return '\xE0C1';
            case "tmi-shuffle-1": return '\xE0C2';
            case "tmi-playplus": return '\xE0C3';
            case "tmi-playplus-full": return '\xE0C4';
            case "tmi-mediadist-default-full": return '\xE0C5';
            case "tmi-mediadist-default": return '\xE0C6';
            case "tmi-switch-1": return '\xE086';
            case "tmi-scene": return '\xE087';
            case "tmi-move": return '\xE0C7';
            case "tmi-zoom-minus": return '\xE0C8';
            case "tmi-zoom-plus": return '\xE0C9';
            case "tmi-lock-1": return '\xE0CA';
            case "tmi-lock-2": return '\xE0CB';
            case "tmi-lock-3": return '\xE0CC';
            case "tmi-lock-4": return '\xE0CD';
            case "tmi-lock-5": return '\xE0CE';
            case "tmi-lock-6": return '\xE0CF';
            case "tmi-lock-7": return '\xE0D0';
            case "tmi-lock-8": return '\xE0D1';
            case "tmi-lock-9": return '\xE0D2';
            case "tmi-lock-0": return '\xE0D3';
            case "tmi-diamond": return '\xE0D4';
            case "tmi-screen-lock": return '\xE0D5';
            case "tmi-triangle-filled-down": return '\xE0D6';
            case "tmi-triangle-filled-left": return '\xE0D7';
            case "tmi-triangle-filled-right": return '\xE0D8';
            case "tmi-triangle-filled-up": return '\xE0D9';

            case "tmi-altavio-logo": return '\xE0DA';
            case "tmi-chose-direction": return '\xE0DB';
            case "tmi-csv": return '\xE0DC';
            case "tmi-endless": return '\xE0DD';
            case "tmi-gas": return '\xE0DE';
            case "tmi-question": return '\xE0DF';
            case "tmi-cello": return '\xE0E0';
            case "tmi-bike": return '\xE0E3';
            case "tmi-car": return '\xE0E4';
            case "tmi-location2": return '\xE0E1';
            case "tmi-production": return '\xE0E2';
            case "tmi-consumption": return '\xE0E5';
            case "tmi-leaf": return '\xE0E6';
            case "tmi-flower": return '\xE0E7';
            case "tmi-snow-1": return '\xE0E8';
            case "tmi-sunset": return '\xE0E9';
            case "tmi-sunrise": return '\xE0EA';

            // Fallback for names not in the table; no error is reported.
            default:
                return 'W';
        }
    }

    /// <summary>
    /// Draws only a symbol image from the theme Symbols folder, centred on a transparent W by H
    /// canvas, with its alpha scaled by symbolOpaque; with no usable symbol the result is an empty
    /// transparent bitmap.
    /// </summary>
    private Bitmap CreateScrollButton()
    {
        bool pressed = false;
        if (!string.IsNullOrEmpty(Request.QueryString["Pressed"]))
        {
            pressed = int.Parse(Request.QueryString["Pressed"]) == 1;
        }
        Bitmap newBmp = new Bitmap(width, height);
        Graphics gp = Graphics.FromImage(newBmp);

        gp.Clear(Color.Transparent);


        // The symbol is resolved under /Visi2/Theme/Symbols and must stay within the application's
        // physical path; the symbol field is then overwritten with the mapped physical path.
        if (!string.IsNullOrEmpty(symbol) && Visi2Helper.IsPathWithin(Server.MapPath("/Visi2/Theme/Symbols/" + symbol), Request.PhysicalApplicationPath))
        {
            symbol = Server.MapPath("/Visi2/Theme/Symbols/" + symbol);
            try
            {
                var symbolPic = new Bitmap(symbol);
                // Pressing doubles the alpha factor: SymbolOpaque 40 gives 102, pressed 204, a
                // factor of 0.8; above 127 the doubled value pushes the factor past 1.
                if (pressed) symbolOpaque *= 2;

                // Identity on RGB; the alpha diagonal scales each pixel's alpha by symbolOpaque /
                // 255.
                var filter = new float[][]
                {
                    new float[] {DefaultSymbolAlpha,0,0,0,0},
                    new float[] {0,DefaultSymbolAlpha,0,0,0},
                    new float[] {0,0,DefaultSymbolAlpha,0,0},
                    new float[] {0,0,0,(float)symbolOpaque / 255,0},
                    new float[] {0,0,0,0,1}
                };
                ColorMatrix newColorMatrix = new ColorMatrix(filter);
                ImageAttributes ia = new ImageAttributes();
                ia.SetColorMatrix(newColorMatrix);

                gp.DrawImage(symbolPic, new Rectangle((width - symbolPic.Width) / 2, (height - symbolPic.Height) / 2, symbolPic.Width, symbolPic.Height),
                    0, 0, symbolPic.Width, symbolPic.Height, GraphicsUnit.Pixel, ia);

                symbolPic.Dispose();
            }
            catch { }
        }

        return newBmp;
    }

    /// <summary>
    /// Draws a rounded label with 10x10 corner ellipses filled with color and, if Text is set, the
    /// text centred vertically in a box inset 5 pixels from the left and right edges.
    /// </summary>
    private Bitmap CreateLabel()
    {
        Bitmap newBmp = new Bitmap(width, height);
        Graphics gp = Graphics.FromImage(newBmp);

        gp.Clear(Color.Transparent);
        gp.SmoothingMode = SmoothingMode.AntiAlias;
        gp.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;

        Rectangle rect = new Rectangle(0, 0, width, height);
        GraphicsPath path = CreateGraphicsPath(rect, false, new Size(10, 10));

        LinearGradientBrush brush = new LinearGradientBrush(rect,
            color,
            color,
            LinearGradientMode.Vertical);

        gp.FillPath(brush, path);

        if (!string.IsNullOrEmpty(text))
        {
            // Applied to text as MkPic left it, so a label's text passes through these two helpers
            // twice.
            if (!string.IsNullOrWhiteSpace(text))
            {
                text = Visi2Helper.UrlDecode(text);
                text = Visi2Helper.ConvertReplaceCharToCRLF(text);
            }

            Color textColor = Color.White;
            if (!string.IsNullOrEmpty(Request.QueryString["TextColor"]))
            {
                textColor = CreateColorFromParam(Request.QueryString["TextColor"], 255);
            }
            var textSize = (int)(height * 0.35);
            if (!string.IsNullOrEmpty(Request.QueryString["TextSize"]))
            {
                textSize = int.Parse(Request.QueryString["TextSize"]);
            }
            Brush b = new SolidBrush(textColor);
            StringFormat drawFormat = new StringFormat();
            drawFormat.Alignment = StringAlignment.Center;
            // Label alignment comes from TextAlignment, not the TextAlign read by buttons: 1 is
            // left, 2 is right, anything else centred.
            var textAlignment = Request.QueryString["TextAlignment"];
            if (!string.IsNullOrEmpty(textAlignment))
            {
                if (textAlignment.Trim().ToLower() == "1")
                    drawFormat.Alignment = StringAlignment.Near;
                else
                if (textAlignment.Trim().ToLower() == "2")
                    drawFormat.Alignment = StringAlignment.Far;
            }

            drawFormat.LineAlignment = StringAlignment.Center;
            var textFamilyName = Request.QueryString["TextFont"];
            var font = GetFont(textSize, FontStyle.Regular, textFamilyName);
            lock (_fontLock)
            {
                // The 5-pixel inset on both sides gives the text box a width of W - 10.
                gp.DrawString(text, font, b, new Rectangle(5, 0, width - 10, height), drawFormat);
            }
        }


        return newBmp;
    }

    /// <summary>
    /// Keeps the hue and value of the given color and replaces its saturation with actualVal /
    /// (maxVal - minVal); with minVal 0 and maxVal 100, actualVal 25 gives saturation 0.25.
    /// </summary>
    private Color CalculateSaturationColor(Color color, float minVal, float maxVal, float actualVal)
    {
        double colorH, colorS, colorV;
        ColorCalculations.ColorToHSV(color, out colorH, out colorS, out colorV);

        colorS = actualVal / (maxVal - minVal);
        return ColorCalculations.ColorFromHSV(colorH, colorS, colorV);
    }

    /// <summary>
    /// Fully saturated, full-value color whose hue is actualVal / (maxVal - minVal) * 360; with
    /// range 0–200, actualVal 50 gives hue 90.
    /// </summary>
    private Color CalculateHueColor(float minVal, float maxVal, float actualVal)
    {
        double colorH = actualVal / (maxVal - minVal) * 360;
        return ColorCalculations.ColorFromHSV(colorH, 1, 1);
    }

    /// <summary>
    /// Hue slider: CreateSlider with every bar recolored by the hue of its position.
    /// </summary>
    private Bitmap CreateColorHueSlider()
    {
        return CreateSlider(true);
    }

    /// <summary>
    /// Saturation slider: every bar shows ProgressColor at the saturation of its position.
    /// </summary>
    private Bitmap CreateColorSaturationSlider()
    {
        return CreateSlider(false, true);
    }

    /// <summary>
    /// Draws a track of 4-pixel bars every 5 pixels over a dark gray background; bars up to the
    /// current value use ProgressColor, the rest colorDarker30, unless hue or saturation mode
    /// colors every bar by position. MinVal, MaxVal, ActVal and StepVal must all be present, since
    /// float.Parse throws on a missing value and parses with the server's current culture.
    /// </summary>
    private Bitmap CreateSlider(bool isHue = false, bool isSaturation = false)
    {
        Color progressColor = CreateColorFromParam(Request.QueryString["ProgressColor"], opaque);
        float minVal = float.Parse(Request.QueryString["MinVal"]);
        float maxVal = float.Parse(Request.QueryString["MaxVal"]);
        float actVal = float.Parse(Request.QueryString["ActVal"]);
        float stepVal = float.Parse(Request.QueryString["StepVal"]);

        // The canvas stays W by H; vertical alignments only rotate the drawing.
        Bitmap newBmp = new Bitmap(width, height);
        Graphics gy = Graphics.FromImage(newBmp);
        Rectangle rectangle = new Rectangle(0, 0, width, height);
        // With the translation applied before the rotation, a point (x, y) is drawn at (y, H - 1 -
        // x), so bar position 0 lands on the bottom row and the track runs upward.
        if (alignment == "topdown" || alignment == "bottomup")
        {
            gy.RotateTransform(-90);
            gy.TranslateTransform(-height + 1, 0);
        }

        gy.Clear(Color.Transparent);
        gy.SmoothingMode = SmoothingMode.AntiAlias;
        gy.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;

        // The background starts one pixel left of the origin and is one pixel wider, so it still
        // reaches x = W - 1.
        rectangle.X = -1;
        rectangle.Width++;

        Brush brush = new SolidBrush(Color.FromArgb(255, 40, 40, 40));
        gy.FillRectangle(brush, rectangle);

        // Bar positions run from 0 to W - 2 in steps of 5 and each bar is 4 pixels wide, leaving
        // 1-pixel gaps; the value at position i is minVal + i / steps * (maxVal - minVal),
        // reversed for topdown.
        float steps = width - 2;
        for (var i = 0; i <= steps; i += 5)
        {
            // This local hides the color field; the base color reaches the bars only through
            // colorDarker30.
            Color color;
            var actualVal = minVal + i / steps * (maxVal - minVal);
            if (alignment == "topdown")
                actualVal = minVal + (1 - i / steps) * (maxVal - minVal);

            // && binds tighter than ||: a positive StepVal fills bars whose value is at most
            // ActVal, zero or negative fills those at least ActVal, and ActVal equal to MinVal
            // fills none. Example: W 102, range 0–100, ActVal 40, StepVal 1 fills the bars at 0,
            // 5, …, 40, nine in all.
            if (stepVal > 0 && actVal != minVal && actualVal <= actVal || stepVal <= 0 && actVal != minVal && actualVal >= actVal)
            {
                color = progressColor;
            }
            else
            {
                color = colorDarker30;
            }
            if (isSaturation || isHue)
            {
                color = isSaturation ? CalculateSaturationColor(progressColor, minVal, maxVal, actualVal) : CalculateHueColor(minVal, maxVal, actualVal);
            }

            // Bar height is H, the full canvas height before any rotation.
            Rectangle rect = new Rectangle(i, 0, 4, height);
            LinearGradientBrush brush2 = new LinearGradientBrush(rect,
                color,
                color,
                LinearGradientMode.Vertical);

            gy.FillRectangle(brush2, rect);
        }

        return newBmp;
    }

    /// <summary>
    /// Draws the slider handle: a square of side H, or H/2 wide for ButtonType empty, with its two
    /// left or two right corners rounded to a 5-pixel radius and a fill chosen like CreateButton's.
    /// Vertical alignments swap W and H first and then rotate the drawing; the width and height
    /// fields stay changed after the call.
    /// </summary>
    private Bitmap CreateSliderButton()
    {
        string buttonType = Request.QueryString["ButtonType"];
        string orientation = Request.QueryString["Orientation"];
        bool pressed = false;
        if (!string.IsNullOrEmpty(Request.QueryString["Pressed"]))
        {
            pressed = int.Parse(Request.QueryString["Pressed"]) == 1;
        }
        bool fullButton = buttonType != "empty";


        // Example: W 40, H 200 with bottomup becomes width 200, height 40, so a full handle is 40
        // by 40 and an empty one 20 by 40 before rotation.
        if (alignment == "topdown" || alignment == "bottomup")
        {
            var temp = width;
            width = height;
            height = temp;
        }
        if (!fullButton)
        {
            width = height / 2;
        }
        else
        {
            width = height;
        }

        // For vertical alignments this bitmap and its Graphics are replaced below by a canvas with
        // the sides swapped.
        Bitmap newBmp = new Bitmap(width, height);
        Graphics gp = Graphics.FromImage(newBmp);
        Rectangle rect = new Rectangle(0, 0, width, height);
        if (alignment == "topdown" || alignment == "bottomup")
        {
            // Swapped canvas: the empty handle from the example becomes a bitmap 40 wide and 20
            // tall, and the rotation maps the drawn 20 by 40 shape onto it.
            newBmp = new Bitmap(height, width);
            gp = Graphics.FromImage(newBmp);
            gp.RotateTransform(-90);
            gp.TranslateTransform((-width) + 1, 0);
        }
        gp.Clear(Color.Transparent);
        gp.SmoothingMode = SmoothingMode.AntiAlias;
        gp.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;

        GraphicsPath path = new GraphicsPath();
        // Orientation is compared exactly; left and bottom put the arcs in the top-left and
        // bottom-left 10x10 cells, every other value mirrors them to the right side.
        if (orientation == "left" || orientation == "bottom")
        {
            path.AddArc(0, height - 10, 10, 10, 90, 90);
            path.AddLine(0, height - 5, 0, 5);
            path.AddArc(0, 0, 10, 10, 180, 90);
            path.AddLine(5, 0, width, 0);
            path.AddLine(width, 0, width, height);
            path.AddLine(width, height, 5, height);
        }
        else
        {
            path.AddArc(width - 10 - 1, 0, 10, 10, 270, 90);
            path.AddLine(width, 5, width, height - 5);
            path.AddArc(width - 10 - 1, height - 10, 10, 10, 0, 90);
            path.AddLine(width - 5, height, 0, height);
            path.AddLine(0, height, 0, 0);
            path.AddLine(0, 0, width - 5, 0);
        }
        // CloseFigure joins the last point back to the start of the first arc.
        path.CloseFigure();

        LinearGradientBrush brush;
        if (pressed)
        {
            Color c = GetColorLighter(color, 1.3f);
            if (!string.IsNullOrEmpty(Request.QueryString["PressColor"]))
            {
                c = CreateColorFromParam(Request.QueryString["PressColor"], opaque);
            }
            Color c2 = Color.FromArgb(opaque, (int)(c.R * 0.7), (int)(c.G * 0.7), (int)(c.B * 0.7));
            // Same solid fill as in CreateButton, sized by rect, which holds the unrotated width
            // and height.
            brush = new LinearGradientBrush(rect, c, c, LinearGradientMode.Vertical);
        }
        else
        {
            brush = new LinearGradientBrush(rect, color, color, LinearGradientMode.Vertical);
        }

        gp.FillPath(brush, path);

        return newBmp;
    }

    /// <summary>
    /// Fills a W by H rounded rectangle with a 5-pixel corner radius in the base color on a
    /// transparent canvas, with no text or symbol.
    /// </summary>
    private Bitmap CreateMediaEntry()
    {
        Bitmap newBmp = new Bitmap(width, height);
        Graphics gp = Graphics.FromImage(newBmp);

        gp.Clear(Color.Transparent);
        gp.SmoothingMode = SmoothingMode.AntiAlias;
        gp.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;

        Rectangle rect = new Rectangle(0, 0, width, height);
        GraphicsPath path = CreateGraphicsPath(rect, false);
        Brush brush = new SolidBrush(color);
        gp.FillPath(brush, path);

        return newBmp;
    }

    /// <summary>
    /// Parses a hex color without # or a name known to ConvertColor and gives it the requested
    /// alpha. An empty value or any parse error yields white with alpha 255, not the requested
    /// alpha. Example: FF8000 with opaque 128 gives ARGB (128, 255, 128, 0).
    /// </summary>
    private static Color CreateColorFromParam(string color, int opaque)
    {
        Color c = Color.White;
        try
        {
            // ConvertColor runs only for non-empty input, so its default 4F5D65 never applies
            // here.
            if (!string.IsNullOrEmpty(color))
            {
                color = ConvertColor(color);
                c = Color.FromArgb(opaque, ColorTranslator.FromHtml("#" + color));
            }
        }
        catch { }
        return c;
    }

    /// <summary>
    /// Inverts each RGB channel and forces alpha 255: (30, 200, 255) becomes (225, 55, 0).
    /// </summary>
    private Color GetColorInvert(Color c)
    {
        Color c2 = c;
        int r = 255 - c2.R;
        int g = 255 - c2.G;
        int b = 255 - c2.B;

        c2 = Color.FromArgb(255, r, g, b);
        return c2;
    }

    /// <summary>
    /// Scales each channel by f, truncating, and forces alpha 255; a result of pure black is
    /// replaced by gray (100, 100, 100). With f 0.5, (10, 40, 200) becomes (5, 20, 100).
    /// </summary>
    private Color GetColorDarker(Color c, float f)
    {
        Color c2 = c;
        int r = (int)(c2.R * f);
        int g = (int)(c2.G * f);
        int b = (int)(c2.B * f);

        if (r == 0 && g == 0 && b == 0)
        {
            r = 100;
            g = 100;
            b = 100;
        }
        c2 = Color.FromArgb(255, r, g, b);
        return c2;
    }

    /// <summary>
    /// Scales each channel by f, clamps at 255 and lifts any channel that ends at 0 to 50, keeping
    /// the input alpha. With f 1.3, (0, 100, 200) becomes (50, 130, 255).
    /// </summary>
    private Color GetColorLighter(Color c, float f)
    {
        int alpha = c.A;
        Color c2 = c;
        int r = (int)(c2.R * f);
        int g = (int)(c2.G * f);
        int b = (int)(c2.B * f);

        if (r > 255)
            r = 255;
        if (g > 255)
            g = 255;
        if (b > 255)
            b = 255;

        if (r == 0)
            r = 50;
        if (g == 0)
            g = 50;
        if (b == 0)
            b = 50;
        c2 = Color.FromArgb(alpha, r, g, b);
        return c2;
    }

    /// <summary>
    /// Rounded rectangle with the default 10x10 corner ellipses.
    /// </summary>
    private static GraphicsPath CreateGraphicsPath(Rectangle rectangle,
       bool doubleBottomCorner)
    {
        return CreateGraphicsPath(rectangle, doubleBottomCorner, new Size(10, 10));
    }

    /// <summary>
    /// Builds a closed path from four corner arcs clockwise from the top left; GraphicsPath joins
    /// consecutive arcs with straight edges and CloseAllFigures closes the left side. Each arc is a
    /// quarter of an ellipse fitted in a cornerSize box, so 10x10 gives a 5-pixel radius; with
    /// doubleBottomCorner the bottom boxes are twice as large.
    /// </summary>
    private static GraphicsPath CreateGraphicsPath(Rectangle rectangle,
        bool doubleBottomCorner, Size cornerSize)
    {
        var width = rectangle.Width;
        var height = rectangle.Height;
        var x = rectangle.X;
        var y = rectangle.Y;
        // leftX is the left edge of the right-hand corner boxes and bottomY the top edge of the
        // bottom ones: a 100x40 rectangle at 0,0 with 10x10 corners gives 90 and 30.
        var leftX = x + width - cornerSize.Width;
        var bottomY = y + height - cornerSize.Height;

        // Dimensions for the corner(s).
        Rectangle leftArc = new Rectangle(x, y, cornerSize.Width, cornerSize.Height);
        Rectangle rightArc = new Rectangle(leftX, y, cornerSize.Width, cornerSize.Height);
        Rectangle bottomLeftArc = new Rectangle(x, bottomY, cornerSize.Width, cornerSize.Height);
        Rectangle bottomRightArc = new Rectangle(leftX, bottomY, cornerSize.Width, cornerSize.Height);

        // Bottom corners are doubled?
        if (doubleBottomCorner)
        {
            // Only the bottom boxes are rebuilt with these new offsets; the top-right box keeps
            // the one computed above.
            leftX = x + width - 2 * cornerSize.Width;
            bottomY = y + height - 2 * cornerSize.Height;

            bottomLeftArc = new Rectangle(x, bottomY, 2 * cornerSize.Width, 2 * cornerSize.Height);
            bottomRightArc = new Rectangle(leftX, bottomY, 2 * cornerSize.Width, 2 * cornerSize.Height);
        }

        // Construct the rounded path.
        GraphicsPath path = new GraphicsPath();
        path.AddArc(leftArc, 180, 90); // top left arc
        path.AddArc(rightArc, 270, 90); // top right arc
        path.AddArc(bottomRightArc, 360, 90); // bottom right arc
        path.AddArc(bottomLeftArc, 90, 90); // bottom left arc

        path.CloseAllFigures();
        return path;
    }

    /// <summary>
    ///     gibt den vollen Pfad des angegebenen Symbols zurück
    ///     falls die Datei nicht gefunden wird, wird null zurückgegeben
    /// </summary>
    /// <returns></returns>
    private string GetSymbolFullPath()
    {
        // Decoded form used for the third candidate, an absolute file path that must lie under the
        // Icons folder of the house base path; the first two candidates use the raw symbol.
        var fileName = Visi2Helper.UrlDecode(symbol);

        // es könnte ein Url-Encodierter Symbolpfad 
        // übertragen worden sein.
        try
        {
            if (string.IsNullOrEmpty(symbol))
                return null;
            if (symbol.StartsWith(TrueMinimalisticIconsPrefix))
                return null;

            // First candidate: symbol as a virtual path of this site; second: a file name under
            // /Visi2/Theme/Symbols. Each must exist and map inside the application's physical
            // directory.
            if (System.IO.File.Exists(Server.MapPath(symbol)) && Visi2Helper.IsPathWithin(Server.MapPath(symbol), Request.PhysicalApplicationPath))
                return Server.MapPath(symbol);
            if (System.IO.File.Exists(Server.MapPath("/Visi2/Theme/Symbols/" + symbol)) && Visi2Helper.IsPathWithin(Server.MapPath("/Visi2/Theme/Symbols/" + symbol), Request.PhysicalApplicationPath))
                return Server.MapPath("/Visi2/Theme/Symbols/" + symbol);
            if (System.IO.File.Exists(fileName) && Visi2Helper.IsPathWithin(fileName, System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Icons")))
                return fileName;

            return null;
        }
        catch (Exception)
        {
            // If any mapping or check above throws, only the decoded absolute path is tried.
            if (System.IO.File.Exists(fileName) && Visi2Helper.IsPathWithin(fileName, System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Icons")))
                return fileName;
        }
        return null;
    }

    /// <summary>
    /// Linear search of the installed GDI+ encoders by MIME type; null when none matches.
    /// </summary>
    private static ImageCodecInfo GetEncoderInfo(String mimeType)
    {
        int j;
        ImageCodecInfo[] encoders;
        encoders = ImageCodecInfo.GetImageEncoders();
        for (j = 0; j < encoders.Length; ++j)
        {
            if (encoders[j].MimeType == mimeType)
                return encoders[j];
        }
        return null;
    }

    /// <summary>
    /// Returns a pixel-sized font, preferring the shared private collection and falling back to a
    /// Font built by family name. Only when no family name is passed do the theme files apply:
    /// DefaultFontFamily.txt supplies the family, else robotoregular, and DefaultFontStyle.txt may
    /// replace the requested style.
    /// </summary>
    private Font GetFont(float fontSize, FontStyle fontStyle, string familyName = null)
    {
        if (string.IsNullOrEmpty(familyName))
        {
            //Wenn kein Schriftname übergeben wurde, gelten die Vorgaben aus dem Ordner "Theme"
            var familyFilePathName = Server.MapPath("~/Theme/DefaultFontFamily.txt");
            if (System.IO.File.Exists(familyFilePathName))
            {
                familyName = System.IO.File.ReadAllText(familyFilePathName);
            }
            else
            {
                familyName = "robotoregular";
            }

            var styleFilePathName = Server.MapPath("~/Theme/DefaultFontStyle.txt");
            if (System.IO.File.Exists(styleFilePathName))
            {
                // The whole file content, lowercased, must equal bold, italic or regular exactly;
                // anything else keeps the style passed in.
                var defFontsStyle = System.IO.File.ReadAllText(styleFilePathName);
                if (defFontsStyle.ToLower().Equals("bold"))
                {
                    fontStyle = FontStyle.Bold;
                }
                if (defFontsStyle.ToLower().Equals("italic"))
                {
                    fontStyle = FontStyle.Italic;
                }
                if (defFontsStyle.ToLower().Equals("regular"))
                {
                    fontStyle = FontStyle.Regular;
                }
            }
        }
        // When the collection has no match, the fallback receives familyName as held here, not the
        // name GetFontFamily mapped its own copy to.
        var fontFamily = GetFontFamily(familyName);
        if (fontFamily != null)
            return new Font(fontFamily, fontSize, fontStyle, GraphicsUnit.Pixel);

        return new Font(familyName, fontSize, fontStyle, GraphicsUnit.Pixel);
    }

    /// <summary>
    /// Maps short font keys to family names by case-insensitive prefix, so robotolight becomes
    /// Roboto Light, then looks that name up in the private collection, creating and filling it on
    /// first call. Returns null when no family matches.
    /// </summary>
    private FontFamily GetFontFamily(string familyName)
    {
        if (familyName.ToLower().StartsWith("robotoregular"))
            familyName = "Roboto";
        else
        if (familyName.ToLower().StartsWith("robotolight"))
            familyName = "Roboto Light";
        else
        if (familyName.ToLower().StartsWith("robotomedium"))
            familyName = "Roboto Medium";
        else
        if (familyName.ToLower().StartsWith("robotothin"))
            familyName = "Roboto Thin";
        else
        if (familyName.ToLower().StartsWith("nettoregular"))
            familyName = "Netto";


        // The null check and the filling happen under one lock, so only one request builds the
        // collection; later calls only search it.
        lock (_fontLock)
        {
            if (_privateFontCollection == null)
            {
                _privateFontCollection = new PrivateFontCollection();

                _privateFontCollection.AddFontFile(Server.MapPath("~/css/fonts/roboto-light-webfont.ttf"));
                _privateFontCollection.AddFontFile(Server.MapPath("~/css/fonts/roboto-medium-webfont.ttf"));
                _privateFontCollection.AddFontFile(Server.MapPath("~/css/fonts/roboto-regular-webfont.ttf"));
                _privateFontCollection.AddFontFile(Server.MapPath("~/css/fonts/roboto-thin-webfont.ttf"));

                _privateFontCollection.AddFontFile(Server.MapPath("~/css/fonts/true-minimalistic-icons.ttf"));
                // The Netto font file is optional; the other files are added unconditionally.
                if (System.IO.File.Exists(Server.MapPath("~/css/fonts/ufonts.com_netto-webfont.ttf")))
                {
                    _privateFontCollection.AddFontFile(Server.MapPath("~/css/fonts/ufonts.com_netto-webfont.ttf"));
                }
            }

            // Matches the family's Name with a current-culture case-insensitive comparison; the
            // first match wins.
            return _privateFontCollection.Families.FirstOrDefault(fontFamily => fontFamily.Name.Equals(familyName,
                  StringComparison.CurrentCultureIgnoreCase));
        }
    }

    /// <summary>
    /// Translates blue, red, darkred or reddark, green and darkgreen or greendark, in any case, to
    /// hex strings from GlobalParameters; any other non-empty value is returned unchanged, and null
    /// or empty gives defaultColor.
    /// </summary>
    private static string ConvertColor(string c, string defaultColor = "4F5D65")
    {
        if (string.IsNullOrEmpty(c))
            return defaultColor;

        switch (c.ToLower())
        {
            case "blue":
                return GlobalParameters.DefaultBlueColorAsHex;
            case "red":
                return GlobalParameters.DefaultRedColorAsHex;
            case "darkred":
            case "reddark":
                return GlobalParameters.DefaultRedDarkColorAsHex;
            case "green":
                return GlobalParameters.DefaultGreenColorAsHex;
            case "darkgreen":
            case "greendark":
                return GlobalParameters.DefaultGreenDarkColorAsHex;
            default:
                return c;
        }
    }

}
