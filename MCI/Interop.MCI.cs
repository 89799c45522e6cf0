namespace MCI
{
    using System.Runtime.InteropServices;

    // Declarations of the Microsoft Multimedia Control type library (MCI32.OCX), as far as the
    // AxMMControl wrapper (204) uses them. GUIDs and DispIds are those of the type library.

    /// <summary>
    /// The OLE data object passed with the control's drag-and-drop events (its IVBDataObject).
    /// </summary>
    [ComImport]
    [Guid("2334D2B1-713E-11CF-8AE5-00AA00C00905")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DataObject
    {
    }

    /// <summary>
    /// Event interface of the control.
    /// </summary>
    [ComImport]
    [Guid("C1A8AF27-1257-101B-8FB0-0020AF039CA3")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DmciEvents
    {
        [DispId(38)]
        void Done(ref short NotifyCode);

        [DispId(1)]
        void BackClick(ref short Cancel);

        [DispId(2)]
        void PrevClick(ref short Cancel);

        [DispId(3)]
        void NextClick(ref short Cancel);

        [DispId(4)]
        void PlayClick(ref short Cancel);

        [DispId(5)]
        void PauseClick(ref short Cancel);

        [DispId(6)]
        void StepClick(ref short Cancel);

        [DispId(7)]
        void StopClick(ref short Cancel);

        [DispId(8)]
        void RecordClick(ref short Cancel);

        [DispId(9)]
        void EjectClick(ref short Cancel);

        [DispId(10)]
        void PrevGotFocus();

        [DispId(11)]
        void PrevLostFocus();

        [DispId(12)]
        void NextGotFocus();

        [DispId(13)]
        void NextLostFocus();

        [DispId(14)]
        void PlayGotFocus();

        [DispId(15)]
        void PlayLostFocus();

        [DispId(16)]
        void PauseGotFocus();

        [DispId(17)]
        void PauseLostFocus();

        [DispId(18)]
        void BackGotFocus();

        [DispId(19)]
        void BackLostFocus();

        [DispId(20)]
        void StepGotFocus();

        [DispId(21)]
        void StepLostFocus();

        [DispId(22)]
        void StopLostFocus();

        [DispId(23)]
        void StopGotFocus();

        [DispId(24)]
        void RecordGotFocus();

        [DispId(25)]
        void RecordLostFocus();

        [DispId(26)]
        void EjectGotFocus();

        [DispId(27)]
        void EjectLostFocus();

        [DispId(28)]
        void StatusUpdate();

        [DispId(29)]
        void NextCompleted(ref int Errorcode);

        [DispId(30)]
        void PlayCompleted(ref int Errorcode);

        [DispId(31)]
        void PauseCompleted(ref int Errorcode);

        [DispId(32)]
        void BackCompleted(ref int Errorcode);

        [DispId(33)]
        void StepCompleted(ref int Errorcode);

        [DispId(34)]
        void StopCompleted(ref int Errorcode);

        [DispId(35)]
        void RecordCompleted(ref int Errorcode);

        [DispId(36)]
        void EjectCompleted(ref int Errorcode);

        [DispId(37)]
        void PrevCompleted(ref int Errorcode);

        [DispId(1550)]
        void OLEStartDrag(ref DataObject Data, ref int AllowedEffects);

        [DispId(1551)]
        void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors);

        [DispId(1552)]
        void OLESetData(ref DataObject Data, ref short DataFormat);

        [DispId(1553)]
        void OLECompleteDrag(ref int Effect);

        [DispId(1554)]
        void OLEDragOver(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float X, ref float Y, ref short State);

        [DispId(1555)]
        void OLEDragDrop(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float X, ref float Y);
    }
}
