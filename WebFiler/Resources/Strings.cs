using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Globalization;
using System.Resources;
using System.Runtime.CompilerServices;

namespace WebFiler.Resources
{
    [GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), DebuggerNonUserCode]
    internal class Strings
    {
        private static ResourceManager resourceMan;

        private static CultureInfo resourceCulture;

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal Strings()
        {
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static ResourceManager ResourceManager
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                if (object.ReferenceEquals(resourceMan, null))
                {
                    ResourceManager temp = new ResourceManager("WebFiler.Resources.Strings", typeof(Strings).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static CultureInfo Culture
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return resourceCulture;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                resourceCulture = value;
            }
        }

        internal static string Accessed
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Accessed", resourceCulture);
            }
        }

        internal static string Actions
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Actions", resourceCulture);
            }
        }

        internal static string BorderCollapse
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("BorderCollapse", resourceCulture);
            }
        }

        internal static string CantCreateTable
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("CantCreateTable", resourceCulture);
            }
        }

        internal static string Collapse
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Collapse", resourceCulture);
            }
        }

        internal static string ContentDisposition
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("ContentDisposition", resourceCulture);
            }
        }

        internal static string ContentDispositionAttachment
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("ContentDispositionAttachment", resourceCulture);
            }
        }

        internal static string ContentType
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("ContentType", resourceCulture);
            }
        }

        internal static string Copyright
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Copyright", resourceCulture);
            }
        }

        internal static string Copyright_CSS
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Copyright_CSS", resourceCulture);
            }
        }

        internal static string Delete
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Delete", resourceCulture);
            }
        }

        internal static string DeleteMessage
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("DeleteMessage", resourceCulture);
            }
        }

        internal static string DeleteUrl
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("DeleteUrl", resourceCulture);
            }
        }

        internal static string FFS0
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FFS0", resourceCulture);
            }
        }

        internal static string FFSB
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FFSB", resourceCulture);
            }
        }

        internal static string FFSGB
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FFSGB", resourceCulture);
            }
        }

        internal static string FFSKB
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FFSKB", resourceCulture);
            }
        }

        internal static string FFSMB
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FFSMB", resourceCulture);
            }
        }

        internal static string FileIsReadOnly
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FileIsReadOnly", resourceCulture);
            }
        }

        internal static string FileOpen
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FileOpen", resourceCulture);
            }
        }

        internal static string FivePX
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FivePX", resourceCulture);
            }
        }

        internal static string Folder
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Folder", resourceCulture);
            }
        }

        internal static string FolderNotFound
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FolderNotFound", resourceCulture);
            }
        }

        internal static string FolderUpText
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("FolderUpText", resourceCulture);
            }
        }

        internal static string IsReadOnly
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("IsReadOnly", resourceCulture);
            }
        }

        internal static string JSConfirm
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("JSConfirm", resourceCulture);
            }
        }

        internal static string Modified
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Modified", resourceCulture);
            }
        }

        internal static string Name
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Name", resourceCulture);
            }
        }

        internal static string NewObjectPath
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("NewObjectPath", resourceCulture);
            }
        }

        internal static string OnClick
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("OnClick", resourceCulture);
            }
        }

        internal static string PaddingRight
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("PaddingRight", resourceCulture);
            }
        }

        internal static string Period
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Period", resourceCulture);
            }
        }

        internal static string PNG_DELETE
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("PNG_DELETE", resourceCulture);
            }
        }

        internal static string PNG_FILE
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("PNG_FILE", resourceCulture);
            }
        }

        internal static string PNG_FOLDER
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("PNG_FOLDER", resourceCulture);
            }
        }

        internal static string PNG_FOLDER_UP
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("PNG_FOLDER_UP", resourceCulture);
            }
        }

        internal static string PNG_RENAME
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("PNG_RENAME", resourceCulture);
            }
        }

        internal static string QSF
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("QSF", resourceCulture);
            }
        }

        internal static string QSM
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("QSM", resourceCulture);
            }
        }

        internal static string QSO
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("QSO", resourceCulture);
            }
        }

        internal static string QSR
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("QSR", resourceCulture);
            }
        }

        internal static string QSX
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("QSX", resourceCulture);
            }
        }

        internal static string Rename
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Rename", resourceCulture);
            }
        }

        internal static string RenameLabel
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RenameLabel", resourceCulture);
            }
        }

        internal static string RenameUrl
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RenameUrl", resourceCulture);
            }
        }

        internal static string Return
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Return", resourceCulture);
            }
        }

        internal static string RO
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RO", resourceCulture);
            }
        }

        internal static string Root
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Root", resourceCulture);
            }
        }

        internal static string RootNavigate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RootNavigate", resourceCulture);
            }
        }

        internal static string RRHome
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RRHome", resourceCulture);
            }
        }

        internal static string RRNewFile
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RRNewFile", resourceCulture);
            }
        }

        internal static string RRNewFolder
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RRNewFolder", resourceCulture);
            }
        }

        internal static string RRRefresh
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RRRefresh", resourceCulture);
            }
        }

        internal static string RRUpload
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("RRUpload", resourceCulture);
            }
        }

        internal static string Size
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Size", resourceCulture);
            }
        }

        internal static string STYLE_LINK
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("STYLE_LINK", resourceCulture);
            }
        }

        internal static string STYLES
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("STYLES", resourceCulture);
            }
        }

        internal static string ThreePX
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("ThreePX", resourceCulture);
            }
        }

        internal static string Title
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Title", resourceCulture);
            }
        }

        internal static string Type
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Type", resourceCulture);
            }
        }

        internal static string Unknown
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return ResourceManager.GetString("Unknown", resourceCulture);
            }
        }
    }
}
