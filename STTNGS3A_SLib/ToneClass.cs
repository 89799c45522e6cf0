/*
 * Wraps a COM tone object whose contents are read and written one value at a time by index.
 */
namespace STTNGS3A_SLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E30BCDC7-B311-4D48-BBA4-A80390DFD9E8"), ComImport]
    public class ToneClass : ITone, Tone
    {
        /// <summary>
        /// The index and the value are both shorts, so an index above 32767 cannot be expressed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetByte([In] short nIndex, [In] short nByte);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetByte([In] short nIndex);
    }
}
