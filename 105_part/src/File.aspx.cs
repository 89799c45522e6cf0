/*
 * Sends one file from disk to the browser, chosen by the URL-decoded "File" query value. Page_Load
 * first tries the value as given, then appended to the house base folder, then to the template
 * folder, and takes the first that exists. It refuses the result unless its full path lies under
 * one of those two roots, and under the house root it must also sit in one of four named
 * subfolders. GetSubPathWithin does the containment test and yields the relative part,
 * FileToByteArray loads the whole file, and GetContentType maps the extension of the requested
 * text to a content type before the bytes are written inline.
 */
using System;
using System.IO;
using System.Web;

public partial class _Library_File : Visi2PageBase
{
    /// <summary>
    /// Set at the start of each request to the decoded query text. The resolved disk path is kept
    /// separately in path, so messages, the download name and the content type all come from what
    /// the caller sent.
    /// </summary>
    private string _originalFilPath = string.Empty;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The path arrives in the "File" query value (Visi2Helper.GetImageUrl, the common tab's document
        // links) and may be absolute or relative to one of the two data folders. The same text is used later for the error messages, the download file
        // name and the content type.
        _originalFilPath = HttpUtility.UrlDecode(Request.QueryString["File"]);
        // path is the candidate that the probes below overwrite, while _originalFilPath stays as
        // received.
        var path = _originalFilPath;

        // The probes run in a fixed order and the first existing file wins. For example,
        // "Procs\a.prc" that is not found relative to the process directory becomes HouseBasePath
        // + "Procs\a.prc". The join is plain string concatenation, so it names the intended file
        // only if the base ends with a separator or the value starts with one. A missing query
        // value decodes to null: File.Exists then returns false, and the bare base folders are
        // directories, for which File.Exists is also false, so the request ends in the
        // FileNotFoundException below.
        if (!File.Exists(path))
            path = Visi2Helper.HouseBasePath + _originalFilPath;
        if (!File.Exists(path))
            path = Visi2Helper.TemplatePath + _originalFilPath;
        if (!File.Exists(path))
            throw new FileNotFoundException("FILE NOT FOUND  - There is no file with that name: " + _originalFilPath);
        // Two gates run in a row: first the helper checks on the found path, then a local
        // full-path containment test. A path must pass both to be served, and a failure in either
        // raises the same exception text.
        if (!Visi2Helper.IsPathWithinHouseBasePath(path) && !Visi2Helper.IsPathWithinTemplatesPath(path))
            throw new AccessViolationException("PATH VIOLATION - The path " + _originalFilPath +
                " is not located within the HouseBasePath or TemplatePath.");

        // Each value is the path relative to that root, or null when the file lies outside it.
        // Both can be non-null if one root contains the other, and in that case the house
        // subfolder rule below still applies.
        var houseSubPath = GetSubPathWithin(Visi2Helper.HouseBasePath, path);
        var templateSubPath = GetSubPathWithin(Visi2Helper.TemplatePath, path);
        if (houseSubPath == null && templateSubPath == null)
            throw new AccessViolationException("PATH VIOLATION - The path " + _originalFilPath +
                " is not located within the HouseBasePath or TemplatePath.");

        if (houseSubPath != null)
        {
            // Template files skip this block entirely. A file sitting directly in the house root,
            // such as "a.prc", has no subfolder prefix and is refused. The separator comes from
            // Path.DirectorySeparatorChar, so the prefixes end in the platform separator, which is
            // a backslash on Windows.
            var subPath = houseSubPath;
            // This is a lowercase prefix test on the path relative to the house base. For example,
            // "Procs\a.prc" passes because it starts with "procs\", while "Other\a.prc" is refused.
            if (!subPath.ToLower().StartsWith("xfonts" + Path.DirectorySeparatorChar) && !subPath.ToLower().StartsWith("houseend" + Path.DirectorySeparatorChar) &&
                !subPath.ToLower().StartsWith("procs" + Path.DirectorySeparatorChar) && !subPath.ToLower().StartsWith("blockfiles" + Path.DirectorySeparatorChar))
            {
                throw new AccessViolationException("PATH VIOLATION - The path " + _originalFilPath +
                    " is not located within the allowed Library directory.");
            }
        }

        // The whole file is read into memory, and the content-length header below is taken from
        // the array length rather than from the file on disk.
        var data = FileToByteArray(path);
        // Discards any output already buffered for the page, so the body holds only the file
        // bytes.
        Response.ClearContent();
        Response.AppendHeader("content-length", data.Length.ToString());
        // "inline" asks the browser to show the file rather than save it. The name is the last
        // segment of the requested text, so "Procs\a.prc" is sent as "a.prc".
        Response.AppendHeader("content-disposition", "inline; filename=" + Path.GetFileName(_originalFilPath));
        // The type comes from the requested text's extension, which matches the resolved file's
        // extension because every probe only prefixes a folder.
        Response.ContentType = GetContentType(_originalFilPath);
        Response.BinaryWrite(data);
        Response.Flush();
        // The expiry is 24 hours after the server's local current time, and Public lets shared
        // caches as well as the browser keep the response.
        Response.Cache.SetExpires(DateTime.Now.AddHours(24));
        Response.Cache.SetCacheability(HttpCacheability.Public);
        Response.Cache.SetValidUntilExpires(false);
    }

