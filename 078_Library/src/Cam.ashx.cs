/*
 * Answers a camera request with a single JPEG, or sends the client to the camera's MJPEG stream.
 * The camera's entry is looked up under the house base's Sensors/Cameras folder by the decoded
 * "cam" query value. ProcessRequest runs a fixed chain of checks: parameter present, entry exists,
 * access right, disabled flag, then the IsStreaming and IsCamOn flags. The first check that fails
 * decides the picture, usually a blank or stored picture with a message drawn in red. When every
 * check passes, a frame is fetched from the local video server on the camera's StreamingPort. The
 * fields hold per-request state that ProcessRequest sets and the image helpers read.
 */
using System;
using System.Linq;
using System.Web;
using System.Drawing;
using System.Drawing.Imaging;
using Resources;
using InterfacesAndClasses;
using System.Text;
using System.Net;
using System.IO;
using System.Threading;
using HouseBaseData.Log;

/// <summary>
/// Streams a Jpeg image of a camera or video source. The last image or live stream
/// will be streamed back. If not in case, a message "camera does not exist" will be
/// written into the image and this image will be streamed back.
/// </summary>
public class Cam : System.Web.IHttpHandler {
    /// <summary>
    /// Decoded query value; it serves both as the entry name and as a folder name in picture paths.
    /// </summary>
    private string _cam;
    /// <summary>
    /// Stays null when "cam" is empty or its path leaves the camera root; the checks below treat
    /// that as a missing camera.
    /// </summary>
    private HouseBaseAccess _hba = null;
    private string _port = null;
    private bool _showMjpeg = false;
    private bool _showStandPic = false;
    private bool _showMotionPic = false;
    /// <summary>
    /// Start time of the request, used for the timing log line at the end.
    /// </summary>
    private DateTime _dateTime;

