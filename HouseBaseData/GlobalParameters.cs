/*
 * Holds process-wide settings for the HouseBase library: the data and template root folders,
 * default formats, a version number and display colors. Values that can differ per web request
 * (data root, language, MMI name) are read first from the ASP.NET session when System.Web is
 * loaded in the AppDomain, otherwise from static fields set by the host. The root and template
 * getters throw until a value is supplied, so HouseBaseRoot and TemplatesRoot (or the session
 * entry) must be set before data access. IsHouseBaseRootSet and IsTemplatesPathSet let callers
 * test this without catching.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Web;

namespace HouseBaseData
{
    public static class GlobalParameters
    {
        /// <summary>
        /// Nothing in this class copies these defaults into _houseBaseRoot or _templatesRoot; the
        /// getters still throw until a setter has run.
        /// </summary>
        public const string DEFAULT_HOUSEBASE_ROOT = "C:\\altaVio\\Data\\HouseBase";

        public const string DEFAULT_TEMPLATES_ROOT = "C:\\altaVio\\Data\\Templates";

        /// <summary>
        /// Backing fields shared by the whole process; null means not set, which makes the matching
        /// getter throw.
        /// </summary>
        private static string _templatesRoot;
        private static string _houseBaseRoot;


        /// <summary>
        /// HBDevice.ActTime uses the same pattern for reading and writing timestamps, and
        /// HouseBaseRoot uses it in its log lines.
        /// </summary>
        public const string DefaultDateTimeFormat = "dd.MM.yyyy HH:mm:ss";

        /// <summary>
        /// Cached answer to whether System.Web is loaded; it is computed on the first read and
        /// never refreshed, so an assembly loaded later does not change it.
        /// </summary>
        private static bool? _hasSession = null;
        private static bool HasSession
        {
            get
            {
                if (!_hasSession.HasValue)
                {
                    _hasSession = AppDomain.CurrentDomain.GetAssemblies().Any(a => a.FullName.StartsWith("System.Web,"));
                }
                return _hasSession.Value;
            }
        }


        /// <summary>
        /// Returns the session entry as a string, or null when there is no current HTTP context or
        /// no session; a non-string entry makes the cast throw InvalidCastException.
        /// </summary>
        public static string GetFromSession(string sessionProperty)
        {
            if (HttpContext.Current != null && HttpContext.Current.Session != null)
            {
                return (string)HttpContext.Current.Session[sessionProperty];
            }
            return null;
        }

        public static bool IsHouseBaseRootSet
        {
            get
            {
                // The static field is checked first, and the session only when System.Web is
                // loaded. An empty string in either place counts as not set, whereas the
                // HouseBaseRoot getter returns a non-null empty session value as it is.
                if (!String.IsNullOrEmpty(_houseBaseRoot)) return true;
                if (HasSession)
                {
                    return !String.IsNullOrEmpty(GetFromSession("HouseBasePath"));
                }
                return false;
            }
        }

        public static bool IsTemplatesPathSet
        {
            get
            {
                try
                {
                    string actValue = TemplatesRoot; // es reicht wenn diese nicht exceptiont
                    return true;
                }
                catch
                {
                    // Any exception from the getter counts as not set; an empty string passes
                    // because the getter only rejects null.
                    return false;
                }
            }
        }



        public static string HouseBaseRoot
        {
            get
            {
                if (HasSession)
                {
                    // A non-null session value takes precedence over the static field, so each web
                    // session can point at its own data root while other callers share
                    // _houseBaseRoot.
                    var sessionRoot = GetFromSession("HouseBasePath");
                    if (sessionRoot != null) return sessionRoot;
                }

                if (_houseBaseRoot == null)
                {
                    // Before throwing, one line with the assembly path and the full call chain is
                    // appended to a per-day log file whose name starts with yyyy-MM-dd. This
                    // happens only if that log folder already exists; the folder is never created
                    // here.
                    if (Directory.Exists(@"C:\altaVio\CloudDataStore\Logs\HouseBaseRoot")) 
                        File.AppendAllText(@"C:\altaVio\CloudDataStore\Logs\HouseBaseRoot\" + DateTime.Now.ToString("yyyy-MM-dd") + "-HouseBaseRoot.txt", DateTime.Now.ToString(DefaultDateTimeFormat) + " - [ERROR] - HouseBaseRoot not set! Called from " + AssemblyFullname + " -> " + GetCallingMethodAndClass() + Environment.NewLine);
                    throw new Exception("HouseBaseData.GlobalParameters.HouseBaseRoot must be set!");
                }
                return _houseBaseRoot;
            }
            set
            {
                _houseBaseRoot = value;
            }
        }

        public static string AssemblyFullname
        {
            get
            {
                try
                {
                    // CodeBase is a file URI; UriBuilder.Path gives its path part, and
                    // UnescapeDataString turns escapes such as %20 back into spaces. Any failure
                    // yields a fixed marker text instead of an exception.
                    var codeBase = Assembly.GetExecutingAssembly().CodeBase;
                    var uri = new UriBuilder(codeBase);
                    string path = Uri.UnescapeDataString(uri.Path);
                    return path;
                }
                catch (Exception)
                {
                    return "AssemblyFullnameNotFound";
                }
            }
        }
        private static string GetCallingMethodAndClass()
        {
            var index = 0;
            // Frame 1 is the caller of this method, so the chain starts at the HouseBaseRoot
            // getter and then walks outward through every caller until GetFrame returns null.
            StackFrame frame = new System.Diagnostics.StackTrace().GetFrame(++index); // skip debugmethodcall 
            MethodBase method = frame.GetMethod();
            string retval = string.Empty;
            while (method != null)
            {
                // Each frame adds "Type->Method, "; a fresh StackTrace is taken on each step and
                // indexed one frame deeper.
                retval += method.DeclaringType + "->" + method.Name + ", ";

                frame = new System.Diagnostics.StackTrace().GetFrame(++index);
                if (frame == null)
                {
                    break;
                }
                method = frame.GetMethod();

            }
            if (string.IsNullOrEmpty(retval)) retval = "<undefined>";
            // TrimEnd removes every trailing comma and space, which drops the separator after the
            // last entry.
            return retval.TrimEnd(", ".ToCharArray());
        }



        public static string TemplatesRoot
        {
            get
            {
                // Null is the only rejected value; an empty string passes.
                if (_templatesRoot == null) throw new Exception("HouseBaseData.GlobalParameters.TemplatesRoot must be set!");
                return _templatesRoot;
            }
            set
            {
                _templatesRoot = value;
            }
        }

        public static string ActualLanguage
        {
            get
            {
                // With System.Web loaded, the session value is returned, and it is null when there
                // is no context, no session or no entry. Without System.Web the getter throws
                // instead.
                if (HasSession)
                {
                    return GetFromSession("Visi2_Language");
                }
                throw new Exception("Trying to read HouseBaseData.GlobalParameters.Visi2_Language, but session and/or value does not exist!");
            }
        }

        public static string MMIName
        {
            get
            {
                // Same rule as ActualLanguage, applied to the Visi2MMIName session entry.
                if (HasSession)
                {
                    return GetFromSession("Visi2MMIName");
                }
                throw new Exception("Trying to read HouseBaseData.GlobalParameters.Visi2MMIName, but session and/or value does not exist!");
            }
        }


        public static bool DisableChangeQueueLogger { get => _disableChangeQueueLogger; set => _disableChangeQueueLogger = value; }
        public static string ApplicationName { get => _applicationName; set => _applicationName = value; }

        public static double CurrentHbVersion
        {
            get { return _currentHbVersion; }
        }
        public static string CurrentHbVersionAsString
        {
            // The format "0.0" always shows one decimal, e.g. 8 becomes "8.0". The separator
            // follows the current culture, so it can read "8,0".
            get { return CurrentHbVersion.ToString("0.0"); }
        }

        private static bool _disableChangeQueueLogger = true;
        private static string _applicationName = "DefaultDisplayNameNotSet";
        /// <summary>
        /// Exposed read-only through CurrentHbVersion; nothing here changes it.
        /// </summary>
        private static double _currentHbVersion = 8;


        /// <summary>
        /// Public mutable field, 50 by default; any code may change it for the whole process.
        /// </summary>
        public static int LimitInMillisFoSlowFileWrites = 50;

        public static Color DefaultBlueColor = Color.FromArgb(225, 175, 77);
        /// <summary>
        /// ToHtml yields #RRGGBB for these unnamed ARGB colors, and the '#' is then stripped, e.g.
        /// (225, 175, 77) gives E1AF4D. The hex strings are computed once during type
        /// initialization, so reassigning a Color field later does not update its hex counterpart.
        /// </summary>
        public static string DefaultBlueColorAsHex = ColorTranslator.ToHtml(DefaultBlueColor).Replace("#", string.Empty);
        public static Color DefaultRedColor = Color.FromArgb(208, 69, 69);
        public static string DefaultRedColorAsHex = ColorTranslator.ToHtml(DefaultRedColor).Replace("#", string.Empty);
        public static Color DefaultRedDarkColor = Color.FromArgb(118, 49, 54);
        public static string DefaultRedDarkColorAsHex = ColorTranslator.ToHtml(DefaultRedDarkColor).Replace("#", string.Empty);
        public static Color DefaultGreenColor = Color.FromArgb(90, 188, 130);
        public static string DefaultGreenColorAsHex = ColorTranslator.ToHtml(DefaultGreenColor).Replace("#", string.Empty);
        public static Color DefaultGreenDarkColor = Color.FromArgb(52, 116, 88);
        public static string DefaultGreenDarkColorAsHex = ColorTranslator.ToHtml(DefaultGreenDarkColor).Replace("#", string.Empty);

    }
}
