/*
 * Declares the .NET view of a COM video capture control's outgoing event interface, one delegate
 * type per event, and three option enums. The control raises an event by calling IDispatch::Invoke
 * on a sink object that implements _DVideoCapXEvents, and it picks the method by DispId. The
 * delegates mirror those signatures so .NET code can subscribe with the same argument lists.
 * Parameters passed by ref let a handler write a value back to the control before the call
 * returns. Warning 1591 is silenced because these public members carry no XML doc comments.
 */
#pragma warning disable 1591

namespace VIDEOCAPXLib
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System;
    using stdole;
    
    
    /// <summary>
    /// Because the interface is IDispatch-only, calls reach it through Invoke by DispId rather than
    /// by vtable slot. So the order of the methods below does not affect binding, but every DispId
    /// and the Guid must match what the control's type library declares.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("912FB006-DD9A-11D3-BD8D-DAAFCB8D9378")]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DVideoCapXEvents
    {
        
        /// <summary>
        /// MethodImpl with InternalCall and MethodCodeType.Runtime means there is no managed body;
        /// the runtime supplies the call path for each method in this interface.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CaptureStart();
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CaptureEnd();
        
        /// <summary>
        /// The DispIds -600 to -607 are the standard OLE stock event identifiers for Click,
        /// DblClick, KeyDown, KeyPress, KeyUp, MouseDown, MouseMove and MouseUp. Positive DispIds
        /// are the control's own events.
        /// </summary>
        [DispId(-600)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Click();
        
        [DispId(-601)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DblClick();
        
        /// <summary>
        /// FromAddress arrives as a BSTR that is marshaled to a managed string. Cancel is passed by
        /// reference, so whatever value the handler assigns is returned to the control when the
        /// call completes.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ConnectionRequest([MarshalAs(UnmanagedType.BStr)] string FromAddress, ref int Cancel);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PlayerEnd();
        
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PlayerChangeState(int NewState);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RecompressCompleted();
        
        /// <summary>
        /// Button and Shift are 16-bit values. The ComAliasName attributes mark x and y as OLE
        /// pixel coordinates, which are marshaled as plain 32-bit ints.
        /// </summary>
        [DispId(-605)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        [DispId(-606)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        [DispId(-607)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// KeyCode is by reference, so a handler can replace the key code the control receives
        /// back; Shift is input only.
        /// </summary>
        [DispId(-602)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyDown(ref short KeyCode, short Shift);
        
        [DispId(-603)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyPress(ref short KeyAscii);
        
        [DispId(-604)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyUp(ref short KeyCode, short Shift);
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void FullscreenLost();
        
        /// <summary>
        /// This follows the same by-ref Cancel pattern as ConnectionRequest and HTTPUploadProgress,
        /// with the integer nPercent passed in alongside it.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RecompressProgress(int nPercent, ref int Cancel);
        
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CaptureReady();
        
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeviceLost();
        
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NewFrame();
        
        /// <summary>
        /// Status and hr are passed through as raw ints. PreserveSig means nothing here converts
        /// them to exceptions or enum values.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnStatus(int Status, int hr);
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void HTTPUploadProgress(int Percent, ref int Cancel);
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ConnectionClosed([MarshalAs(UnmanagedType.BStr)] string RemoteAddress, int ErrorCode);
    }

    /// <summary>
    /// ComVisible(false) keeps these delegate types out of any COM export of this assembly; they
    /// exist only for managed subscribers. Each one has the same parameter list as the interface
    /// method it shares a name with.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_CaptureEndEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_CaptureReadyEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_CaptureStartEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_ClickEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_ConnectionClosedEventHandler([MarshalAs(UnmanagedType.BStr)] string RemoteAddress, int ErrorCode);
    
    /// <summary>
    /// The delegate keeps the ref on Cancel, so a value a subscriber assigns can travel back
    /// through the sink to the control.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_ConnectionRequestEventHandler([MarshalAs(UnmanagedType.BStr)] string FromAddress, ref int Cancel);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_DblClickEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_DeviceLostEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_FullscreenLostEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_HTTPUploadProgressEventHandler(int Percent, ref int Cancel);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_KeyPressEventHandler(ref short KeyAscii);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_NewFrameEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_OnStatusEventHandler(int Status, int hr);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_PlayerChangeStateEventHandler(int NewState);
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_PlayerEndEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_RecompressCompletedEventHandler();
    
    [ComVisible(false)]
    public delegate void _DVideoCapXEvents_RecompressProgressEventHandler(int nPercent, ref int Cancel);
    
    /// <summary>
    /// Every member has an explicit value because the integer is what crosses the COM boundary.
    /// Renumbering a member would send the control a different option. For example, vcxPreviewOnly
    /// must stay 2.
    /// </summary>
    public enum vcxUseVideoFilterEnum
    {
        
        vcxNo = 0,
        
        vcxBoth = 1,
        
        vcxPreviewOnly = 2,
        
        vcxGrabOnly = 3,
    }
    
    /// <summary>
    /// The values 0 to 4 are the integers the control accepts for its renderer choice, with 0
    /// meaning the system default.
    /// </summary>
    public enum vcxVideoRendererEnum
    {
        
        vcxSystemDefaultRenderer = 0,
        
        vcxVMR9 = 1,
        
        vcxVMR7 = 2,
        
        vcxGDI = 3,
        
        vcxDeckLinkVideoRenderer = 4,
    }
    
    /// <summary>
    /// 0 selects no deinterlacing. The other two values must keep the numbers the control expects.
    /// </summary>
    public enum vcxUseDeinterlaceEnum
    {
        
        vcxNone = 0,
        
        vcxSimple = 1,
        
        vcxBob = 2,
    }
}
#pragma warning restore 1591