    public void ProcessRequest (HttpContext context) {
        _dateTime = DateTime.Now; 
       
        // Cam is a registered camera
        _cam = HttpUtility.UrlDecode(context.Request.QueryString["cam"]);
        if (!string.IsNullOrEmpty(_cam))
        {
            var camRoot = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras");
            // The combined path must stay inside camRoot, so a value that climbs out of the folder
            // never gets an entry.
            if (Visi2Helper.IsPathWithin(System.IO.Path.Combine(camRoot, _cam), camRoot))
            {
                _hba = new HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", _cam));
            }
        }
        // In cloud mode the "type" parameter is ignored and only the stored stand picture is ever
        // served.
        if (CloudDataStoreHelper.IsCloud)
        {
            _showStandPic = true;
        }
        else if (!string.IsNullOrEmpty(context.Request.QueryString["type"]))
        {
            var type = context.Request.QueryString["type"].Trim().ToLower();
            // An unknown type leaves all three flags false, which leads to fetching a live frame
            // from the local video server.
            switch (type)
            {
                case "mjpeg":
                    _showMjpeg = true;
                    break;
                case "standpic":
                    _showStandPic = true;
                    break;
                case "motionpic":
                    _showMotionPic = true;
                    break;                
            }
        }

        // Only the first failing check writes its image, so exactly one response is produced per
        // branch.
        try {
            // --- 1 --- HouseBase ID missing??
            if (string.IsNullOrEmpty(_cam)) {
                WriteImageToOutput(context, CreateImageWithText(Resource.CONFIG_VIDEO_MSG_ERR_PARAMETER_CAM_MISSING));
            }
            // --- 2 --- Camera exists?
            else if (_hba == null || !_hba.Exists()) {
                WriteImageToOutput(context, CreateImageWithText(string.Format(Resource.CONFIG_VIDEO_MSG_ERR_CAMERA_DOES_NOT_EXIST, _cam)));
            }
            // --- 3 --- Access Rights ?
            else if (!SecurityHelper.HasRight("Camera_Show", _hba.EntryName)) {
                WriteImageToOutput(context, CreateImageWithText(string.Format(Resource.CONFIG_VIDEO_MSG_ERR_ACCESS_DENIED, _hba.GetDescOrEntryName())));
            }
            // --- 4 --- Camera is deactivated?
            else if (_hba.ReadBooleanText("Disabled", "False")) {
                WriteImageToOutput(context, CreateImageWithText(string.Format(Resource.CONFIG_VIDEO_MSG_ERR_CAMERA_IS_DEACTIVATED, _hba.GetDescOrEntryName())));
            }
            // --- 5 --- Video streaming is not yet starting .....
            else if (!_hba.ExistsText("IsStreaming")) {
                WriteImageToOutput(context, LoadStandPicWithText(null));
            } 
            // --- 6 --- Video service is not starting .....
            else if (!_hba.ReadBooleanText("IsStreaming", "False")) {
                WriteImageToOutput(context, LoadStandPicWithText(Resource.CONFIG_VIDEO_MSG_ERR_VIDEO_SERVER_NOT_RUNNING));
            } 
            // --- 7 --- No connection to camera but IsStreaming=true.
            else if (!_hba.ReadBooleanText("IsCamOn", "False")) {
                var msg = Resource.CONFIG_VIDEO_MSG_ERR_NO_CONNECTION_TO_CAMERA + _hba.GetDescOrEntryName();
                // Any camera error text stored for the entry is added on its own line beneath the
                // message.
                if (!string.IsNullOrEmpty(_hba.ReadText("CamError", string.Empty)))
                {
                    msg += "\n" + _hba.ReadText("CamError", string.Empty);
                }
                WriteImageToOutput(context, LoadStandPicWithText(msg));
            } 
            else if(_showStandPic)
            {
                WriteImageToOutput(context, LoadStandPicWithText(null));
            }
            else if (_showMotionPic)
            {
                WriteImageToOutput(context, LoadMotionPicWithText(null));
            } 
            else {
                if(_showMjpeg)
                {
                    // The client is redirected to the same host on the camera's StreamingPort, so
                    // it reads the MJPEG stream directly from the video server; the return skips
                    // the single-image path.
                    _port = _hba.ReadText("StreamingPort", string.Empty);
                    var redirect = context.Request.Url.Scheme + Uri.SchemeDelimiter + context.Request.Url.Host + ":" + _port + "/mjpeg";
                    context.Response.Redirect(redirect);
                    return;
                }
                // --- 8 --- Fetch image from Video server
                _port = _hba.ReadText("StreamingPort", string.Empty);
                // The video server is asked on localhost at the configured port, and the whole
                // response body is decoded as one image.
                var webRequest = WebRequest.Create("http://localhost:" + _port);
                Image image;
                try
                {
                    using (var webResponse = webRequest.GetResponse())
                    using (var streamImage = Image.FromStream(webResponse.GetResponseStream()))
                    {
                        // The frame is copied into a new Bitmap because an Image from
                        // Image.FromStream needs its stream to stay open, and both are disposed
                        // when the using blocks end.
                        image = new Bitmap(streamImage);
                    }
                }
                catch (Exception ex)
                {
                    // If the fetch fails, the stand picture is used instead, with the exception
                    // message put into the text.
                    image = LoadStandPicWithText(string.Format(Resource.CONFIG_VIDEO_MSG_ERR_CAMERA_IS_NOT_AVAILIBLE, ex.Message));
                }
                WriteImageToOutput(context, image);
            }
        } catch (Exception ex) {
            // Outside debug mode the text stays empty, so the client gets a blank image of the
            // camera's size with no details.
            string text = string.Empty;
            if (Visi2Helper.IsDebug) {
                text = string.Format(Resource.MSG_ERROR, ex.Message);
            }
            WriteImageToOutput(context, CreateImageWithText(text));
        }

        // Log exec time
        DebugLogger.LogVisi("[Camera.aspx] Image processed for camera " + context.Request.QueryString["cam"] + " in " + DateTime.Now.Subtract(_dateTime).TotalMilliseconds.ToString("0") + "ms", null);
    }

