''' <summary>
''' The errors of the program's modules, one entry per module name in AllErrorHandlers, listed on
''' the status page. An entry holds the last error raised under its name; NewError stays set until
''' the user double-clicks the entry on the status page. Errors come from the shared RaiseError and
''' from every ErrorPointer, whose ErrorRaised event is handled here.
''' </summary>
Public Class ErrorHandler

    Public Shared ReadOnly AllErrorHandlers As Hashtable = Hashtable.Synchronized(New Hashtable)

    Private Shared _StatusPage As TabPage
    Private Shared WithEvents StatusList As ListView
    Private Shared WithEvents StatusTimer As Timer

    Public ReadOnly Name As String
    Public NewError As Boolean
    Public ErrorNumber As Integer
    Public ErrorMessage As String = ""
    Public ErrorSource As String = ""
    Public ErrorTime As DateTime

    Shared Sub New()
        AddHandler ErrorPointer.ErrorRaised, Sub(Pointer, Where, Number, Message, Source) Collect(Pointer.DisplayName, Where, Number, Message, Source)
    End Sub

    Private Sub New(ByVal Name As String)
        Me.Name = Name
    End Sub

    ''' <summary>
    ''' The page that lists the entries, refreshed every second.
    ''' </summary>
    Public Shared Property StatusPage As TabPage
        Get
            Return _StatusPage
        End Get
        Set(ByVal value As TabPage)
            _StatusPage = value
            If StatusList Is Nothing Then
                StatusList = New ListView()
                StatusList.Dock = DockStyle.Fill
                StatusList.FullRowSelect = True
                StatusList.View = View.Details
                StatusList.Columns.Add("Modul", 160)
                StatusList.Columns.Add("Zeit", 120)
                StatusList.Columns.Add("Nr.", 50)
                StatusList.Columns.Add("Meldung", 480)
                StatusList.Columns.Add("Quelle", 160)
                StatusTimer = New Timer()
                StatusTimer.Interval = 1000
                StatusTimer.Start()
            End If
            value.Controls.Add(StatusList)
        End Set
    End Property

    ''' <summary>
    ''' Records an error of the module named Source (or Where, when Source is empty).
    ''' </summary>
    Public Shared Sub RaiseError(ByVal Where As String, ByVal Number As Integer, ByVal Message As String, ByVal Source As String)
        Collect(If(String.IsNullOrEmpty(Source), Where, Source), Where, Number, Message, Source)
    End Sub

    Private Shared Sub Collect(ByVal Name As String, ByVal Where As String, ByVal Number As Integer, ByVal Message As String, ByVal Source As String)
        Name = If(Name, "")
        SyncLock AllErrorHandlers.SyncRoot
            Dim Entry As ErrorHandler = CType(AllErrorHandlers(Name), ErrorHandler)
            If Entry Is Nothing Then
                Entry = New ErrorHandler(Name)
                AllErrorHandlers(Name) = Entry
            End If
            Entry.ErrorNumber = Number
            Entry.ErrorMessage = If(String.IsNullOrEmpty(Where), "", Where & ": ") & Message
            Entry.ErrorSource = If(Source, "")
            Entry.ErrorTime = Now
            Entry.NewError = True
        End SyncLock
    End Sub

    Private Shared Sub StatusTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles StatusTimer.Tick
        Dim Entries As ErrorHandler()
        SyncLock AllErrorHandlers.SyncRoot
            Entries = New ErrorHandler(AllErrorHandlers.Count - 1) {}
            AllErrorHandlers.Values.CopyTo(Entries, 0)
        End SyncLock
        For Each Entry As ErrorHandler In Entries
            Dim Item As ListViewItem
            If StatusList.Items.ContainsKey(Entry.Name) Then
                Item = StatusList.Items(Entry.Name)
            Else
                Item = StatusList.Items.Add(Entry.Name, Entry.Name, 0)
                Item.SubItems.AddRange({"", "", "", ""})
            End If
            Item.SubItems(1).Text = Entry.ErrorTime.ToString()
            Item.SubItems(2).Text = Entry.ErrorNumber.ToString()
            Item.SubItems(3).Text = Entry.ErrorMessage.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
            Item.SubItems(4).Text = Entry.ErrorSource
            Item.BackColor = If(Entry.NewError, Color.Tomato, Color.White)
        Next
    End Sub

    ''' <summary>
    ''' A double-click on entries acknowledges their errors.
    ''' </summary>
    Private Shared Sub StatusList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles StatusList.DoubleClick
        For Each Item As ListViewItem In StatusList.SelectedItems
            Dim Entry As ErrorHandler = CType(AllErrorHandlers(Item.Name), ErrorHandler)
            If Entry IsNot Nothing Then Entry.NewError = False
        Next
    End Sub

End Class
