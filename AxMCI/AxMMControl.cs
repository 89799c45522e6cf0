namespace AxMCI
{
    using System;
    using System.Windows.Forms;
    using MCI;

    /// <summary>
    /// Windows Forms wrapper of the Microsoft Multimedia Control, as far as this part needs it: its
    /// events, which AxMMControlEventMulticaster raises, and the sink hookup. The control's
    /// properties and methods are not wrapped: nothing in the tree calls them.
    /// </summary>
    [AxHost.Clsid("{c1a8af25-1257-101b-8fb0-0020af039ca3}")]
    public class AxMMControl : AxHost
    {
        private AxMMControlEventMulticaster eventMulticaster;
        private AxHost.ConnectionPointCookie cookie;

        public AxMMControl() :
                base("c1a8af25-1257-101b-8fb0-0020af039ca3")
        {
        }

        public event DmciEvents_BackCompletedEventHandler BackCompleted;

        public event DmciEvents_StepCompletedEventHandler StepCompleted;

        public event DmciEvents_StopCompletedEventHandler StopCompleted;

        public event DmciEvents_RecordCompletedEventHandler RecordCompleted;

        public event DmciEvents_EjectCompletedEventHandler EjectCompleted;

        public event DmciEvents_PrevCompletedEventHandler PrevCompleted;

        public event DmciEvents_OLEStartDragEventHandler OLEStartDrag;

        public event DmciEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;

        public event DmciEvents_OLESetDataEventHandler OLESetData;

        public event DmciEvents_OLECompleteDragEventHandler OLECompleteDrag;

        public event DmciEvents_OLEDragOverEventHandler OLEDragOver;

        public event DmciEvents_OLEDragDropEventHandler OLEDragDrop;

        public event DmciEvents_DoneEventHandler Done;

        public event DmciEvents_BackClickEventHandler BackClick;

        public event DmciEvents_PrevClickEventHandler PrevClick;

        public event DmciEvents_NextClickEventHandler NextClick;

        public event DmciEvents_PlayClickEventHandler PlayClick;

        public event DmciEvents_PauseClickEventHandler PauseClick;

        public event DmciEvents_StepClickEventHandler StepClick;

        public event DmciEvents_StopClickEventHandler StopClick;

        public event DmciEvents_RecordClickEventHandler RecordClick;

        public event DmciEvents_EjectClickEventHandler EjectClick;

        public event EventHandler PrevGotFocus;

        public event EventHandler PrevLostFocus;

        public event EventHandler NextGotFocus;

        public event EventHandler NextLostFocus;

        public event EventHandler PlayGotFocus;

        public event EventHandler PlayLostFocus;

        public event EventHandler PauseGotFocus;

        public event EventHandler PauseLostFocus;

        public event EventHandler BackGotFocus;

        public event EventHandler BackLostFocus;

        public event EventHandler StepGotFocus;

        public event EventHandler StepLostFocus;

        public event EventHandler StopLostFocus;

        public event EventHandler StopGotFocus;

        public event EventHandler RecordGotFocus;

        public event EventHandler RecordLostFocus;

        public event EventHandler EjectGotFocus;

        public event EventHandler EjectLostFocus;

        public event EventHandler StatusUpdate;

        public event DmciEvents_NextCompletedEventHandler NextCompleted;

        public event DmciEvents_PlayCompletedEventHandler PlayCompleted;

        public event DmciEvents_PauseCompletedEventHandler PauseCompleted;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxMMControlEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(DmciEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnBackCompleted(object sender, DmciEvents_BackCompletedEvent e)
        {
            if (this.BackCompleted != null)
            {
                this.BackCompleted(sender, e);
            }
        }

        internal void RaiseOnStepCompleted(object sender, DmciEvents_StepCompletedEvent e)
        {
            if (this.StepCompleted != null)
            {
                this.StepCompleted(sender, e);
            }
        }

        internal void RaiseOnStopCompleted(object sender, DmciEvents_StopCompletedEvent e)
        {
            if (this.StopCompleted != null)
            {
                this.StopCompleted(sender, e);
            }
        }

        internal void RaiseOnRecordCompleted(object sender, DmciEvents_RecordCompletedEvent e)
        {
            if (this.RecordCompleted != null)
            {
                this.RecordCompleted(sender, e);
            }
        }

        internal void RaiseOnEjectCompleted(object sender, DmciEvents_EjectCompletedEvent e)
        {
            if (this.EjectCompleted != null)
            {
                this.EjectCompleted(sender, e);
            }
        }

        internal void RaiseOnPrevCompleted(object sender, DmciEvents_PrevCompletedEvent e)
        {
            if (this.PrevCompleted != null)
            {
                this.PrevCompleted(sender, e);
            }
        }

        internal void RaiseOnOLEStartDrag(object sender, DmciEvents_OLEStartDragEvent e)
        {
            if (this.OLEStartDrag != null)
            {
                this.OLEStartDrag(sender, e);
            }
        }

        internal void RaiseOnOLEGiveFeedback(object sender, DmciEvents_OLEGiveFeedbackEvent e)
        {
            if (this.OLEGiveFeedback != null)
            {
                this.OLEGiveFeedback(sender, e);
            }
        }

        internal void RaiseOnOLESetData(object sender, DmciEvents_OLESetDataEvent e)
        {
            if (this.OLESetData != null)
            {
                this.OLESetData(sender, e);
            }
        }

        internal void RaiseOnOLECompleteDrag(object sender, DmciEvents_OLECompleteDragEvent e)
        {
            if (this.OLECompleteDrag != null)
            {
                this.OLECompleteDrag(sender, e);
            }
        }

        internal void RaiseOnOLEDragOver(object sender, DmciEvents_OLEDragOverEvent e)
        {
            if (this.OLEDragOver != null)
            {
                this.OLEDragOver(sender, e);
            }
        }

        internal void RaiseOnOLEDragDrop(object sender, DmciEvents_OLEDragDropEvent e)
        {
            if (this.OLEDragDrop != null)
            {
                this.OLEDragDrop(sender, e);
            }
        }

        internal void RaiseOnDone(object sender, DmciEvents_DoneEvent e)
        {
            if (this.Done != null)
            {
                this.Done(sender, e);
            }
        }

        internal void RaiseOnBackClick(object sender, DmciEvents_BackClickEvent e)
        {
            if (this.BackClick != null)
            {
                this.BackClick(sender, e);
            }
        }

        internal void RaiseOnPrevClick(object sender, DmciEvents_PrevClickEvent e)
        {
            if (this.PrevClick != null)
            {
                this.PrevClick(sender, e);
            }
        }

        internal void RaiseOnNextClick(object sender, DmciEvents_NextClickEvent e)
        {
            if (this.NextClick != null)
            {
                this.NextClick(sender, e);
            }
        }

        internal void RaiseOnPlayClick(object sender, DmciEvents_PlayClickEvent e)
        {
            if (this.PlayClick != null)
            {
                this.PlayClick(sender, e);
            }
        }

        internal void RaiseOnPauseClick(object sender, DmciEvents_PauseClickEvent e)
        {
            if (this.PauseClick != null)
            {
                this.PauseClick(sender, e);
            }
        }

        internal void RaiseOnStepClick(object sender, DmciEvents_StepClickEvent e)
        {
            if (this.StepClick != null)
            {
                this.StepClick(sender, e);
            }
        }

        internal void RaiseOnStopClick(object sender, DmciEvents_StopClickEvent e)
        {
            if (this.StopClick != null)
            {
                this.StopClick(sender, e);
            }
        }

        internal void RaiseOnRecordClick(object sender, DmciEvents_RecordClickEvent e)
        {
            if (this.RecordClick != null)
            {
                this.RecordClick(sender, e);
            }
        }

        internal void RaiseOnEjectClick(object sender, DmciEvents_EjectClickEvent e)
        {
            if (this.EjectClick != null)
            {
                this.EjectClick(sender, e);
            }
        }

        internal void RaiseOnPrevGotFocus(object sender, EventArgs e)
        {
            if (this.PrevGotFocus != null)
            {
                this.PrevGotFocus(sender, e);
            }
        }

        internal void RaiseOnPrevLostFocus(object sender, EventArgs e)
        {
            if (this.PrevLostFocus != null)
            {
                this.PrevLostFocus(sender, e);
            }
        }

        internal void RaiseOnNextGotFocus(object sender, EventArgs e)
        {
            if (this.NextGotFocus != null)
            {
                this.NextGotFocus(sender, e);
            }
        }

        internal void RaiseOnNextLostFocus(object sender, EventArgs e)
        {
            if (this.NextLostFocus != null)
            {
                this.NextLostFocus(sender, e);
            }
        }

        internal void RaiseOnPlayGotFocus(object sender, EventArgs e)
        {
            if (this.PlayGotFocus != null)
            {
                this.PlayGotFocus(sender, e);
            }
        }

        internal void RaiseOnPlayLostFocus(object sender, EventArgs e)
        {
            if (this.PlayLostFocus != null)
            {
                this.PlayLostFocus(sender, e);
            }
        }

        internal void RaiseOnPauseGotFocus(object sender, EventArgs e)
        {
            if (this.PauseGotFocus != null)
            {
                this.PauseGotFocus(sender, e);
            }
        }

        internal void RaiseOnPauseLostFocus(object sender, EventArgs e)
        {
            if (this.PauseLostFocus != null)
            {
                this.PauseLostFocus(sender, e);
            }
        }

        internal void RaiseOnBackGotFocus(object sender, EventArgs e)
        {
            if (this.BackGotFocus != null)
            {
                this.BackGotFocus(sender, e);
            }
        }

        internal void RaiseOnBackLostFocus(object sender, EventArgs e)
        {
            if (this.BackLostFocus != null)
            {
                this.BackLostFocus(sender, e);
            }
        }

        internal void RaiseOnStepGotFocus(object sender, EventArgs e)
        {
            if (this.StepGotFocus != null)
            {
                this.StepGotFocus(sender, e);
            }
        }

        internal void RaiseOnStepLostFocus(object sender, EventArgs e)
        {
            if (this.StepLostFocus != null)
            {
                this.StepLostFocus(sender, e);
            }
        }

        internal void RaiseOnStopLostFocus(object sender, EventArgs e)
        {
            if (this.StopLostFocus != null)
            {
                this.StopLostFocus(sender, e);
            }
        }

        internal void RaiseOnStopGotFocus(object sender, EventArgs e)
        {
            if (this.StopGotFocus != null)
            {
                this.StopGotFocus(sender, e);
            }
        }

        internal void RaiseOnRecordGotFocus(object sender, EventArgs e)
        {
            if (this.RecordGotFocus != null)
            {
                this.RecordGotFocus(sender, e);
            }
        }

        internal void RaiseOnRecordLostFocus(object sender, EventArgs e)
        {
            if (this.RecordLostFocus != null)
            {
                this.RecordLostFocus(sender, e);
            }
        }

        internal void RaiseOnEjectGotFocus(object sender, EventArgs e)
        {
            if (this.EjectGotFocus != null)
            {
                this.EjectGotFocus(sender, e);
            }
        }

        internal void RaiseOnEjectLostFocus(object sender, EventArgs e)
        {
            if (this.EjectLostFocus != null)
            {
                this.EjectLostFocus(sender, e);
            }
        }

        internal void RaiseOnStatusUpdate(object sender, EventArgs e)
        {
            if (this.StatusUpdate != null)
            {
                this.StatusUpdate(sender, e);
            }
        }

        internal void RaiseOnNextCompleted(object sender, DmciEvents_NextCompletedEvent e)
        {
            if (this.NextCompleted != null)
            {
                this.NextCompleted(sender, e);
            }
        }

        internal void RaiseOnPlayCompleted(object sender, DmciEvents_PlayCompletedEvent e)
        {
            if (this.PlayCompleted != null)
            {
                this.PlayCompleted(sender, e);
            }
        }

        internal void RaiseOnPauseCompleted(object sender, DmciEvents_PauseCompletedEvent e)
        {
            if (this.PauseCompleted != null)
            {
                this.PauseCompleted(sender, e);
            }
        }
    }
}