    /// <summary>
    /// Writes the image as Jpeg into the response and disposes it.
    /// </summary>
    private void WriteImageToOutput(HttpContext context, Image image)
    {
        // JPEG image MIME type : image/jpeg
        // GIF image MIME type : image/gif
        // PNG image MIME type : image/png
        using (var ms = new MemoryStream())
        {
            // The image is encoded into memory first and then copied to the response. It is
            // disposed here, so callers must not use it afterwards.
            image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg);
            context.Response.ContentType = "image/jpeg";
            ms.WriteTo(context.Response.OutputStream);
            image.Dispose();
        }
    }

    /// <summary>
    /// Returns a image with the desired text displayed.
    /// Uses the 'ActVideoWidth/Height' fields if existing!
    /// </summary>
    /// <param name="text">Text message to be displayed</param>
    private Image CreateImageWithText(string text)
    {
        // Without a camera entry the image is 640x480; with one, ActVideoWidth and ActVideoHeight
        // are used, each falling back to the same default.
        const int defaultWidth = 640;
        int width = defaultWidth;
        if (_hba != null && _hba.Exists())
        {
            width = _hba.ReadIntegerText("ActVideoWidth", defaultWidth);
        }
        
        const int defaultHeight = 480;
        int height = defaultHeight;
        if (_hba != null && _hba.Exists())
        {
            height = _hba.ReadIntegerText("ActVideoHeight", defaultHeight);
        }

        var originalImage = new Bitmap(width, height);
        return CreateImageWithText(originalImage, text);
    }

    private Image LoadStandPicWithText(string text)
    {
        // Full path of the stand picture. This is reached only after the camera entry exists, so
        // _cam has passed the root check.
        var saveFolder = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", _cam, "StandPic_Picture.jpg");
        return LoadPicWithTextThreeTimes(saveFolder, text);
    }

    private Image LoadMotionPicWithText(string text)
    {
        var saveFolder = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", _cam, "MotionDetection", "MotionPic.jpg");
        return LoadPicWithTextThreeTimes(saveFolder, text);
    }

    /// <summary>
    /// Why reading 3 times?
    /// If motion detect is writing a new picture, it could be locked temporary while loading the picture.
    /// Loading it three times should be sufficient.
    /// </summary>
    private Image LoadPicWithTextThreeTimes(string fullname, string text, int retryIteration = 0)
    {
        // retryIteration 0 and 1 retry after a 1 ms sleep, and the third failure rethrows. That is
        // three attempts in all, each using the same text.
        try
        {
            // A missing picture file gives a blank, camera-sized image with the text instead.
            if (!File.Exists(fullname))
            {
                return CreateImageWithText(text);
            }
            // GDI+ keeps a file-loaded Bitmap's file locked until it is disposed, which happens in
            // WriteImageToOutput.
            return CreateImageWithText(new Bitmap(fullname), text);
        }
        catch (Exception ex)
        {
            if (retryIteration < 2)
            {
                Thread.Sleep(1);
                return LoadPicWithTextThreeTimes(fullname, text, ++retryIteration);
            }
            throw ex;
        }
    }

    /// <summary>
    /// Returns the image with the desired text displayed.
    /// </summary>
    /// <param name="image">Image to be displayed</param>
    /// <param name="text">Text message to be displayed</param>
    private Image CreateImageWithText(Image image, string text)
    {
        // Null or whitespace text returns the image untouched.
        if (string.IsNullOrWhiteSpace(text))
        {
            return image;
        }

        Graphics graphics = Graphics.FromImage(image);
        Brush brush = new SolidBrush(Color.Red);
        Font font = new Font("Arial", 32, FontStyle.Bold, GraphicsUnit.Pixel);
        StringFormat format = new StringFormat();
        format.Alignment = StringAlignment.Center;
        format.LineAlignment = StringAlignment.Center;
        format = new StringFormat();
        format.Alignment = StringAlignment.Center;
        format.LineAlignment = StringAlignment.Center;

        // The text is measured with the image size as its layout box, so long text wraps. The box
        // is then centred: on a 640-wide image, text 300 wide gives hAlign (640-300)/2 = 170.
        var size = graphics.MeasureString(text, font, new SizeF(image.Width, image.Height));
        var hAlign = (int)((image.Width - size.Width) / 2);
        var vAlign = (int)((image.Height - size.Height) / 2);
        graphics.DrawString(text, font, brush, new RectangleF(hAlign, vAlign, size.Width, size.Height));
        return image;
    }

  /// <summary>
  /// False makes ASP.NET create a new handler for each request, which the per-request fields rely
  /// on.
  /// </summary>
  public bool IsReusable {
    get {
      return false;
    }
  }

  /// <summary>
  /// Relays a multipart MJPEG stream: it reads each frame's header for its length, copies that many
  /// bytes, and sends the frame on as a multipart/x-mixed-replace part until the parser reports no
  /// further frame.
  /// </summary>
  private void FetchFromMjpegStream(HttpContext context) {
    HttpWebRequest webRequest = (HttpWebRequest)WebRequest.Create("http://192.168.10.62/img/mjpeg.cgi?");
    HttpWebResponse webResponse = (HttpWebResponse)webRequest.GetResponse();
    Stream inputStream = new BufferedStream(webResponse.GetResponseStream());
    context.Response.ContentType = "multipart/x-mixed-replace; boundary=--boundary";
    // Each frame is read whole into this 128 KiB buffer, so a frame's Content-Length must not
    // exceed 131072 bytes.
    byte[] buffer = new byte[128 * 1024];
    while (true) {
      int imageLength = FindLengthOfNextJpegInMjpegStream(inputStream);
      if (imageLength == -1) {
        break;
      }
      int bytesRetrieved = imageLength;
      // Read may return fewer bytes than asked, so the loop continues at offset imageLength -
      // bytesRetrieved. For 5000 bytes, a first read of 4096 leaves 904 to read at offset 4096.
      while (bytesRetrieved > 0) {
        bytesRetrieved -= inputStream.Read(buffer, imageLength - bytesRetrieved, bytesRetrieved);
      }
      MemoryStream imageStream = new MemoryStream(buffer, 0, imageLength);
      WriteJpeg(imageStream, context.Response.OutputStream);
      // discard frame footer.
      inputStream.ReadByte();
      inputStream.ReadByte();
    }
  }

  /// <summary>
  /// Each part is a blank line, the "--boundary" line, Content-Type, Content-Length and a blank
  /// line, then the JPEG bytes and CRLF. Flushing pushes every frame out at once.
  /// </summary>
  private void WriteJpeg(MemoryStream imageStream, Stream outputStream) {
    System.Text.StringBuilder header = new System.Text.StringBuilder();
    header.AppendLine();
    header.AppendLine("--boundary");
    header.AppendLine("Content-Type: image/jpeg");
    header.AppendLine("Content-Length: " + imageStream.Length);
    header.AppendLine();
    Write(outputStream, header.ToString());
    imageStream.WriteTo(outputStream);
    Write(outputStream, "\r\n");
    outputStream.Flush();
  }

  private void Write(Stream stream, byte[] data) {
    stream.Write(data, 0, data.Length);
  }

  private void Write(Stream stream, string text) {
    byte[] data = BytesOf(text);
    Write(stream, data);
  }

  /// <summary>
  /// ASCII is enough because only header text passes through here.
  /// </summary>
  private static byte[] BytesOf(string text) {
    return System.Text.Encoding.ASCII.GetBytes(text);
  }

  /// <summary>
  /// Collects header characters into lineString, skipping LF. At a CR it reads Content-Length if
  /// the line holds it, and a second CR with only LF in between marks the end of the header. It
  /// returns -1 at end of stream, and also when a header ends without Content-Length, which stops
  /// the relay loop.
  /// </summary>
  private static int FindLengthOfNextJpegInMjpegStream(Stream stream) {
    int intByte;
    String lineString = "";
    int length = -1;
    bool frameHeadFinished = false;

    while ((intByte = stream.ReadByte()) != -1) {
      if ((char)intByte == '\n') {
        continue;
      }
      // Trace for "Content-Length: 5000\r\n\r\n": the first CR sets length to 5000 and the flag,
      // LF is skipped, and the second CR consumes the trailing LF and returns 5000.
      if ((char)intByte == '\r') {
        if (frameHeadFinished) {
          //found the end of frame head
          stream.ReadByte();
          return length;
        }
        if (lineString.StartsWith("Content-Length:")) {
          length = Convert.ToInt32(lineString.Substring("Content-Length:".Length).Trim());
        }
        else {
          lineString = "";
        }
        frameHeadFinished = true;
        continue;
      }
      frameHeadFinished = false;
      lineString += (char)intByte;
    }

    return -1;
  }
}
