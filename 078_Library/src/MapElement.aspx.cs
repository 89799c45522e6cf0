/*
 * Serves a PNG map symbol for one device, built entirely from query-string values. Page_Load sets
 * public caching for 24 hours and writes out the stream that MkPic builds. MkPic picks a drawing
 * method by the normalised "type" value, or loads a named picture, and then draws overlays in a
 * fixed order: CPPS marking, lock backdrop, disabled cross and emergency-off label. Most drawing
 * methods read their own parameters through ReadRequest and load a base icon from the theme's map
 * symbol folder, falling back to a fixed file when the named one is missing. They compose that
 * icon onto a transparent bitmap with a translucent circle, a fill and a gloss from CreateShine.
 * An exception while the picture is built or overlaid produces a small image carrying the message
 * instead of an HTTP error.
 */
using System;
using System.Drawing.Drawing2D;
using System.Drawing;
using System.IO;
using System.Text;
using System.Web;
using System.Web.UI.WebControls;
using altaVio.Graphics;
using Color = System.Drawing.Color;

public partial class _Library_MapElement : System.Web.UI.Page {
    /// <summary>
    /// The whole image is built in memory first and then copied to the response. Responses may be
    /// cached publicly for 24 hours, so an identical query string can be answered from a cache
    /// without reaching this code.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e) {
        Response.ContentType = "image/png";
        Response.Cache.SetExpires(DateTime.Now.AddHours(24));
        Response.Cache.SetCacheability(HttpCacheability.Public);
        Response.Cache.SetValidUntilExpires(false);
        MkPic().WriteTo(Response.OutputStream);
    }

    /// <summary>
    /// Returns a MemoryStream whose position is left at its end after Save. This does no harm
    /// because MemoryStream.WriteTo copies the whole buffer regardless of position. Failure cases
    /// return an image stream too, so the caller always gets PNG data to send.
    /// </summary>
    protected MemoryStream MkPic() {
        MemoryStream returnImg = new MemoryStream();
        // At least one of "type" or "picture" must be present. Otherwise a 150x32 hint image is
        // returned before any drawing method runs.
        if (string.IsNullOrEmpty(Request.QueryString["type"]) && string.IsNullOrEmpty(Request.QueryString["picture"]))
        {
            Bitmap notFound = CreateNotFoundPicture("set either type or picture", 150, 32);
            notFound.Save(returnImg, System.Drawing.Imaging.ImageFormat.Png);
            notFound.Dispose();
            return returnImg;
        }
        Bitmap pic;
        try {
            string type = string.Empty;
            // Trimming and lowercasing let "Dimmer " match "dimmer". A missing type stays empty
            // and goes to the default branch. DrawLockSmartIcon later switches on this same
            // normalised string.
            if (!string.IsNullOrEmpty(Request.QueryString["type"])) { type = Request.QueryString["type"].Trim().ToLower(); }
            switch (type) {
                case "relais":
                // Relays and dimmers share one drawing: a pie filled in proportion to the 0..255
                // value.
                case "dimmer": pic = CreateDimmerRelais(); break;
                case "shutter": pic = CreateShutter(); break;
                case "camera": pic = CreateCamera(); break;
                case "whiteware": pic = CreateWhiteware(); break;
                case "meteo": pic = CreateMeteo(); break;
                case "director": pic = CreateDirector(); break;
                case "indicator": pic = CreateIndicator(); break;
                case "alarm": pic = CreateAlarm(); break;
                case "detector": pic = CreateDetector(); break;
                case "rcusender":
                // The raw type is passed on so CreateRCU can choose a different default icon for
                // "rcusender".
                case "rcu": pic = CreateRCU(type); break;
                case "switch": pic = CreateSwitch(); break;
                case "reader": pic = CreateReader(); break;
                case "mediatube": pic = CreateAudio(); break;
                case "mediaconsumer": pic = CreateVideo(); break;
                case "iadisplay": pic = CreateIADisplay(); break;
                case "cello": pic = CreatePicture("cello.png"); break;
                // Every unrecognised type, including an empty one, is treated as a file picture
                // named by "picture". A missing file returns a not-found image rather than
                // throwing.
                default: pic = CreatePicture(ReadRequest("picture")); break;
            }
            // Overlays paint over one another in call order. The lock backdrop, with 192 alpha,
            // therefore covers the CPPS marks and the icon, while the disabled cross and
            // emergency-off label are drawn on top of the backdrop.
            CPPS(pic);

            // Ikone ueberzeichnen
            if (!string.IsNullOrEmpty(Request.QueryString["LockSmartIcon"])) {
                // bool.Parse accepts only "true" or "false" (case-insensitive). Any other value
                // throws a FormatException, which the catch below turns into the error image.
                DrawLockSmartIcon(pic, type, bool.Parse(Request.QueryString["LockSmartIcon"]));
            }
            if (!string.IsNullOrEmpty(Request.QueryString["Disabled"])) {
                DrawDisabled(pic, bool.Parse(Request.QueryString["Disabled"]));
            }
            if (!string.IsNullOrEmpty(Request.QueryString["EmgOff"])) {
                DrawEmgOff(pic, bool.Parse(Request.QueryString["EmgOff"]));
            }
        } catch (Exception ex) {
            // The message is drawn onto a fixed 150x32 bitmap, so any text beyond that area is
            // clipped. The "\n" starts the message on a second line.
            Bitmap notFound = CreateNotFoundPicture("Exception while creating bitmap: \n" + ex.Message, 150, 32);
            notFound.Save(returnImg, System.Drawing.Imaging.ImageFormat.Png);
            notFound.Dispose();
            return returnImg;
        }

        // Encoding runs outside the try block, after all overlays are drawn. The bitmap is
        // disposed only once it has been written into returnImg.
        System.Drawing.Imaging.EncoderParameters lvEncodeParams = new System.Drawing.Imaging.EncoderParameters(1);
        lvEncodeParams.Param[0] = new System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (byte)100);
        System.Drawing.Imaging.ImageCodecInfo LvPngCodecInfo = GetEncoderInfo("image/png");
        pic.Save(returnImg, LvPngCodecInfo, lvEncodeParams);
        pic.Dispose();
        return returnImg;
    }

    /// <summary>
    /// Stamps the current seconds and milliseconds, e.g. "7.042" at 7 s 42 ms past the minute. It
    /// is drawn in white over a translucent black strip along the bottom 8 pixels of the picture.
    /// </summary>
    private static void PrintLoadingTime(Bitmap pic) {
        string timestamp = DateTime.Now.Second + "." + DateTime.Now.Millisecond.ToString("000");
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(pic);
        gr.FillRectangle(new SolidBrush(Color.FromArgb(100, Color.Black)), 0, pic.Height - 8, pic.Width, pic.Height);
        gr.DrawString(timestamp, new Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Pixel), new SolidBrush(Color.White), 0, pic.Height -9);
    }

    /// <summary>
    /// Draws a red 2-pixel X across the bottom-right 6x6 pixels. For a 32x32 picture, both strokes
    /// run between x and y coordinates 25 and 31.
    /// </summary>
    private static void DrawDisabled(Bitmap pic, bool disabled) {
        if (!disabled) { return; }
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(pic);
        gr.DrawLine(new Pen(Color.Red, 2f), pic.Width - 7, pic.Height - 7, pic.Width - 1, pic.Height - 1);
        gr.DrawLine(new Pen(Color.Red, 2f), pic.Width - 1, pic.Height - 7, pic.Width - 7, pic.Height - 1);
    }

    /// <summary>
    /// Centres the two-line text "Not"/"Aus" in red on a translucent black box.
    /// </summary>
    private static void DrawEmgOff(Bitmap pic, bool emgOff) {
        if (!emgOff) { return; }
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(pic);
        Font font = new Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Pixel);
        SizeF textSize = gr.MeasureString("Not" + "\n" + "Aus", font);

        // The cast binds before the division, so the fraction is cut first. For example, 32 - 20.5
        // = 11.5 becomes 11, and 11 / 2 gives x = 5. A negative offset, when the text is larger
        // than the picture, is clamped to 0.
        int x = (int)(pic.Width - textSize.Width) / 2; if (x < 0) { x = 0; }
        int y = (int)(pic.Height - textSize.Height) / 2; if (y < 0) { y = 0; }
        // The box is 100 pixels wider than the text, so in practice it runs to the right edge of
        // the picture and is clipped there.
        gr.FillRectangle(new SolidBrush(Color.FromArgb(150, Color.Black)), x, y, textSize.Width + 100, textSize.Height);
        gr.DrawString("Not" + "\n" + "Aus", font, new SolidBrush(Color.Red), x, y);
    }

    /// <summary>
    /// Darkens the whole picture when "LockSmartIcon" is true. The case labels are the types drawn
    /// as round icons, which get an ellipse. Every other type gets a rectangle, including shutter,
    /// meteo, director, switch, cello and file pictures. Both shapes start at -1 and are one pixel
    /// larger, so they reach past every edge.
    /// </summary>
    private void DrawLockSmartIcon(Bitmap pic, string type, bool isLocked) {
        if (!isLocked) { return; }
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(pic);
        gr.SmoothingMode = SmoothingMode.AntiAlias;

        // Schwarzen, transparenten Kreis hinter das Icon
        switch (type) {
            case "relais":
            case "dimmer":
            case "camera":
            case "whiteware":
            case "indicator":
            case "alarm":
            case "detector":
            case "rcusender":
            case "rcu":
            case "reader":
            case "mediatube":
            case "mediaconsumer":
            case "iadisplay":
                gr.FillEllipse(new SolidBrush (Color.FromArgb(192, Color.Black)), -1, -1, pic.Width + 1, pic.Height + 1);
                break;
            default:
                gr.FillRectangle(new SolidBrush(Color.FromArgb(192, Color.Black)), -1, -1, pic.Width + 1, pic.Height + 1);
                break;
        }
    }

    /// <summary>
    /// Marking happens only when a non-empty "CPPS" parameter is present and
    /// CloudDataStoreHelper.IsCloud is false. In the cloud case the picture is left untouched.
    /// </summary>
    private void CPPS(Bitmap pic) {
        if (!string.IsNullOrEmpty(Request.QueryString["CPPS"]) && !CloudDataStoreHelper.IsCloud) {
            // not licensed
            System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(pic);
            // The two 1-pixel red lines run corner to corner. The text sits in the bottom 9 pixels
            // at the left edge.
            gr.DrawLine(new Pen(Color.Red, 1f), 0, 0, pic.Width, pic.Height);
            gr.DrawLine(new Pen(Color.Red, 1f), pic.Width, 0, 0, pic.Height);
            gr.DrawString("unlizenziert", new Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Pixel), new SolidBrush(Color.Red), 1, pic.Height - 9);
        }
    }

    /// <summary>
    /// Maps a 0..255 "value" to a pie fraction. For example, 128 gives 128 / 255 ≈ 0.502, which is
    /// a pie of about 181 degrees. If the value fails to parse, TryParse leaves 0 and no pie is
    /// drawn.
    /// </summary>
    private Bitmap CreateDimmerRelais() {
        string smartIcon = ReadRequest("smarticon", "light");
        float actVal;
        float.TryParse(ReadRequest("value", "0"), out actVal);
        Color color = Color.Empty;
        // A hex "color" sets the pie colour and switches light, spotdown and spotup to their "2"
        // icon variants. Without a colour, Color.Empty makes CreateSmartIconCircle choose the
        // colour from the icon type.
        if (!string.IsNullOrEmpty(ReadRequest("color")))
        {
            color = ColorCalculations.ConvertRGBHexStringToColor(ReadRequest("color"));
            if (smartIcon == "light") { smartIcon = "light2"; }
            else if (smartIcon == "spotdown") { smartIcon = "spotdown2"; }
            if (smartIcon == "spotup") { smartIcon = "spotup2"; }
        }
        return CreateSmartIconCircle(smartIcon, actVal / 255.0f, color);
    }

    /// <summary>
    /// Draws a shutter icon over two overlays. The first is a faint white fill of the whole icon.
    /// The second is a blue band from the top whose depth follows the "height" value and whose
    /// opacity follows the "lampos" light value. The base icon is then drawn on top, followed by an
    /// optional lock and a gloss arc across the upper third.
    /// </summary>
    private Bitmap CreateShutter() {

        string smartIcon = ReadRequest("smarticon", "shutter");

        // IconFileName returns an empty name for unusable input. The path then becomes
        // "MapShutter"-less "Map.png", and MapShutter.png is used instead if that file does not
        // exist.
        String picPath = Server.MapPath("~/Theme/Symbols/Map/Map" + IconFileName(smartIcon) + ".png");
        if (!File.Exists(picPath)) {
            picPath = Server.MapPath("~/Theme/Symbols/Map/MapShutter.png");
        }
        Bitmap pic = new Bitmap(picPath);
        Bitmap ret = new Bitmap(pic.Width, pic.Height);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(ret);
        gr.SmoothingMode = SmoothingMode.AntiAlias;
        gr.FillRectangle(new SolidBrush(Color.FromArgb(50, 255, 255, 255)), 0, 0, pic.Width, pic.Height);
        // Lampenposition mit einbeziehen, wenn vorhanden
        float light;
        float.TryParse(ReadRequest("lampos", "0"), out light);
        // Behanghoehe
        float height;
        float.TryParse(ReadRequest("height", "0"), out height);
        // Opacity falls linearly with light. Light 0 gives alpha 160 and light 255 gives alpha 60.
        int alpha = (int)(((255 - light) / 255.0) * 100.0 + 60.0);       // Im Dunkeln eine etwas dunklere Ueberblendung, am Tag ganz transparent
        // 180 Grad?
        bool lampos180;
        if (bool.TryParse(ReadRequest("lampos180", "false"), out lampos180)) {
            if (lampos180) {
                float light2;
                // With lampos180, the light value becomes a triangle peaking at 128. Light 64
                // becomes 128, giving alpha 109. Light 200 becomes 255 - 144 = 111, giving alpha
                // 116. Light 128 becomes 255, giving alpha 60.
                if (light < 128) {
                    light2 = (float)(light * 2);
                } else {
                    light2 = (float)(255.0 - ((light - 128.0) * 2));
                }
                alpha = (int)(((255 - light2) / 255.0) * 100.0 + 60.0);       // Im Dunkeln eine etwas dunklere Ueberblendung, am Tag ganz transparent
            }
        }
        // The band's depth is (1 - height/255) of the icon. Height 0 covers the whole icon and 255
        // covers none. For example, height 64 on a 32-pixel icon gives about 24 pixels.
        gr.FillRectangle(new SolidBrush(Color.FromArgb(alpha, 100, 100, 255)), 0, 0, pic.Width, (1 - height / 255.0f) * pic.Height);
        gr.DrawImage(
            pic, 
            new Rectangle(0, 0, pic.Width, pic.Height),
            0, 0, pic.Width, pic.Height, GraphicsUnit.Pixel
        );
        bool locked;
        if (bool.TryParse(ReadRequest("locked", "false"), out locked))
        {
            if (locked) {
                try
                {
                    // The lock is drawn at a fixed 16x16 at (16,16), which is the bottom-right
                    // quarter of a 32-pixel icon. Any failure loading the lock file is swallowed
                    // and the lock is simply left out.
                    Bitmap pic2 = new Bitmap(Server.MapPath("~/Theme/Symbols/Lock16x16.png"));
                    System.Drawing.Imaging.ColorMatrix cm = new System.Drawing.Imaging.ColorMatrix(new float[][] {
                        new float[] {1, 0, 0, 0, 0},
                        new float[] {0, 1, 0, 0, 0},
                        new float[] {0, 0, 1, 0, 0},
                        new float[] {0, 0, 0, 0.8f, 0},
                        new float[] {0, 0, 0, 0, 1}});
                    System.Drawing.Imaging.ImageAttributes ia = new System.Drawing.Imaging.ImageAttributes();
                    ia.SetColorMatrix(cm);
                    gr.DrawImage(
                        pic2,
                        new Rectangle(16, 16, 16, 16),
                        0, 0, pic2.Width, pic2.Height, GraphicsUnit.Pixel
                    );
                } catch { }
            }
        }

        System.Drawing.Drawing2D.GraphicsPath gp = new System.Drawing.Drawing2D.GraphicsPath();
        // The ellipse is 3.46 times the icon size and centred horizontally. Its top is placed so
        // that its bottom edge lands at one third of the height. On a 32-pixel icon it spans y
        // from about -100 to 10.7, giving a shallow arc. Intersecting it with the icon rectangle
        // keeps the fill inside the bitmap.
        gp.AddEllipse(-(pic.Width * 3.46f) / 2.0f + (pic.Width / 2.0f), -(pic.Height * 3.46f) + (pic.Height / 3.0f), (pic.Width * 3.46f), (pic.Height * 3.46f));
        Region rg = new Region(new Rectangle(0, 0, pic.Width, pic.Height));
        rg.Intersect(gp);
        gr.FillRegion(new SolidBrush(Color.FromArgb(30, 255, 255, 255)), rg);
        return ret;
    }
    /// <summary>
    /// Camera "value" defaults to 1 and is used directly as the fraction, not divided by 255.
    /// Without a parameter the pie is full, and a value of 0 shows none.
    /// </summary>
    private Bitmap CreateCamera() {
        string smartIcon = ReadRequest("smarticon", "camera");
        float actVal;
        float.TryParse(ReadRequest("value", "1"), out actVal);
        return CreateSmartIconCircle(smartIcon, actVal);
    }

    /// <summary>
    /// Whiteware uses "value" directly as the pie fraction and defaults to 0, so without a
    /// parameter there is no pie.
    /// </summary>
    private Bitmap CreateWhiteware() {
        string smartIcon = ReadRequest("smarticon", "whiteware");
        float actVal;
        float.TryParse(ReadRequest("value", "0"), out actVal);
        return CreateSmartIconCircle(smartIcon, actVal);
    }

    private Bitmap CreateAudio() {
        var smartIcon = ReadRequest("smarticon", "audio");
        // "mute" in any case gets the "audio" prefix while keeping its original casing, e.g.
        // "Mute" becomes "audioMute".
        if (smartIcon.ToLower().Equals("mute")) {
            smartIcon = "audio" + smartIcon;
        }
        float actVal;
        // As with dimmers, the 0..255 volume is scaled to a fraction. The pie colour is always the
        // fixed audio colour.
        float.TryParse(ReadRequest("value", "0"), out actVal);
        return CreateSmartIconCircle(smartIcon, actVal / 255.0f, SmartIconHelper.SmartIconTypeAudioColor);
    }

    /// <summary>
    /// Video "value" defaults to 1 and is used as the fraction directly. The colour is fixed to the
    /// video colour.
    /// </summary>
    private Bitmap CreateVideo() {
        var smartIcon = ReadRequest("smarticon", "video");
        float actVal;
        float.TryParse(ReadRequest("value", "1"), out actVal);
        return CreateSmartIconCircle(smartIcon, actVal, SmartIconHelper.SmartIconTypeVideoColor);
    }

    /// <summary>
    /// Display "value" defaults to 1 and is used as the fraction directly. The colour is fixed to
    /// the display colour.
    /// </summary>
    private Bitmap CreateIADisplay() {
        var smartIcon = ReadRequest("smarticon", "display");
        float actVal;
        float.TryParse(ReadRequest("value", "1"), out actVal);
        return CreateSmartIconCircle(smartIcon, actVal, SmartIconHelper.SmartIconTypeDisplayColor);
    }

    /// <summary>
    /// Draws a 20-pixel icon circle at the left with a fading strip to its right, carrying the
    /// value and its unit.
    /// </summary>
    private Bitmap CreateMeteo() {
        int widthTemp;
        int.TryParse(ReadRequest("width", "50"), out widthTemp);
        // The 20 extra pixels hold the circle, so the default width 50 gives a 70x20 bitmap. An
        // unparseable width gives 20. A width of -20 or less gives a non-positive size, and new
        // Bitmap then throws; MkPic's catch turns that into the error image.
        int width = widthTemp + 20;
        int height = 20;
        string value = ReadRequest("value", "---");
        // The unit is URL-decoded once more as UTF-8, on top of the decoding QueryString has
        // already applied.
        string unit = HttpUtility.UrlDecode(ReadRequest("unit", string.Empty), Encoding.UTF8);

        Bitmap bmp = new Bitmap(width, height);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(bmp);
        gr.Clear(Color.Transparent);
        gr.SmoothingMode = SmoothingMode.AntiAlias;
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
        Color c = Color.FromArgb(200, 60, 60, 60);
        Color c2 = Color.FromArgb(200, 150, 150, 150);
        // Dark grey at the top blends into lighter grey over the first 20 rows, filling a 19-pixel
        // circle.
        Brush brush = new LinearGradientBrush(new Rectangle(0, 0, bmp.Height, bmp.Height), c, c2, LinearGradientMode.Vertical);
        gr.FillEllipse(brush, 0, 0, (height - 1), (height - 1));

        // "custom" takes its icon from "picture" through SmartIconHelper. Any other name looks for
        // MapMeteo<name>.png. Whatever path results, a missing file falls back to the temperature
        // symbol.
        string mapSymbol = ReadRequest("smarticon", "temperature");
        string symbolPath;
        if (mapSymbol.ToLower() == "custom")
        {
            symbolPath = SmartIconHelper.GetIconFullPath(ReadRequest("picture"));
        }
        else
        {
            symbolPath = GetSymbolFullPath("MapMeteo" + IconFileName(mapSymbol) + ".png");
        }
        if (!File.Exists(symbolPath))
        {
            symbolPath = Server.MapPath("~/Theme/Symbols/Map/MapMeteoTemperature.png");
        }
        // The 0.8 in the colour matrix scales the icon's alpha to 80%. Any load or draw failure
        // leaves the circle without an icon instead of failing the request.
        try {
            Bitmap pic2 = new Bitmap(symbolPath);
            System.Drawing.Imaging.ColorMatrix cm = new System.Drawing.Imaging.ColorMatrix(new float[][] {
                        new float[] {1, 0, 0, 0, 0},
                        new float[] {0, 1, 0, 0, 0},
                        new float[] {0, 0, 1, 0, 0},
                        new float[] {0, 0, 0, 0.8f, 0},
                        new float[] {0, 0, 0, 0, 1}});
            System.Drawing.Imaging.ImageAttributes ia = new System.Drawing.Imaging.ImageAttributes();
            ia.SetColorMatrix(cm);
            gr.DrawImage(
                pic2,
                new Rectangle(2, 2, 16, 16),
                0, 0, pic2.Width, pic2.Height, GraphicsUnit.Pixel,
                ia
            );
        } catch { }

        // The gloss is sized to the bitmap height, which is also the circle size here.
        CreateShine(gr, height);

        // unten halbtransparenter heller Streifen mit Wert und Einheit
        Color c3 = Color.FromArgb(220, 150, 150, 150);
        // The gradient runs from alpha 220 at the top to 10 at the bottom, so the strip fades
        // downward.
        Color c4 = Color.FromArgb(10, 150, 150, 150);
        Brush brush2 = new LinearGradientBrush(new Rectangle(0, 0, bmp.Height, bmp.Height), c3, c4, LinearGradientMode.Vertical);
        // The strip starts at the circle's centre, x = 10, and ends at the right edge.
        Region rg = new Region(new Rectangle(height / 2, 0, width - (height / 2), height));
        System.Drawing.Drawing2D.GraphicsPath gp = new System.Drawing.Drawing2D.GraphicsPath();
        // Removing an ellipse 2 pixels larger than the circle on every side leaves a thin
        // transparent gap around it.
        gp.AddEllipse(-2, -2, height + 4, height + 4);
        rg.Exclude(gp);
        gr.FillRegion(brush2, rg);

        if (!string.IsNullOrEmpty(value))
        {
            // Text am rechten Rand mit Wert und Einheit ausgeben
            Brush txtBrush = new SolidBrush(Color.Black);
            Font valueFont = new Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Pixel);
            SizeF valueSize = gr.MeasureString(value, valueFont);
            Font unitFont = new Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel);
            SizeF unitSize = gr.MeasureString(unit, unitFont);
            StringFormat sf = new StringFormat();
            sf.Alignment = StringAlignment.Center;
            sf.LineAlignment = StringAlignment.Center;
            // The value box ends 4 pixels inside the unit's box. For example, with width 70, value
            // width 30 and unit width 12, the value spans x 32..62 and the unit spans 58..70. The
            // value is drawn without sf, so it sits at the box's top-left.
            gr.DrawString(value, valueFont, txtBrush, new RectangleF(width - valueSize.Width - unitSize.Width + 4, 0, valueSize.Width, height));
            sf.Alignment = StringAlignment.Center;
            sf.LineAlignment = StringAlignment.Near;
            // The unit uses sf centred horizontally but aligned to the top, so it reads like a
            // raised suffix beside the larger value.
            gr.DrawString(unit, unitFont, txtBrush, new RectangleF(width - unitSize.Width, 0, unitSize.Width, height), sf);
        }
        return bmp;
    }

    /// <summary>
    /// Draws a 35-pixel-high box with a 19-pixel icon circle at the top left. A secondary value or
    /// a short description goes in the top band and the primary value with its unit goes in the
    /// bottom 20 pixels. "iscooling" = "0" gives a red gradient; a missing value or any other value
    /// gives blue.
    /// </summary>
    private Bitmap CreateDirector() {
        int widthTemp;
        int.TryParse(ReadRequest("width", "50"), out widthTemp);
        int width = widthTemp + 20;
        int height = 35;
        string value = ReadRequest("value", "---");
        string unit = HttpUtility.UrlDecode(ReadRequest("unit", string.Empty), Encoding.UTF8);
        string shortDescription = ReadRequest("shortdesc", string.Empty);
        string actValue = ReadRequest("actvalue", string.Empty);
        string isCooling = ReadRequest("iscooling", string.Empty);

        Bitmap bmp = new Bitmap(width, height);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(bmp);
        gr.Clear(Color.Transparent);
        gr.SmoothingMode = SmoothingMode.AntiAlias;
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
        Color c = (!string.IsNullOrEmpty(isCooling) && (isCooling == "0")) ? Color.FromArgb(200, 128, 0, 0) : Color.FromArgb(200, 36, 74, 113);
        Color c2 = (!string.IsNullOrEmpty(isCooling) && (isCooling == "0")) ? Color.FromArgb(200, 255, 100, 100) : Color.FromArgb(200, 112, 159, 207);
        Brush brush = new LinearGradientBrush(new Rectangle(0, 0, bmp.Height, bmp.Height), c, c2, LinearGradientMode.Vertical);
        gr.FillEllipse(brush, 0, 0, 19, 19);

        // unten halbtransparenter heller Streifen mit Wert und Einheit
        Color c3 = Color.FromArgb(255, 112, 159, 207);
        Color c4 = Color.FromArgb(10, 112, 159, 207);
        Brush brush2 = new LinearGradientBrush(new Rectangle(0, 0, bmp.Height, bmp.Height), c3, c4, LinearGradientMode.Vertical);
        // The region is 40 pixels high, more than the 35-pixel bitmap, so drawing is clipped to
        // the bitmap. Cutting out the ring around the circle and the top-left 10x10 square leaves
        // the blue strip wrapped around the icon circle.
        Region rg = new Region(new Rectangle(0, 0, width, 40));
        GraphicsPath gp = new System.Drawing.Drawing2D.GraphicsPath();
        gp.AddEllipse(-2, -2, 24, 24);
        rg.Exclude(gp);
        rg.Exclude(new Rectangle(0, 0, 10, 10));
        gr.FillRegion(brush2, rg);

        if (!string.IsNullOrEmpty(value))
        {
            // Text am rechten Rand mit Wert und Einheit ausgeben
            Brush txtBrush = new SolidBrush(Color.Black);
            Font valueFont = new Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Pixel);
            SizeF valueSize = gr.MeasureString(value, valueFont);
            Font unitFont = new Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel);
            SizeF unitSize = gr.MeasureString(unit, unitFont);
            StringFormat sf = new StringFormat();
            sf.Alignment = StringAlignment.Center;
            sf.LineAlignment = StringAlignment.Center;

            // Secondary value in the descriptive label position if available
            if (!string.IsNullOrEmpty(actValue))
            {
                // When "actvalue" is present, it and a copy of the unit are right-aligned in the
                // top 11 pixels. The actvalue box runs from x = 22, just right of the circle, to
                // shortly before the unit.
                Font actValueFont = new Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Pixel);
                // The top-band text box is width - 23 - unitWidth + 4 wide. For example, with
                // width 70 and unit width 12, it is 39 pixels wide.
                gr.DrawString(actValue, actValueFont, txtBrush, new RectangleF(22, 0, width - 23 - unitSize.Width + 4, 11), new StringFormat { Alignment = StringAlignment.Far });
                gr.DrawString(unit, unitFont, txtBrush, new RectangleF(width - unitSize.Width, 0, unitSize.Width, 11), new StringFormat { Alignment = StringAlignment.Far });
            }
            else
            {
                // otherwise descriptive label
                gr.DrawString(shortDescription, unitFont, txtBrush, new RectangleF(22, 0, width - 23, 10));
            }
            // Primary value
            sf = new StringFormat();
            sf.Alignment = StringAlignment.Center;
            sf.LineAlignment = StringAlignment.Center;
            // The primary value sits in the bottom 20 pixels (y 15..35) and uses the same 4-pixel
            // overlap with the unit as the meteo strip.
            gr.DrawString(value, valueFont, txtBrush, new RectangleF(width - valueSize.Width - unitSize.Width + 4, height - 20, valueSize.Width, 20));
            sf.Alignment = StringAlignment.Center;
            sf.LineAlignment = StringAlignment.Near;
            gr.DrawString(unit, unitFont, txtBrush, new RectangleF(width - unitSize.Width, height - 20, unitSize.Width, 20), sf);
        }

        // Icon lookup matches CreateMeteo. Here it is drawn after the text, so the icon paints
        // over anything that reaches into the circle.
        string mapSymbol = ReadRequest("smarticon", "temperature");
        string defaultCirclePicturePath;
        if (mapSymbol.ToLower() == "custom")
        {
            defaultCirclePicturePath = SmartIconHelper.GetIconFullPath(ReadRequest("picture"));
        }
        else
        {
            defaultCirclePicturePath = GetSymbolFullPath("MapMeteo" + IconFileName(mapSymbol) + ".png");
        }
        if (!File.Exists(defaultCirclePicturePath))
        {
            defaultCirclePicturePath = Server.MapPath("~/Theme/Symbols/Map/MapMeteoTemperature.png");
        }
        try {
            Bitmap pic2 = new Bitmap(defaultCirclePicturePath);
            System.Drawing.Imaging.ColorMatrix cm = new System.Drawing.Imaging.ColorMatrix(new float[][] {
                        new float[] {1, 0, 0, 0, 0},
                        new float[] {0, 1, 0, 0, 0},
                        new float[] {0, 0, 1, 0, 0},
                        new float[] {0, 0, 0, 0.8f, 0},
                        new float[] {0, 0, 0, 0, 1}});
            System.Drawing.Imaging.ImageAttributes ia = new System.Drawing.Imaging.ImageAttributes();
            ia.SetColorMatrix(cm);
            gr.DrawImage(
                pic2,
                new Rectangle(2, 2, 16, 16),
                0, 0, pic2.Width, pic2.Height, GraphicsUnit.Pixel,
                ia
            );
        } catch { }

        // The gloss uses 19 to match this method's 19-pixel circle.
        CreateShine(gr, 19);

        // "picturemode" adds a 9x9 badge at (6, 24), below the circle.
        string picMode = ReadRequest("picturemode");
        if (!string.IsNullOrWhiteSpace(picMode))
        {
            // A map symbol named by the file name with ".png" is tried first, e.g. "heat.gif"
            // becomes "heat.png". Only when that is missing is the raw value passed to
            // SmartIconHelper.
            var pic = File.Exists(GetSymbolFullPath(Path.GetFileNameWithoutExtension(picMode) + ".png")) ? GetSymbolFullPath(Path.GetFileNameWithoutExtension(picMode) + ".png") : SmartIconHelper.GetIconFullPath(picMode);
            try
            {
                Bitmap pic2 = new Bitmap(pic);
                System.Drawing.Imaging.ColorMatrix cm = new System.Drawing.Imaging.ColorMatrix(new float[][] {
                            new float[] {1, 0, 0, 0, 0},
                            new float[] {0, 1, 0, 0, 0},
                            new float[] {0, 0, 1, 0, 0},
                            new float[] {0, 0, 0, 0.8f, 0},
                            new float[] {0, 0, 0, 0, 1}});
                System.Drawing.Imaging.ImageAttributes ia = new System.Drawing.Imaging.ImageAttributes();
                ia.SetColorMatrix(cm);
                // Badge load failures are swallowed, so a bad picturemode leaves the rest of the
                // picture intact.
                gr.DrawImage(
                    pic2,
                    new Rectangle(6, height - 11, 9, 9),
                    0, 0, pic2.Width, pic2.Height, GraphicsUnit.Pixel
                );
            }
            catch { }
        }

        return bmp;
    }

    /// <summary>
    /// Draws a 12x12 status dot. A positive value gives a full-size glow and zero or below gives a
    /// small, dimmed dot.
    /// </summary>
    private Bitmap CreateIndicator() {
        int value;
        int.TryParse(ReadRequest("value", "0"), out value);

        Bitmap pic = new Bitmap(12, 12);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(pic);
        gr.Clear(Color.Transparent);
        gr.SmoothingMode = SmoothingMode.AntiAlias;
        // Colours come through CreateColorFromParam with full opacity. Red is used when the
        // parameter is absent or cannot be parsed.
        Color centerColor = CreateColorFromParam(Visi2Helper.UrlDecode(ReadRequest("color", string.Empty)), 255, Color.Red);
        // The glow fades radially from the colour at the centre to fully transparent at the
        // 11-pixel circle's edge.
        if (value > 0)
        {
            GraphicsPath path = new GraphicsPath();
            path.AddEllipse(0, 0, 11, 11);
            PathGradientBrush pathGradientBrush = new PathGradientBrush(path);
            pathGradientBrush.SurroundColors = new Color[] { Color.FromArgb(0, 255, 255, 255) };
            pathGradientBrush.CenterColor = centerColor;
            gr.FillRectangle(pathGradientBrush, 0, 0, 12, 12);
        }
        else
        {
            // Each channel is cut to three quarters with integer arithmetic. For example, red 255
            // becomes 255 * 3 / 4 = 191.
            Color surround = Color.FromArgb(255, centerColor.R * 3 / 4, centerColor.G * 3 / 4, centerColor.B * 3 / 4);
            gr.FillEllipse(new SolidBrush(surround), 3, 3, 6, 6);
        }
        return pic;
    }

    /// <summary>
    /// Maps the alarm value to a colour: 2 gives orange, any other positive value gives red, and 0,
    /// a negative value or an unparseable one gives green.
    /// </summary>
    private Bitmap CreateAlarm() {
        string smartIcon = ReadRequest("smarticon", "alarm");
        Color colorSmartIcon = SmartIconHelper.SmartIconGreen;
        int alarmValue;
        int.TryParse(ReadRequest("value", "0"), out alarmValue);
        if (alarmValue == 2) {
            colorSmartIcon = SmartIconHelper.SmartIconOrange;
        } else if (alarmValue > 0) {
            colorSmartIcon = SmartIconHelper.SmartIconRed;
        }
        // Window and door icons switch between open and closed variants. For the two-way windows,
        // 1 selects windowopen, any other positive value selects windowopen2, and zero or below
        // selects windowclosed. The inverse variant is handled exactly like window2way.
        switch (smartIcon) {
            case "window":
                smartIcon = alarmValue > 0 ? "windowopen" : "windowclosed";
                break;
            case "door":
                smartIcon = alarmValue > 0 ? "dooropen" : "doorclosed";
                break;
            case "window2way":
            case "window2wayinverse":
                smartIcon = alarmValue > 0 ? (alarmValue == 1 ? "windowopen" : "windowopen2") : "windowclosed";
                break;
        }
        bool locked;
        // A "locked" value that fails to parse leaves false, so no lock is drawn.
        bool.TryParse(ReadRequest("locked", "false"), out locked);
        Bitmap pic = CreateSmartIconCircleSmall(smartIcon, colorSmartIcon, locked);
        return pic;
    }

    /// <summary>
    /// Reader icons always use the fixed reader colour, whatever the request values.
    /// </summary>
    private Bitmap CreateReader() {
        string smartIcon = ReadRequest("smarticon", "readeraccess");
        Color colorSmartIcon = SmartIconHelper.SmartIconTypeReaderColor;
        return CreateSmartIconCircleSmall(smartIcon, colorSmartIcon);
    }

    /// <summary>
    /// Each icon name has its own rule for which colour means active. For example, "pir" with value
    /// 1 is yellow, while "detector" with value 1 is green.
    /// </summary>
    private Bitmap CreateDetector() {
        string smartIcon = ReadRequest("smarticon", "alarm");
        int value;
        int.TryParse(ReadRequest("value", "0"), out value);
        Color colorSmartIcon;
        switch(smartIcon) {
            case "detector":
                colorSmartIcon = value > 0 ? SmartIconHelper.SmartIconGreen : SmartIconHelper.SmartIconYellow;
                break;
            case "pir":
                colorSmartIcon = value > 0 ? SmartIconHelper.SmartIconYellow : SmartIconHelper.SmartIconGreen;
                break;
            // The inverse names draw the base icon ("survey" or "alarm") in red when active and
            // green otherwise, and return early.
            case "surveyinverse":
                colorSmartIcon = value > 0 ? SmartIconHelper.SmartIconRed : SmartIconHelper.SmartIconGreen;
                return CreateSmartIconCircleSmall("survey", colorSmartIcon);
            case "alarminverse":
                colorSmartIcon = value > 0 ? SmartIconHelper.SmartIconRed : SmartIconHelper.SmartIconGreen;
                return CreateSmartIconCircleSmall("alarm", colorSmartIcon);
            default:
                colorSmartIcon = value > 0 ? SmartIconHelper.SmartIconGreen : SmartIconHelper.SmartIconRed;
                break;
        }
        return CreateSmartIconCircleSmall(smartIcon, colorSmartIcon);
    }

    /// <summary>
    /// Both RCU types draw on a black circle. An explicit "smarticon" parameter wins over either
    /// default.
    /// </summary>
    private Bitmap CreateRCU(string type) {
        string smartIcon = ReadRequest("smarticon", "rcu");
        if (type == "rcusender")
            smartIcon = ReadRequest("smarticon", "rcusender");
        Color colorSmartIcon = Color.Black;
        return CreateSmartIconCircleSmall(smartIcon, colorSmartIcon);
    }

    /// <summary>
    /// Switch symbols are GIF files. "custom" takes "picture" through SmartIconHelper, falling back
    /// to Taster.gif when empty. Any path whose file is missing falls back to MapSwitch.gif.
    /// </summary>
    private Bitmap CreateSwitch() {
        string picPath;
        string smartIcon = ReadRequest("smarticon", "switch");
        if (smartIcon == "custom") {
            string picVal = ReadRequest("picture");
            if (string.IsNullOrEmpty(picVal)) {
                picVal = "Taster.gif";
            }
            picPath = SmartIconHelper.GetIconFullPath(picVal);
        } else {
            picPath = Server.MapPath("~/Theme/Symbols/Map/Map" + IconFileName(smartIcon) + ".gif");
        }
        if (!File.Exists(picPath)) {
            picPath = Server.MapPath("~/Theme/Symbols/Map/MapSwitch.gif");
        }
        Bitmap pic = new Bitmap(picPath);

        // The result is always 20x20, whatever the size of the GIF.
        Bitmap bmp = new Bitmap(20, 20);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(bmp);
        Brush brush = new LinearGradientBrush(new Rectangle(0, 0, bmp.Height, bmp.Height), Color.FromArgb(255, 230, 230, 230), Color.FromArgb(50, 150, 150, 150), LinearGradientMode.Vertical);
        // The ellipse spans -3..22, larger than the bitmap, so only its middle appears and the
        // gradient reaches the corners.
        gr.FillEllipse(brush, -3, -3, 25, 25);
        // The icon is drawn unscaled at (3,3), so anything beyond 17 pixels is clipped at the
        // edge.
        gr.DrawImage(
            pic,
            new Rectangle(3, 3, pic.Width, pic.Height),
            0, 0, pic.Width, pic.Height, GraphicsUnit.Pixel
        );

        return bmp;
    }

    /// <summary>
    /// Picks the pie colour from the icon type before delegating to the three-argument version.
    /// </summary>
    private Bitmap CreateSmartIconCircle(string smartIconType, float actVal) {
        Color color = GetColorBySmartIconType(smartIconType);
        return CreateSmartIconCircle(smartIconType, actVal, color);
    }

    /// <summary>
    /// Builds a round icon at the icon file's own size. A faint white disc sits behind it, then a
    /// pie of the given fraction, then the icon and a gloss on top.
    /// </summary>
    private Bitmap CreateSmartIconCircle(string smartIconType, float actVal, Color color) {
        // Color.Empty is the signal for "use the type's colour", which is how CreateDimmerRelais
        // passes on a missing "color".
        if (color == Color.Empty){ color = GetColorBySmartIconType(smartIconType); }

        // A missing icon file falls back to MapLight.png.
        string picPath = Server.MapPath("~/Theme/Symbols/Map/Map" + IconFileName(smartIconType) + ".png");
        if (!File.Exists(picPath)) {
            picPath = Server.MapPath("~/Theme/Symbols/Map/MapLight.png");
        }
        Bitmap pic = new Bitmap(picPath);

        Bitmap bmp = new Bitmap(pic.Width, pic.Height);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(bmp);
        gr.Clear(Color.Transparent);
        gr.SmoothingMode = SmoothingMode.AntiAlias;

        // Hintergrundkreis
        gr.FillEllipse(new SolidBrush(Color.FromArgb(50, 255, 255, 255)), 0, 0, pic.Width - 1, pic.Height - 1);

        // Pie
        if (actVal > 0) {
            // Both gradient ends have the same colour, so the brush fills solidly.
            Brush brush = new LinearGradientBrush(new Rectangle(0, 0, pic.Width, pic.Height), color, color, LinearGradientMode.Vertical);
            // The pie starts at -90 degrees, which is 12 o'clock, and sweeps clockwise by actVal *
            // 360. For example, 0.25 fills the quarter from 12 to 3 o'clock.
            gr.FillPie(brush, 0f, 0, pic.Width - 1, pic.Height - 1, -90, actVal * 360);
        }

        // Bild ueberzeichnen
        gr.DrawImage(
            pic,
            new Rectangle(0, 0, pic.Width, pic.Height),
            0, 0, pic.Width, pic.Height, GraphicsUnit.Pixel
        );

        // The gloss takes the icon width as its size, so it assumes a square icon.
        CreateShine(gr, pic.Width);
        return bmp;
    }

    /// <summary>
    /// Builds a fixed 20x20 solid-colour circle with a gloss. The icon is scaled into 15x15 at
    /// (3,2) and drawn over the gloss, and an optional darkened lock square is drawn on top.
    /// </summary>
    private Bitmap CreateSmartIconCircleSmall(string smartIconType, Color color, bool locked = false) {

        int width = 20;
        int height = 20;

        string picPath = Server.MapPath("~/Theme/Symbols/Map/Map" + IconFileName(smartIconType) + ".png");
        if (!File.Exists(picPath)) {
            // A missing icon file falls back to MapAlarm.png.
            picPath = Server.MapPath("~/Theme/Symbols/Map/MapAlarm.png");
        }
        Bitmap pic = new Bitmap(picPath);

        Bitmap bmp = new Bitmap(width, height);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(bmp);
        gr.Clear(Color.Transparent);
        gr.SmoothingMode = SmoothingMode.AntiAlias;

        gr.FillEllipse(new SolidBrush(color), 0, 0, width - 1, height - 1);
        CreateShine(gr, width);

        // Bild ueberzeichnen
        gr.DrawImage(
            pic,
            new Rectangle(3, 2, width - 5, height - 5),
            0, 0, pic.Width, pic.Height, GraphicsUnit.Pixel
        );

        // Schloss?
        if (locked) {
            try {
                Rectangle destRect = new Rectangle(5, 5, 16, 16);
                // The 16x16 square at (5,5) runs past the right and bottom edges, so only a 15x15
                // part is visible. Any failure, including a missing lock file, is swallowed.
                gr.FillRectangle(new SolidBrush(Color.FromArgb(128, Color.Black)), destRect);

                Bitmap pic2 = new Bitmap(Server.MapPath("~/Theme/Symbols/Lock16x16.png"));
                System.Drawing.Imaging.ColorMatrix cm = new System.Drawing.Imaging.ColorMatrix(new float[][] {
                        new float[] {1, 0, 0, 0, 0},
                        new float[] {0, 1, 0, 0, 0},
                        new float[] {0, 0, 1, 0, 0},
                        new float[] {0, 0, 0, 0.8f, 0},
                        new float[] {0, 0, 0, 0, 1}});
                System.Drawing.Imaging.ImageAttributes ia = new System.Drawing.Imaging.ImageAttributes();
                ia.SetColorMatrix(cm);
                gr.DrawImage(
                    pic2,
                    destRect,
                    0, 0, pic2.Width, pic2.Height, GraphicsUnit.Pixel
                );
            } catch { }
        }

        return bmp;
    }

    /// <summary>
    /// Loads an arbitrary icon file by name at its own size, with no resizing. Overlays are then
    /// drawn straight onto it.
    /// </summary>
    private Bitmap CreatePicture(string pic) {
        string actualPath = SmartIconHelper.GetIconFullPath(pic);
        // A missing file produces a 100x30 image carrying the name and the localised not-found
        // message.
        if (!File.Exists(actualPath)) {
            return CreateNotFoundPicture(pic + "\n" + Resources.Resource.MSG_ERROR_NOT_FOUND, 100, 30); ;
        }
        // Graphics.FromImage throws for indexed-pixel images, such as many GIFs. A requested
        // overlay on such a file therefore ends in MkPic's error image.
        Bitmap bmp = new Bitmap(actualPath);
        return bmp;
    }

    /// <summary>
    /// Draws white bold 10-pixel text from the top-left corner of a transparent bitmap. Text beyond
    /// the bitmap is clipped.
    /// </summary>
    private static Bitmap CreateNotFoundPicture(string msg, int width = 150, int height = 32) {
        Bitmap bmp = new Bitmap(width, height);
        System.Drawing.Graphics gr = System.Drawing.Graphics.FromImage(bmp);
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
        Font font = new Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Pixel);
        StringFormat sf = new StringFormat();
        sf.Alignment = StringAlignment.Center;
        sf.LineAlignment = StringAlignment.Center;
        gr.DrawString(msg, font, new SolidBrush(Color.White), 0, 0);
        return bmp;
    }

    /// <summary>
    /// First resolves the symbol relative to the current request's path. If no file is there, it
    /// uses the fixed map symbol folder instead. The mapped path is returned even when neither file
    /// exists, so callers must check File.Exists.
    /// </summary>
    private string GetSymbolFullPath(string symbol) {
        if (!File.Exists(Server.MapPath(symbol))) {
            symbol = "/Visi2/Theme/Symbols/Map/" + symbol;
        }
        return Server.MapPath(symbol);
    }

    private static string IconFileName(string name) {
        // A null or empty name, or one with invalid file-name characters such as path separators,
        // yields an empty string. That leaves a name like "Map.png", which goes through the
        // caller's fallback when absent. Valid names are returned unchanged, including their case.
        if (string.IsNullOrEmpty(name) || name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0) {
            return string.Empty;
        }
        return name;
    }

    /// <summary>
    /// Linear search over the installed encoders for an exact MIME string match. Returns null when
    /// nothing matches.
    /// </summary>
    private static System.Drawing.Imaging.ImageCodecInfo GetEncoderInfo(string mimeType) {
        int j;
        System.Drawing.Imaging.ImageCodecInfo[] encoders;
        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders();
        for (j = 0; j < encoders.Length; j++)
        {
            if (encoders[j].MimeType == mimeType)
            {
                return encoders[j];
            }
        }
        return null;
    }

    private Color GetColorBySmartIconType(string smartIconType) {
        // The lookup is case-insensitive. Unlisted names, including the "2" variants chosen by
        // CreateDimmerRelais, get white; in that path a colour has already been supplied.
        switch (smartIconType.ToLower()) {
            case "light":
            case "spotup":
            case "spotdown":
                return SmartIconHelper.SmartIconTypeLightColor;
            case "outlet":
            case "heating":
            case "motor":
            case "motorr":
            case "motorl":
                return SmartIconHelper.SmartIconTypeOutletColor;
            case "fan":
            case "door":
            case "window":
            case "lock":
            case "cooling":
                return SmartIconHelper.SmartIconTypeDoorWindowFanLockColor;
            case "whiteware":
            case "whitewaredishwasher":
            case "whitewareoven":
            case "whitewaresteamcombi":
            case "whitewaretumbledryer":
            case "whitewarewashingmachine":
                return SmartIconHelper.SmartIconTypeWhitewareColor;
            case "device":
            case "watering":
            case "valve":
                return SmartIconHelper.SmartIconTypeDeviceColor;
            case "camera":
                return SmartIconHelper.SmartIconTypeCameraColor;
            default:
                return Color.White;
        }
    }

    /// <summary>
    /// Fills the part of the icon circle that a larger circle, centred on the top-left corner,
    /// overlaps, using 50-alpha white to give an upper-left highlight.
    /// </summary>
    private static void CreateShine(System.Drawing.Graphics gr, int widthHeight) {
        // Spiegelung
        System.Drawing.Drawing2D.GraphicsPath gp = new System.Drawing.Drawing2D.GraphicsPath();
        // The larger circle has a diameter of 1.38 times the size. For size 20, that is a radius
        // of 13.8 around (0,0).
        gp.AddEllipse(-(widthHeight * 1.38f) / 2.0f, -(widthHeight * 1.38f) / 2.0f, (widthHeight * 1.38f), (widthHeight * 1.38f));
        System.Drawing.Drawing2D.GraphicsPath gp2 = new System.Drawing.Drawing2D.GraphicsPath();
        gp2.AddEllipse(0, 0, widthHeight - 1, widthHeight - 1);
        Region rg = new Region(gp);
        rg.Intersect(gp2);
        gr.FillRegion(new SolidBrush(Color.FromArgb(50, 255, 255, 255)), rg);
    }

    private static Color CreateColorFromParam(string color, int opaque, Color defaultColor) {
        Color c = defaultColor;
        try {
            // Visi2Helper.GetColor converts the parameter first, and its result is parsed as "#"
            // plus that text. An empty result keeps the default.
            color = Visi2Helper.GetColor(color);
            if (!string.IsNullOrEmpty(color)) {
                c = ColorTranslator.FromHtml("#" + color);
            }
        } catch {
            try {
                // If that parse throws, the raw string is tried as an HTML colour. If that also
                // fails, the default colour is used.
                c = ColorTranslator.FromHtml(color);
            } catch {
                c = Color.FromArgb(opaque, defaultColor);
            }
        }
        // The requested opacity replaces any alpha the parsed colour had.
        return Color.FromArgb(opaque, c);
    }

    /// <summary>
    /// Empty values count as absent and yield the default. A null default becomes an empty string,
    /// so callers never receive null. Returned values are not trimmed.
    /// </summary>
    private string ReadRequest(string request, string def = null) {
        if (!string.IsNullOrEmpty(Request.QueryString[request.ToLower()])) {
            return (Request.QueryString[request.ToLower()]);
        } else {
            return def ?? string.Empty;
        }
    }

}
