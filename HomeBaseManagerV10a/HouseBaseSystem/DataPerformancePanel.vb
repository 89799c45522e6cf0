Imports InterfacesAndClasses

Namespace Global.HouseBaseSystem

    ''' <summary>
    ''' The data figures of the Service page: the most used properties of the data root with their
    ''' read, write and status accesses (HouseBaseAccess.AccessCounter), read again every 5 seconds.
    ''' </summary>
    Public Class DataPerformancePanel
        Inherits UserControl

        Private Const Shown As Integer = 50

        Private ReadOnly Counts As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        Private WithEvents Ticker As New Timer With {.Interval = 5000}

        Public Sub New()
            Counts.Columns.Add("Property", 520)
            Counts.Columns.Add("Read", 80)
            Counts.Columns.Add("Write", 80)
            Counts.Columns.Add("Status", 80)
            Counts.Columns.Add("Total", 80)
            Controls.Add(Counts)
            Ticker.Start()
        End Sub

        Private Sub ShowCounts() Handles Ticker.Tick
            Dim Entries As DictionaryEntry()
            Try
                Entries = HouseBaseAccess.AccessCounter.Cast(Of DictionaryEntry)().ToArray()
            Catch ex As InvalidOperationException
                ' Changed by another thread while it was read: the next tick reads it again.
                Return
            End Try
            Counts.BeginUpdate()
            Counts.Items.Clear()
            For Each Entry As DictionaryEntry In Entries.OrderByDescending(Function(x) CType(x.Value, HouseBaseData.HBNode.AccessCounterEntry).TotalAccess).Take(Shown)
                Dim Count As HouseBaseData.HBNode.AccessCounterEntry = CType(Entry.Value, HouseBaseData.HBNode.AccessCounterEntry)
                Counts.Items.Add(CStr(Entry.Key)).SubItems.AddRange({CStr(Count.ReadAccess), CStr(Count.WriteAccess), CStr(Count.StatusAccess), CStr(Count.TotalAccess)})
            Next
            Counts.EndUpdate()
        End Sub

    End Class

End Namespace
