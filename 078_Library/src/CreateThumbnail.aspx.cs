/*
 * Serves a resized copy of a picture file named in the query string, or a 404 with an empty body.
 * The source path must lie in the site folder, the house base or a log-and-record data folder.
 * Width and Height bound the thumbnail, 120x80 by default. An optional OutputFilename also saves
 * the thumbnail to disk, allowed only for a signed-in user and a target in the same folders. The
 * encoding follows the source file's extension, with JPEG as the default.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using HouseBaseData.Controls;

public partial class _Library_CreateThumbnail : System.Web.UI.Page 
{
    private void Page_Load(object sender, EventArgs e)
    {
      string lcPath = Request.QueryString["Path"];
      // The path is checked before any file is opened; a missing or outside path ends in a 404.
      if (lcPath == null || !IsInPictureFolder(lcPath))
      {
        ErrorResult();
        return;
      }

      string lcWidth = Request["Width"];
      int lnWidth = 120;
      if (lcWidth != null)
      {
        // A non-numeric Width or Height makes int.Parse throw instead of falling back to the
        // default.
        lnWidth = int.Parse(lcWidth);
      }
      string lcHeight = Request["Height"];
      int lnHeight = 80;
      if (lcHeight != null)
      {
        lnHeight = int.Parse(lcHeight);
      }

      Bitmap loThumb = CreateThumbnail(lcPath,lnWidth,lnHeight);
      if (loThumb == null)
      {
        ErrorResult();
        return;
      }

      string outputFilename = null;
      outputFilename = Request.QueryString["OutputFilename"];
      if (outputFilename != null)
      {
        // An empty identity name means the request is not authenticated.
        if (this.User.Identity.Name == "" || !IsInPictureFolder(outputFilename))
        {
          loThumb.Dispose();
          ErrorResult();
          return;
        }
        try
        {
          loThumb.Save(outputFilename);
        }
        catch
        {
          loThumb.Dispose();
          ErrorResult();
          return;
        }

      }

      // Extensions other than jpg, gif and png keep the page's content type and are encoded as
      // JPEG below.
      if (lcPath.ToLower().EndsWith("jpg"))
      {
        Response.ContentType = "image/jpeg";
      }
      else
      {
        if (lcPath.ToLower().EndsWith("gif"))
        {
          Response.ContentType = "image/gif";
        }
        else if (lcPath.ToLower().EndsWith("png"))
        {
          Response.ContentType = "image/png";
        }
      }

      // Write out the Image using the appropriate format
      ImageFormat loFormat = ImageFormat.Jpeg; // Default
      if (Response.ContentType == "image/gif")
      {
        loFormat = ImageFormat.Gif;
      }
      else if (Response.ContentType == "image/png")
      {
        loFormat = ImageFormat.Png;
      }

      MemoryStream stream = new MemoryStream();
      loThumb.Save(stream, loFormat);
      stream.WriteTo(Response.OutputStream);

      loThumb.Dispose();
    }

    private void ErrorResult()
    {
      // Response.End stops the page, so nothing written afterwards reaches the client.
      Response.Clear();
      Response.StatusCode = 404;
      Response.End();
    }

    /// <summary>
    /// True for a file in the site's folder, the house base or the data folder of a
    /// log-and-record instance: the pictures the site's pages link here.
    /// </summary>
    private bool IsInPictureFolder(string path)
    {
      try
      {
        // Any exception from the path checks or the instance lookup counts as outside, which
        // denies the request.
        return Visi2Helper.IsPathWithin(path, Request.PhysicalApplicationPath) || Visi2Helper.IsPathWithinHouseBasePath(path)
          || HBLogAndRecord.FindAll().Any(instance => Visi2Helper.IsPathWithin(path, instance.DataPath));
      }
      catch
      {
        return false;
      }
    }

    /// <summary>
    /// Returns null when the file can't be loaded as a bitmap or the resize fails; a picture
    /// smaller than the box on both sides comes back unchanged.
    /// </summary>
    public static Bitmap CreateThumbnail(string lcFilename, int lnWidth, int lnHeight)
    {
      // load the image from file
      System.Drawing.Bitmap loBmp = null;
      Bitmap bitmap;
      try
      {
        bitmap = new System.Drawing.Bitmap(lcFilename);
      }
      catch (Exception)
      {
        return null;
      }

      System.Drawing.Imaging.ImageFormat loFormat = bitmap.RawFormat;
      decimal lnRatio;
      int lnNewWidth = 0;
      int lnNewHeight = 0;

      // if the image size is smaller than thumbnail size, return original image
      if (bitmap.Width < lnWidth && bitmap.Height < lnHeight)
      {
        return bitmap;
      }

      // calculate the resizing factor
      if (bitmap.Width > bitmap.Height)
      {
        lnRatio = (decimal)lnWidth / bitmap.Width;
        lnNewWidth = lnWidth;
        decimal lnTemp = bitmap.Height * lnRatio;
        lnNewHeight = (int)lnTemp;
      }
      else
      {
        lnRatio = (decimal)lnHeight / bitmap.Height;
        lnNewHeight = lnHeight;
        decimal lnTemp = bitmap.Width * lnRatio;
        lnNewWidth = (int)lnTemp;
      }

      try
      {
        // create a new Bitmap the size of the new image
        loBmp = new System.Drawing.Bitmap(lnNewWidth, lnNewHeight);

        System.Drawing.Graphics g = System.Drawing.Graphics.FromImage((System.Drawing.Image)loBmp);
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic;

        // draw the new thumbnail resized
        g.DrawImage(bitmap, 0, 0, lnNewWidth, lnNewHeight);
        // The source is disposed only on this path; in the early return above, the source bitmap
        // itself is the result.
        bitmap.Dispose();
      }
      catch
      {
        return null;
      }

      return loBmp;
    }
}