    /// <summary>
    /// Normalises the base before comparing. A null or empty base means the current directory
    /// ("."), and trailing separators are trimmed and exactly one is added back. So "C:\Data" and
    /// "C:\Data\" both become "C:\Data\", and "C:\DataX\f" does not match it. GetFullPath also
    /// resolves ".." segments: "C:\Data\procs\..\..\x" becomes "C:\x" and returns null. The
    /// comparison ignores case, and a path equal to the bare base folder also returns null because
    /// it lacks the added separator.
    /// </summary>
    private static string GetSubPathWithin(string basePath, string path)
    {
        var fullBase = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        var fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
            ? fullPath.Substring(fullBase.Length)
            : null;
    }

    /// <summary>
    /// Opens the file read-only, asks FileInfo for its length and reads that many bytes through a
    /// BinaryReader. Any exception inside the try is caught and written to the console, and the
    /// method then returns null instead of an array.
    /// </summary>
    public byte[] FileToByteArray(string filename)
    {
        byte[] buff = null;
        try
        {
            var fs = new FileStream(filename, FileMode.Open, FileAccess.Read);
            var br = new BinaryReader(fs);
            // The length is read from a separate FileInfo, not from the open stream, and is cast
            // to int for ReadBytes.
            var numBytes = new FileInfo(filename).Length;
            buff = br.ReadBytes((int) numBytes);
            // The stream is closed and disposed before the reader is closed. Both close calls are
            // skipped if an exception is thrown earlier in the try.
            fs.Close();
            fs.Dispose();
            br.Close();
        }
        catch (Exception exp)
        {
            Console.WriteLine("Error in FileToByteArray: ", exp);
        }
        return buff;
    }

