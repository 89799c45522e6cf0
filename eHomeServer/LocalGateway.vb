' Relays queued outgoing messages from a file drop folder to per-channel gateway folders and runs
' a configured handler script for each one. Start must run first, because the timer scan reads the
' Host folder and SendMessage reads handler scripts from the Sync store; if Start did not create
' them, the failure is reported through mError. The timer and the simulation button both feed
' SendMessage, which picks the channel from the address.
Imports System.Timers
Imports InterfacesAndClasses

Public Class LocalGateway

#Region "Interface-Zugriffe"
    ''' <summary>
    ''' Handed to the script runner as its ExternalFunctions, so a handler script can read the
    ''' address, text and receive time of the current message.
    ''' </summary>
    Public Class MessageParameter
        Public Address As String
        Public Message As String
        Public InTime As DateTime
    End Class

#End Region
#Region " Declarations "
    'Hauptobjekte
    Private Shared mError As New ErrorPointer
    Private Host As HouseBaseAccess
    Private GatewayConfig As HouseBaseAccess
    Private Sync As HouseBaseAccess

#End Region
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Public Sub Start()
        mError.Start()
        Try
            Host = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\" & ConstKeyhHost)
            Sync = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\" & "Sync")
        Catch ex As Exception
            If Not Sync Is Nothing Then
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":Start", Err.Number, ex.ToString, ex.Source & "." & Sync.EntryName)
            Else
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":Start", Err.Number, ex.ToString, ex.Source)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Each message file is deleted before it is sent, so a send that fails is reported and not
    ''' retried.
    ''' </summary>
    Private Sub SenderTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles SenderTimer.Elapsed
        Dim MsgArr() As String
        Try
            LedScann.LEDValue = True
            For Each Fil As String In System.IO.Directory.GetFiles(Host.HauseBasePath)
                Dim tx As String = System.IO.Path.GetFileNameWithoutExtension(Fil)
                ' Files whose name ends in c_Reply are companions, not messages, so the scan skips
                ' them.
                If tx.ToLower.EndsWith(c_Reply) Then Continue For
                ' Split without a delimiter breaks on spaces. Part 0 is the address and part 1 the
                ' message.
                MsgArr = Split(Host.ReadText(tx, ""))
                ' The array is padded or cut to three elements, so indexes 0 and 1 exist even when
                ' the text has fewer parts.
                ReDim Preserve MsgArr(2)
                System.IO.File.Delete(Fil)
                Dim Err As String = ""
                ' An error text stored beside the message is read and removed. It is passed on as
                ' the reply content.
                If Host.ExistsText(tx & c_Error) Then
                    Err = Host.ReadText(tx & c_Error, String.Empty)
                    Host.DeleteText(tx & c_Error)
                End If
                If Not MsgArr(0) = "" And Not MsgArr(1) = "" Then SendMessage(MsgArr(0), MsgArr(1), Err)
                LedOk.LEDValue = False
            Next
            LedScann.LEDValue = False
        Catch ex As Exception
            If Not Sync Is Nothing Then
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":SenderTimer", Err.Number, ex.ToString, ex.Source & "." & Sync.EntryName)
            Else
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":SenderTimer", Err.Number, ex.ToString, ex.Source)
            End If
        End Try
    End Sub

    Private Sub BtSimIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSimIn.Click
        Try
            Using MsgBox As New SimForm
                MsgBox.ShowDialog()
                If MsgBox.TxNummer.Text <> "" Then SendMessage(MsgBox.TxNummer.Text, MsgBox.TxMag.Text)
            End Using
        Catch ex As Exception
            If Not Sync Is Nothing Then
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":BtSimIn_Click", Err.Number, ex.ToString, ex.Source & "." & Sync.EntryName)
            Else
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":BtSimIn_Click", Err.Number, ex.ToString, ex.Source)
            End If
        End Try
    End Sub

    Private Sub SendMessage(ByVal Adresse As String, ByVal Message As String, Optional ByVal ReplyFile As String = "")
        Dim NewFileName As String
        Dim Script As String
        Try
            Dim tsc As New MessageParameter
            ' Static keeps one runner for the life of this instance, reused by every call.
            Static MsgSender As New ScriptRunner()
            LedOk.LEDValue = True
            ' The lower-cased address selects the gateway folder and the Sync key of its handler
            ' script. Any unmatched address falls through to the Sim folder with the NOKIA
            ' handler.
            Select Case Adresse.ToLower
                Case "pcnn"
                    GatewayConfig = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\" & "PcNN")
                    Script = Sync.ReadText("PCNNHandel", "")
                Case "pcsmtp"
                    GatewayConfig = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\" & "PcSmtp")
                    Script = Sync.ReadText("PCSMTPHandel", "")
                Case "sms", "nokiamobilephonesim"
                    GatewayConfig = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\" & "Sms")
                    Script = Sync.ReadText("NOKIAHandel", "")
                Case Else
                    GatewayConfig = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\" & "Sim")
                    Script = Sync.ReadText("NOKIAHandel", "")
            End Select
            ' Every CR becomes LF, so a CRLF line break ends up as two LFs.
            Dim Nnum As Object = Replace(Message, Chr(13), Chr(10))

            ' The German date format the product writes (the default culture's may hold "/").
            NewFileName = Now.ToString("dd.MM.yyyy HH:mm:ss") & Now.Millisecond.ToString
            GatewayConfig.WriteText(NewFileName, Nnum)
            ' The reply companion shares the message name plus c_Reply, which is the suffix the
            ' timer scan skips.
            If Not String.IsNullOrEmpty(ReplyFile) Then GatewayConfig.WriteText(NewFileName & c_Reply, ReplyFile)

            ' The script runs only if the Sync entry for this channel holds text.
            If Script <> "" Then
                LedPrg.LEDValue = True
                tsc.Address = "eMail: " & Adresse
                tsc.Message = Message
                tsc.InTime = Now
                MsgSender.ExternalFunctions = tsc
                MsgSender.RunScript(Script)
                LedPrg.LEDValue = False
            End If
            GatewayConfig = Nothing
            ' New entries are added at the top, so the newest message is shown first.
            TxLastIn.Text = "eMail: " & Adresse & vbCrLf & Message & vbCrLf & TxLastIn.Text
            LedOk.LEDValue = False
        Catch ex As Exception
            If Not Sync Is Nothing Then
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":SendMessage", Err.Number, ex.ToString, ex.Source & "." & Sync.EntryName)
            Else
                mError.RaiseError(PlugInMgrError_NamespaceCalssVB + ":SendMessage", Err.Number, ex.ToString, ex.Source)
            End If
        End Try
    End Sub

End Class
