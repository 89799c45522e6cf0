/*
 * Exposes bitmaps embedded in the assembly's resources as static properties. One shared
 * ResourceManager is built on first use and cached. Each bitmap getter gets a resource key from
 * StringResources.StringTable.GetString at a fixed index, then fetches that object for the current
 * Culture and casts it to Bitmap. Setting Culture first changes which localized resource set later
 * lookups read.
 */
namespace Interface_RalneTo
{
    [System.Diagnostics.DebuggerNonUserCode, System.CodeDom.Compiler.GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
    public class Res_Pics
    {
        /// <summary>
        /// Starts as null, which makes GetObject use the thread's current UI culture. Every bitmap
        /// getter passes this value.
        /// </summary>
        private static System.Globalization.CultureInfo resourceCulture;
        /// <summary>
        /// Cached manager. The ResourceManager getter fills it once, and every later call returns
        /// the same instance.
        /// </summary>
        private static System.Resources.ResourceManager resourceMan;

        /// <summary>
        /// The constructor is internal and the class has no instance members, so callers outside
        /// the assembly use only the static properties.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal Res_Pics()
        {
        }

        [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)]
        public static System.Resources.ResourceManager ResourceManager
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                // Lazy creation. The manager is built only when a getter first needs it, and the
                // reference check stops it being rebuilt on later calls.
                if (object.ReferenceEquals(resourceMan, null))
                {
                    // The base name must match the embedded resource set's name in this assembly.
                    // If it does not, lookups throw MissingManifestResourceException.
                    System.Resources.ResourceManager manager = new System.Resources.ResourceManager("Interface_RalneTo.Res_Pics", typeof(Res_Pics).Assembly);
                    resourceMan = manager;
                }
                return resourceMan;
            }
        }

        public static System.Drawing.Bitmap BarBalance
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                // GetObject returns null for a missing key, so the cast then yields null. A stored
                // object that is not a Bitmap makes the cast throw InvalidCastException.
                object obj2 = ResourceManager.GetObject(StringResources.StringTable.GetString(0), resourceCulture);
                return (System.Drawing.Bitmap) obj2;
            }
        }

        public static System.Drawing.Bitmap BarVoume
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                // Uses the same lookup as BarBalance, with the key taken from string-table index
                // 0x18.
                object obj2 = ResourceManager.GetObject(StringResources.StringTable.GetString(0x18), resourceCulture);
                return (System.Drawing.Bitmap) obj2;
            }
        }

        public static System.Drawing.Bitmap Bg_Licht
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                object obj2 = ResourceManager.GetObject(StringResources.StringTable.GetString(0x2c), resourceCulture);
                return (System.Drawing.Bitmap) obj2;
            }
        }

        public static System.Drawing.Bitmap Clock1
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                object obj2 = ResourceManager.GetObject(StringResources.StringTable.GetString(0x40), resourceCulture);
                return (System.Drawing.Bitmap) obj2;
            }
        }

        [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)]
        public static System.Globalization.CultureInfo Culture
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return resourceCulture;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                resourceCulture = value;
            }
        }

        public static System.Drawing.Bitmap altaVio_Col
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                // This key comes from decimal index 80, while most other getters write their
                // indices in hex.
                object obj2 = ResourceManager.GetObject(StringResources.StringTable.GetString(80), resourceCulture);
                return (System.Drawing.Bitmap) obj2;
            }
        }

        public static System.Drawing.Bitmap altaVio_SW
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                object obj2 = ResourceManager.GetObject(StringResources.StringTable.GetString(0x6a), resourceCulture);
                return (System.Drawing.Bitmap) obj2;
            }
        }

        public static System.Drawing.Bitmap BradeTixBig
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                // This is the last getter. Its key comes from index 130 and it follows the same
                // null and cast rules as the others.
                object obj2 = ResourceManager.GetObject(StringResources.StringTable.GetString(130), resourceCulture);
                return (System.Drawing.Bitmap) obj2;
            }
        }
    }
}