    /// <summary>
    /// Maps a file extension to a Content-Type string with one switch. Several extensions share a
    /// case group and so return the same type, for example ".jpg", ".jpeg", ".jpe", ".jif" and
    /// ".jfif" all give "image/jpeg". Any extension not listed, and a name with no extension, falls
    /// through to the default.
    /// </summary>
    private static string GetContentType(string path)
    {
        // The extension is lowercased before matching, so "photo.JPEG" yields ".jpeg" and then
        // "image/jpeg". A name without a dot yields an empty string, which matches no case.
        switch (Path.GetExtension(path).ToLower())
        {
            case ".3ds":
                return "image/3ds";
            case ".3dm":
                return "image/3dm";
            case ".amn":
                return "image/amn";
            case ".ani":
                return "image/ani";
            case ".arw":
                return "image/arw";
            case ".bay":
                return "image/bay";
            case ".bfx":
                return "image/bfx";
            case ".bm":
                return "image/bm";
            case ".bmp":
            case ".dib":
                return "image/bmp";
            case ".btf":
                return "image/btf";
            case ".bw":
                return "image/bw";
            case ".cam":
                return "image/cam";
            case ".cd5":
                return "image/cd5";
            case ".cin":
                return "image/cin";
            case ".cit":
                return "image/cit";
            case ".clp":
                return "image/clp";
            case ".clr":
                return "image/clr";
            case ".cur":
                return "image/cur";
            case ".dc2":
                return "image/dc2";
            case ".dcm":
                return "image/DCMM";
            case ".dcr":
                return "image/dcr";
            case ".dds":
                return "image/dds";
            case ".dicom":
                return "image/DCMM";
            case ".dng":
                return "image/dng";
            case ".drw":
                return "image/drw";
            case ".dvl":
                return "image/dvl";
            case ".ecw":
                return "image/ecw";
            case ".emf":
                return "image/emf";
            case ".eps":
            case ".ps":
                return "image/eps";
            case ".erf":
                return "image/erf";
            case ".exr":
                return "image/exr";
            case ".fac":
                return "image/fac";
            case ".fax":
                return "image/fax";
            case ".fff":
                return "image/fff";
            case ".flc":
                return "image/flc";
            case ".flh":
                return "image/flh";
            case ".fli":
                return "image/fli";
            case ".flv":
                return "video/flv";
            case ".g3":
                return "image/g3";
            case ".gif":
                return "image/gif";
            case ".gmff":
                return "image/gmff";
            case ".gp4":
                return "image/gp4";
            case ".hdr":
                return "image/hdr";
            case ".hsf":
            case ".hrf":
                return "image/hsf";
            case ".hsi":
            case ".hrd":
                return "image/hsi";
            // Only ".htm" maps to "text/html" here. ".html" belongs to the next group and returns
            // a different string.
            case ".htm":
                return "text/html";
            case ".html":
            case ".jhc":
            case ".jsc":
                return "image/html";
            case ".iax":
                return "image/iax";
            case ".ic3":
                return "image/ic3";
            case ".ico":
                return "image/ico";
            case ".icon":
                return "image/icon";
            case ".irs":
                return "image/irs";
            case ".jas":
                return "image/jas";
            case ".jb2":
                return "image/jb2";
            case ".jif":
            case ".jfif":
            case ".jpe":
            case ".jpeg":
            case ".jpg":
                return "image/jpeg";
            case ".jp2":
                return "image/jp2";
            case ".jbig":
            case ".jbig2":
                return "image/JBIG";
            case ".jng":
                return "image/jng";
            case ".jps":
                return "image/jps";
            case ".jpx":
                return "image/jpx";
            case ".jxl":
                return "image/jxl";
            case ".kdc":
                return "image/kdc";
            case ".koa":
                return "image/koa";
            case ".lbm":
                return "image/lbm";
            case ".ljp":
                return "image/ljp";
            case ".lss":
                return "image/lss";
            case ".mac":
                return "image/mac";
            case ".map":
                return "image/map";
            case ".max":
                return "image/max";
            case ".mdl":
                return "image/mdl";
            case ".mef":
                return "image/mef";
            case ".mif":
                return "image/mif";
            case ".mng":
                return "image/mng";
            case ".mrw":
                return "image/mrw";
            case ".msp":
                return "image/msp";
            case ".nib":
                return "image/nib";
            case ".nct":
                return "image/nct";
            case ".neo":
                return "image/neo";
            case ".nrrd":
                return "image/nhrd";
            case ".nol":
                return "image/nol";
            case ".nsk":
                return "image/nsk";
            case ".nif":
                return "image/nsfnif";
            case ".nsr":
                return "image/nsr";
            case ".nef":
                return "image/nsfnef";
            case ".orf":
                return "image/orf";
            case ".osb":
                return "image/osb";
            case ".pbm":
                return "image/pbm";
            case ".pbw":
                return "image/pbw";
            case ".pc":
                return "image/pc";
            case ".pcd":
                return "image/pcd";
            case ".pcf":
                return "image/pcf";
            case ".pcx":
                return "image/pcx";
            case ".pct":
                return "image/pct";
            // A few entries return non-image types, such as this one and the video, audio and XML
            // entries further down. Most cases return "image/" followed by a name.
            case ".pdf":
                return "application/pdf";
            case ".pdd":
                return "image/pdd";
            case ".pe4":
                return "image/pe4";
            case ".pef":
                return "image/pef";
            case ".pgf":
                return "image/pgf";
            case ".pgm":
                return "image/pgm";
            case ".pic":
                return "image/pic";
            case ".pict":
            case ".pct1":
            case ".pct2":
            case ".pict1":
            case ".pict2":
            case ".pict3":
                return "image/pict";
            case ".pmb":
                return "image/pmb";
            case ".png":
                return "image/png";
            case ".pnm":
                return "image/pnm";
            case ".pntg":
                return "image/pntg";
            case ".ppm":
                return "image/ppm";
            case ".psd":
                return "image/psd";
            case ".psdx":
                return "image/psdx";
            case ".pxn":
                return "image/pxn";
            case ".pxr":
                return "image/pxr";
            case ".pxm":
                return "image/pxm";
            case ".qtk":
                return "image/qtk";
            case ".ra":
                return "image/ra";
            case ".rad":
                return "image/rad";
            case ".ras":
                return "image/ras";
            case ".raw":
                return "image/raw";
            case ".rgl":
                return "image/rgl";
            case ".rla":
                return "image/rla";
            case ".rle":
                return "image/rle";
            case ".rcd":
            case ".rcl":
            case ".rdc":
            case ".rds":
            case ".rem":
            case ".rez":
            case ".rom":
            case ".rums":
            case ".ruv":
                return "image/rpg";
            case ".saf":
                return "image/saf";
            case ".sam":
                return "image/sam";
            case ".sct":
                return "image/sct";
            case ".sdt":
                return "image/sdt";
            case ".sfc":
            case ".sfw":
                return "image/sfc";
            case ".sfd":
                return "image/sfd";
            case ".sfw2":
                return "image/sfwScreenFlash";
            case ".sfw3":
                return "image/sfw3";
            case ".sfw4":
                return "image/sfw4";
            case ".sfx":
                return "image/sfx";
            case ".sgi":
                return "image/sgi";
            case ".shp":
                return "image/shp";
            case ".sr":
                return "image/sm";
            case ".spp":
                return "image/spp";
            case ".sr2":
                return "image/sr2";
            case ".srf":
                return "image/srf";
            case ".ssf":
                return "image/ssf";
            case ".stm":
                return "image/stm";
            case ".stp":
                return "image/stp";
            case ".sun":
                return "image/sun";
            case ".sxf":
                return "image/sxf";
            case ".svg":
                return "image/svg";
            case ".tdi":
                return "image/tdi";
            case ".tds":
                return "image/tds";
            case ".tga":
                return "image/tga";
            case ".tif":
            case ".tiff":
                return "image/tiff";
            case ".uls":
                return "image/uls";
            case ".v21":
                return "image/v21";
            case ".vda":
                return "image/vda";
            case ".vws":
                return "image/vws";
            case ".vwx":
                return "image/vwx";
            case ".w31":
                return "image/w31";
            case ".wap":
                return "image/wap";
            case ".wav":
                return "audio/wav";
            case ".wbm":
                return "image/wbm";
            case ".wbmp":
                return "image/wbmp";
            case ".wda":
                return "image/wda";
            case ".wmf":
            case ".wmz":
            case ".xwmf":
                return "image/wmf";
            case ".webp":
                return "image/WEBP";
            case ".wpd":
                return "image/wpd";
            case ".wpg":
                return "image/wpg";
            case ".wrl":
                return "image/wrl";
            case ".wsv":
                return "image/wsv";
            case ".wvl":
                return "image/wvl";
            case ".x3d":
                return "image/x3d";
            case ".xaf":
                return "image/xaf";
            case ".xar":
                return "image/xar";
            case ".xbd":
            case ".xbk":
                return "image/xbd";
            case ".xbm":
                return "image/xbm";
            case ".xcf":
                return "image/xcf";
            case ".xml":
                return "image/xml";
            case ".xpm":
                return "image/xpm";
            case ".xsr":
                return "image/xsr";
            // These three extensions share "text/xml", while ".xml" above returns its own string.
            case ".rss":
            case ".xplog":
            case ".xslt":
                return "text/xml";
            case ".xwd":
                return "image/xwd";
            // Unlisted extensions, for example ".txt" or ".prc", are sent as "text/html".
            default:
                return "text/html";
        }
    }
}
