/*
 * Relays notifications from a COM event interface to raise methods on an owning control. Each sink
 * method in the multicaster copies its incoming arguments into a matching event object with public
 * fields. It passes that object, with the owner as sender, to the owner's raise method. It then
 * writes every field back into the matching ref parameter, so values changed during the raise,
 * such as a cancel flag or a drag effect, return to the caller. Focus and status notifications
 * carry no data and use plain EventArgs. The payload classes and delegate types at the end define
 * what those objects hold and the handler signatures that receive them.
 */
#pragma warning disable 1591

namespace AxMCI
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using MCI;

    /// <summary>
    /// With ClassInterfaceType.None, COM gets no class interface for this type, so COM callers
    /// reach its methods only through the DmciEvents interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxMMControlEventMulticaster : DmciEvents
    {
        /// <summary>
        /// The one owner that every sink method forwards to and passes as sender. Only the
        /// constructor assigns it, and it is never reassigned here, so all notifications from one
        /// multicaster reach the same control.
        /// </summary>
        private AxMMControl parent;

        /// <summary>
        /// No null check is made, so a null parent is only noticed as a NullReferenceException when
        /// the first notification arrives, not at construction.
        /// </summary>
        public AxMMControlEventMulticaster(AxMMControl parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Each Completed method follows three steps: copy in, raise, copy out. Example: errorcode
        /// arrives as 0. If e.errorcode is 5 when the raise returns, whether set directly or by a
        /// handler given e, the caller's variable holds 5. If nothing touches it, the original 0 is
        /// written back unchanged.
        /// </summary>
        public virtual void BackCompleted(ref int errorcode)
        {
            DmciEvents_BackCompletedEvent e = new DmciEvents_BackCompletedEvent(errorcode);
            parent.RaiseOnBackCompleted(parent, e);
            // The copy-back must come after the raise. Moving it earlier would write the value
            // back before anything could change it, and every change would be lost.
            errorcode = e.errorcode;
        }

        /// <summary>
        /// Same copy-in, raise, copy-out round trip as BackCompleted, for the step notification.
        /// </summary>
        public virtual void StepCompleted(ref int errorcode)
        {
            DmciEvents_StepCompletedEvent e = new DmciEvents_StepCompletedEvent(errorcode);
            parent.RaiseOnStepCompleted(parent, e);
            errorcode = e.errorcode;
        }

        public virtual void StopCompleted(ref int errorcode)
        {
            DmciEvents_StopCompletedEvent e = new DmciEvents_StopCompletedEvent(errorcode);
            parent.RaiseOnStopCompleted(parent, e);
            errorcode = e.errorcode;
        }

        /// <summary>
        /// Same round trip for the record notification; the sink passes the value along and does
        /// not interpret it.
        /// </summary>
        public virtual void RecordCompleted(ref int errorcode)
        {
            DmciEvents_RecordCompletedEvent e = new DmciEvents_RecordCompletedEvent(errorcode);
            parent.RaiseOnRecordCompleted(parent, e);
            errorcode = e.errorcode;
        }

        public virtual void EjectCompleted(ref int errorcode)
        {
            DmciEvents_EjectCompletedEvent e = new DmciEvents_EjectCompletedEvent(errorcode);
            parent.RaiseOnEjectCompleted(parent, e);
            errorcode = e.errorcode;
        }

        public virtual void PrevCompleted(ref int errorcode)
        {
            DmciEvents_PrevCompletedEvent e = new DmciEvents_PrevCompletedEvent(errorcode);
            parent.RaiseOnPrevCompleted(parent, e);
            errorcode = e.errorcode;
        }

        /// <summary>
        /// Both values are written back. If e.data is replaced with another DataObject reference
        /// during the raise, the caller receives the new reference, not only changes made to the
        /// original object.
        /// </summary>
        public virtual void OLEStartDrag(ref MCI.DataObject data, ref int allowedEffects)
        {
            DmciEvents_OLEStartDragEvent e = new DmciEvents_OLEStartDragEvent(data, allowedEffects);
            parent.RaiseOnOLEStartDrag(parent, e);
            data = e.data;
            allowedEffects = e.allowedEffects;
        }

        /// <summary>
        /// The int effect and the bool defaultCursors both go back to the caller after the raise,
        /// in the same order they were copied in.
        /// </summary>
        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            DmciEvents_OLEGiveFeedbackEvent e = new DmciEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            parent.RaiseOnOLEGiveFeedback(parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }

        /// <summary>
        /// dataFormat is a short and round-trips like data. A changed format value or a replaced
        /// data reference both reach the caller.
        /// </summary>
        public virtual void OLESetData(ref MCI.DataObject data, ref short dataFormat)
        {
            DmciEvents_OLESetDataEvent e = new DmciEvents_OLESetDataEvent(data, dataFormat);
            parent.RaiseOnOLESetData(parent, e);
            data = e.data;
            dataFormat = e.dataFormat;
        }

        /// <summary>
        /// Only the effect value crosses in either direction for the end of a drag.
        /// </summary>
        public virtual void OLECompleteDrag(ref int effect)
        {
            DmciEvents_OLECompleteDragEvent e = new DmciEvents_OLECompleteDragEvent(effect);
            parent.RaiseOnOLECompleteDrag(parent, e);
            effect = e.effect;
        }

        /// <summary>
        /// All seven arguments are copied into the payload and all seven are written back,
        /// coordinates and button or shift values included. A field added to the payload class must
        /// be added to both the constructor call and the copy-back here, or its value will not make
        /// the round trip.
        /// </summary>
        public virtual void OLEDragOver(ref MCI.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            DmciEvents_OLEDragOverEvent e = new DmciEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            parent.RaiseOnOLEDragOver(parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
            state = e.state;
        }

        /// <summary>
        /// Same as OLEDragOver but with six values and no state. Keep the constructor call and the
        /// copy-back in step with the payload's fields.
        /// </summary>
        public virtual void OLEDragDrop(ref MCI.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            DmciEvents_OLEDragDropEvent e = new DmciEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            parent.RaiseOnOLEDragDrop(parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        /// <summary>
        /// The short notifyCode makes the same round trip as the errorcode values, copied back only
        /// after the raise returns.
        /// </summary>
        public virtual void Done(ref short notifyCode)
        {
            DmciEvents_DoneEvent e = new DmciEvents_DoneEvent(notifyCode);
            parent.RaiseOnDone(parent, e);
            notifyCode = e.notifyCode;
        }

        /// <summary>
        /// Each Click method passes a short cancel value. Whatever value is in e.cancel after the
        /// raise goes back to the caller unchanged, and the sink itself never tests it. Any meaning
        /// for zero or nonzero belongs to the caller.
        /// </summary>
        public virtual void BackClick(ref short cancel)
        {
            DmciEvents_BackClickEvent e = new DmciEvents_BackClickEvent(cancel);
            parent.RaiseOnBackClick(parent, e);
            cancel = e.cancel;
        }

        public virtual void PrevClick(ref short cancel)
        {
            DmciEvents_PrevClickEvent e = new DmciEvents_PrevClickEvent(cancel);
            parent.RaiseOnPrevClick(parent, e);
            cancel = e.cancel;
        }

        /// <summary>
        /// Same cancel round trip as BackClick, for the next button.
        /// </summary>
        public virtual void NextClick(ref short cancel)
        {
            DmciEvents_NextClickEvent e = new DmciEvents_NextClickEvent(cancel);
            parent.RaiseOnNextClick(parent, e);
            cancel = e.cancel;
        }

        /// <summary>
        /// Same cancel round trip, for the play button.
        /// </summary>
        public virtual void PlayClick(ref short cancel)
        {
            DmciEvents_PlayClickEvent e = new DmciEvents_PlayClickEvent(cancel);
            parent.RaiseOnPlayClick(parent, e);
            cancel = e.cancel;
        }

        public virtual void PauseClick(ref short cancel)
        {
            DmciEvents_PauseClickEvent e = new DmciEvents_PauseClickEvent(cancel);
            parent.RaiseOnPauseClick(parent, e);
            cancel = e.cancel;
        }

        public virtual void StepClick(ref short cancel)
        {
            DmciEvents_StepClickEvent e = new DmciEvents_StepClickEvent(cancel);
            parent.RaiseOnStepClick(parent, e);
            cancel = e.cancel;
        }

        public virtual void StopClick(ref short cancel)
        {
            DmciEvents_StopClickEvent e = new DmciEvents_StopClickEvent(cancel);
            parent.RaiseOnStopClick(parent, e);
            cancel = e.cancel;
        }

        /// <summary>
        /// Same cancel round trip, for the record button.
        /// </summary>
        public virtual void RecordClick(ref short cancel)
        {
            DmciEvents_RecordClickEvent e = new DmciEvents_RecordClickEvent(cancel);
            parent.RaiseOnRecordClick(parent, e);
            cancel = e.cancel;
        }

        public virtual void EjectClick(ref short cancel)
        {
            DmciEvents_EjectClickEvent e = new DmciEvents_EjectClickEvent(cancel);
            parent.RaiseOnEjectClick(parent, e);
            cancel = e.cancel;
        }

        /// <summary>
        /// Each focus method builds a fresh EventArgs per call and has no ref parameters, so
        /// nothing can flow back to the caller. The event only reports that focus moved.
        /// </summary>
        public virtual void PrevGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnPrevGotFocus(parent, e);
        }

        public virtual void PrevLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnPrevLostFocus(parent, e);
        }

        public virtual void NextGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnNextGotFocus(parent, e);
        }

        public virtual void NextLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnNextLostFocus(parent, e);
        }

        public virtual void PlayGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnPlayGotFocus(parent, e);
        }

        public virtual void PlayLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnPlayLostFocus(parent, e);
        }

        public virtual void PauseGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnPauseGotFocus(parent, e);
        }

        public virtual void PauseLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnPauseLostFocus(parent, e);
        }

        public virtual void BackGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnBackGotFocus(parent, e);
        }

        public virtual void BackLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnBackLostFocus(parent, e);
        }

        public virtual void StepGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnStepGotFocus(parent, e);
        }

        public virtual void StepLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnStepLostFocus(parent, e);
        }

        /// <summary>
        /// The order of the Stop focus pair here does not matter. The methods share no state, and
        /// each calls only its own raise method.
        /// </summary>
        public virtual void StopLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnStopLostFocus(parent, e);
        }

        public virtual void StopGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnStopGotFocus(parent, e);
        }

        public virtual void RecordGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnRecordGotFocus(parent, e);
        }

        public virtual void RecordLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnRecordLostFocus(parent, e);
        }

        public virtual void EjectGotFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnEjectGotFocus(parent, e);
        }

        public virtual void EjectLostFocus()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnEjectLostFocus(parent, e);
        }

        /// <summary>
        /// Status updates carry no data either. A new EventArgs is made for each call and nothing
        /// is returned.
        /// </summary>
        public virtual void StatusUpdate()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnStatusUpdate(parent, e);
        }

        /// <summary>
        /// Same round trip as the other Completed methods: errorcode goes into the payload and is
        /// read back after the raise.
        /// </summary>
        public virtual void NextCompleted(ref int errorcode)
        {
            DmciEvents_NextCompletedEvent e = new DmciEvents_NextCompletedEvent(errorcode);
            parent.RaiseOnNextCompleted(parent, e);
            errorcode = e.errorcode;
        }

        public virtual void PlayCompleted(ref int errorcode)
        {
            DmciEvents_PlayCompletedEvent e = new DmciEvents_PlayCompletedEvent(errorcode);
            parent.RaiseOnPlayCompleted(parent, e);
            errorcode = e.errorcode;
        }

        /// <summary>
        /// Last of the Completed methods; it behaves the same way, copying e.errorcode back into
        /// the ref argument.
        /// </summary>
        public virtual void PauseCompleted(ref int errorcode)
        {
            DmciEvents_PauseCompletedEvent e = new DmciEvents_PauseCompletedEvent(errorcode);
            parent.RaiseOnPauseCompleted(parent, e);
            errorcode = e.errorcode;
        }
    }

    /// <summary>
    /// The payload classes use public mutable fields and do not derive from EventArgs. The
    /// multicaster writes these fields before the raise and reads them after, and that read-back is
    /// how changed values get back to the COM caller.
    /// </summary>
    public class DmciEvents_BackCompletedEvent
    {
        /// <summary>
        /// Starts as the value the sink received. Whatever it holds when the raise returns becomes
        /// the caller's errorcode.
        /// </summary>
        public int errorcode;

        public DmciEvents_BackCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    public class DmciEvents_StepCompletedEvent
    {
        public int errorcode;

        public DmciEvents_StepCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    public class DmciEvents_StopCompletedEvent
    {
        public int errorcode;

        public DmciEvents_StopCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    public class DmciEvents_RecordCompletedEvent
    {
        public int errorcode;

        public DmciEvents_RecordCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    public class DmciEvents_EjectCompletedEvent
    {
        public int errorcode;

        public DmciEvents_EjectCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    public class DmciEvents_PrevCompletedEvent
    {
        public int errorcode;

        public DmciEvents_PrevCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    /// <summary>
    /// Holds the drag data reference and the allowed effects. Both fields are read back after the
    /// raise, so either may be replaced.
    /// </summary>
    public class DmciEvents_OLEStartDragEvent
    {
        public MCI.DataObject data;
        public int allowedEffects;

        public DmciEvents_OLEStartDragEvent(MCI.DataObject data, int allowedEffects)
        {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }

    /// <summary>
    /// effect and defaultCursors are both returned to the caller. A bool here maps straight to the
    /// sink's ref bool parameter.
    /// </summary>
    public class DmciEvents_OLEGiveFeedbackEvent
    {
        public int effect;
        public bool defaultCursors;

        public DmciEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
        {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }

    /// <summary>
    /// Pairs a data reference with a short format value. The sink copies both back after the raise.
    /// </summary>
    public class DmciEvents_OLESetDataEvent
    {
        public MCI.DataObject data;
        public short dataFormat;

        public DmciEvents_OLESetDataEvent(MCI.DataObject data, short dataFormat)
        {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }

    public class DmciEvents_OLECompleteDragEvent
    {
        public int effect;

        public DmciEvents_OLECompleteDragEvent(int effect)
        {
            this.effect = effect;
        }
    }

    /// <summary>
    /// The field order matches both the constructor parameters and the sink's ref parameters. A
    /// mismatch in the constructor would swap values such as x and y without any compile error,
    /// because they share a type.
    /// </summary>
    public class DmciEvents_OLEDragOverEvent
    {
        public MCI.DataObject data;
        public int effect;
        public short button;
        public short shift;
        public float x;
        public float y;
        public short state;

        public DmciEvents_OLEDragOverEvent(MCI.DataObject data, int effect, short button, short shift, float x, float y, short state)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }

    /// <summary>
    /// Same shape as the drag-over payload without state. The short button and shift fields are
    /// also the same type as each other, so their order in the constructor matters.
    /// </summary>
    public class DmciEvents_OLEDragDropEvent
    {
        public MCI.DataObject data;
        public int effect;
        public short button;
        public short shift;
        public float x;
        public float y;

        public DmciEvents_OLEDragDropEvent(MCI.DataObject data, int effect, short button, short shift, float x, float y)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Holds the notify code as a short. The sink returns it after the raise as it stands, with no
    /// checks.
    /// </summary>
    public class DmciEvents_DoneEvent
    {
        public short notifyCode;

        public DmciEvents_DoneEvent(short notifyCode)
        {
            this.notifyCode = notifyCode;
        }
    }

    /// <summary>
    /// Each click payload holds one short cancel field. Its starting value is whatever the sink was
    /// given, not a reset value.
    /// </summary>
    public class DmciEvents_BackClickEvent
    {
        public short cancel;

        public DmciEvents_BackClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_PrevClickEvent
    {
        public short cancel;

        public DmciEvents_PrevClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_NextClickEvent
    {
        public short cancel;

        public DmciEvents_NextClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_PlayClickEvent
    {
        public short cancel;

        public DmciEvents_PlayClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_PauseClickEvent
    {
        public short cancel;

        public DmciEvents_PauseClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_StepClickEvent
    {
        public short cancel;

        public DmciEvents_StepClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_StopClickEvent
    {
        public short cancel;

        public DmciEvents_StopClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_RecordClickEvent
    {
        public short cancel;

        public DmciEvents_RecordClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    public class DmciEvents_EjectClickEvent
    {
        public short cancel;

        public DmciEvents_EjectClickEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Same single errorcode field as the other completion payloads, read back by NextCompleted
    /// after the raise.
    /// </summary>
    public class DmciEvents_NextCompletedEvent
    {
        public int errorcode;

        public DmciEvents_NextCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    public class DmciEvents_PlayCompletedEvent
    {
        public int errorcode;

        public DmciEvents_PlayCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    public class DmciEvents_PauseCompletedEvent
    {
        public int errorcode;

        public DmciEvents_PauseCompletedEvent(int errorcode)
        {
            this.errorcode = errorcode;
        }
    }

    /// <summary>
    /// Each delegate pairs one payload class with the usual (sender, e) shape. e is the payload
    /// type, not EventArgs, so a handler changes the outcome by assigning the payload's fields.
    /// </summary>
    public delegate void DmciEvents_BackClickEventHandler(object sender, DmciEvents_BackClickEvent e);

    public delegate void DmciEvents_BackCompletedEventHandler(object sender, DmciEvents_BackCompletedEvent e);

    public delegate void DmciEvents_DoneEventHandler(object sender, DmciEvents_DoneEvent e);

    public delegate void DmciEvents_EjectClickEventHandler(object sender, DmciEvents_EjectClickEvent e);

    public delegate void DmciEvents_EjectCompletedEventHandler(object sender, DmciEvents_EjectCompletedEvent e);

    public delegate void DmciEvents_NextClickEventHandler(object sender, DmciEvents_NextClickEvent e);

    public delegate void DmciEvents_NextCompletedEventHandler(object sender, DmciEvents_NextCompletedEvent e);

    public delegate void DmciEvents_OLECompleteDragEventHandler(object sender, DmciEvents_OLECompleteDragEvent e);

    public delegate void DmciEvents_OLEDragDropEventHandler(object sender, DmciEvents_OLEDragDropEvent e);

    public delegate void DmciEvents_OLEDragOverEventHandler(object sender, DmciEvents_OLEDragOverEvent e);

    public delegate void DmciEvents_OLEGiveFeedbackEventHandler(object sender, DmciEvents_OLEGiveFeedbackEvent e);

    public delegate void DmciEvents_OLESetDataEventHandler(object sender, DmciEvents_OLESetDataEvent e);

    public delegate void DmciEvents_OLEStartDragEventHandler(object sender, DmciEvents_OLEStartDragEvent e);

    public delegate void DmciEvents_PauseClickEventHandler(object sender, DmciEvents_PauseClickEvent e);

    public delegate void DmciEvents_PauseCompletedEventHandler(object sender, DmciEvents_PauseCompletedEvent e);

    public delegate void DmciEvents_PlayClickEventHandler(object sender, DmciEvents_PlayClickEvent e);

    public delegate void DmciEvents_PlayCompletedEventHandler(object sender, DmciEvents_PlayCompletedEvent e);

    public delegate void DmciEvents_PrevClickEventHandler(object sender, DmciEvents_PrevClickEvent e);

    public delegate void DmciEvents_PrevCompletedEventHandler(object sender, DmciEvents_PrevCompletedEvent e);

    public delegate void DmciEvents_RecordClickEventHandler(object sender, DmciEvents_RecordClickEvent e);

    public delegate void DmciEvents_RecordCompletedEventHandler(object sender, DmciEvents_RecordCompletedEvent e);

    public delegate void DmciEvents_StepClickEventHandler(object sender, DmciEvents_StepClickEvent e);

    public delegate void DmciEvents_StepCompletedEventHandler(object sender, DmciEvents_StepCompletedEvent e);

    public delegate void DmciEvents_StopClickEventHandler(object sender, DmciEvents_StopClickEvent e);

    /// <summary>
    /// Handler signature for the stop-completed payload. A handler given that object can assign
    /// errorcode, and the multicaster returns the new value.
    /// </summary>
    public delegate void DmciEvents_StopCompletedEventHandler(object sender, DmciEvents_StopCompletedEvent e);
}
