Namespace Global.HouseBaseSystem

    ''' <summary>
    ''' The system figures of the Service page: the manager process's memory, threads, processor
    ''' time and running time, read again every second once started.
    ''' </summary>
    Public Class SystemPerformancePanel
        Inherits UserControl

        Private ReadOnly Figures As New Label With {.Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9.0!)}
        Private WithEvents Ticker As New Timer With {.Interval = 1000}

        Public Sub New()
            Controls.Add(Figures)
        End Sub

        ''' <summary>
        ''' Starts the figures; they stop when the given form closes.
        ''' </summary>
        Public Sub Start(ByVal MainForm As Form)
            AddHandler MainForm.FormClosed, Sub() Ticker.Stop()
            ShowFigures()
            Ticker.Start()
        End Sub

        Private Sub ShowFigures() Handles Ticker.Tick
            Using Me_ As Process = Process.GetCurrentProcess()
                Figures.Text = String.Join(vbNewLine, {
                    "Memory (working set): " & (Me_.WorkingSet64 \ 1024) & " KB",
                    "Memory (managed): " & (GC.GetTotalMemory(False) \ 1024) & " KB",
                    "Threads: " & Me_.Threads.Count,
                    "Processor time: " & Me_.TotalProcessorTime.ToString("hh\:mm\:ss"),
                    "Running since: " & Me_.StartTime.ToString("dd.MM.yyyy HH:mm:ss")})
            End Using
        End Sub

    End Class

End Namespace
