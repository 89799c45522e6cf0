' Sets up a Windows Forms user control and gives it a large set of preallocated ValueRecord
' buffers and Trigger_Form instances as instance fields. All of these are built by field
' initializers, so every new control instance gets its own fresh arrays and forms before
' InitializeComponent runs. The constructor only chains to the base class and the designer setup,
' and Dispose releases a held container before handing off to the base class. The arrays come in
' length classes from 2 up to 1096 elements, and most classes have seven arrays.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.DateAndTime
Imports Rappo
Imports rm = Rappo.mathODP
Imports System.Drawing
Imports InterfacesAndClasses
Imports InterfacesAndClasses2

Partial Public Class RenleVex_TS_Wetter_A
Inherits System.Windows.Forms.UserControl

#Region " Vom Windows Form Designer generierter Code "

    ''' <summary>
    ''' VB runs the field initializers below right after MyBase.New() and before
    ''' InitializeComponent. Every ValueRecord array and Trigger_Form therefore already exists when
    ''' designer code or later logic touches it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    'Das Formular überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure MyBase.Dispose still runs if releasing the container throws, so the
        ' base control's own cleanup is never skipped.
        Try
            ' When disposing is False, the call comes from finalization, and other managed objects
            ' must not be touched. Only the base class disposal runs in that case.
            If disposing Then
                If Not (ContainerToDispose Is Nothing) Then
                    ContainerToDispose.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' The container Dispose releases. Nothing assigns it (InitializeComponent fills components),
    ''' so it stays Nothing and Dispose releases nothing through it.
    ''' </summary>
    Private ContainerToDispose As System.ComponentModel.IContainer


#End Region

#Region "Loading"

    ''' <summary>
    ''' Now gives local time. It is captured once per instance while the field initializers run,
    ''' which is just before InitializeComponent, and it never changes afterwards.
    ''' </summary>
    Dim CreationTime As DateTime = Now
    ''' <summary>
    ''' In VB, the number in New ValueRecord(n) {} is the upper bound, not the count. Each array
    ''' here therefore has n + 1 elements, so these seven arrays hold 2 each (indices 0 and 1).
    ''' Every element starts at the default value for ValueRecord.
    ''' </summary>
    Dim S7pVtTaMXS As ValueRecord() = New ValueRecord(1) {}
    Dim Wb7VAIaQib As ValueRecord() = New ValueRecord(1) {}
    Dim ILOVwAX3b8 As ValueRecord() = New ValueRecord(1) {}
    Dim PXEVNFXTZW As ValueRecord() = New ValueRecord(1) {}
    Dim BokVY2lAeo As ValueRecord() = New ValueRecord(1) {}
    Dim uOMVJSpLvl As ValueRecord() = New ValueRecord(1) {}
    Dim JxVV0aVtp5 As ValueRecord() = New ValueRecord(1) {}

    ''' <summary>
    ''' This is the largest group: 28 arrays with upper bound 60, so each has 61 slots, indices 0 to
    ''' 60. Code that indexes them must stay within 0..60, or it gets an IndexOutOfRangeException.
    ''' </summary>
    Dim HuwVUWs3kR As ValueRecord() = New ValueRecord(60) {}
    Dim gTNVDussrg As ValueRecord() = New ValueRecord(60) {}
    Dim prqVdnwo8t As ValueRecord() = New ValueRecord(60) {}
    Dim GXyV8BBRfn As ValueRecord() = New ValueRecord(60) {}
    Dim M2NVfNKNlm As ValueRecord() = New ValueRecord(60) {}
    Dim mqjVom1xtJ As ValueRecord() = New ValueRecord(60) {}
    Dim mPpVgQZ4pl As ValueRecord() = New ValueRecord(60) {}
    Dim TLUVlKWlLQ As ValueRecord() = New ValueRecord(60) {}
    Dim DVxVvquoZj As ValueRecord() = New ValueRecord(60) {}
    Dim PLKVeFS4LS As ValueRecord() = New ValueRecord(60) {}
    Dim XKXVkjWHbK As ValueRecord() = New ValueRecord(60) {}
    Dim WDnVMOEVJM As ValueRecord() = New ValueRecord(60) {}
    Dim jYpV4HcoCU As ValueRecord() = New ValueRecord(60) {}
    Dim d5gVjLXB4U As ValueRecord() = New ValueRecord(60) {}
    Dim Ht0Vm2v7wN As ValueRecord() = New ValueRecord(60) {}
    Dim UPxVBrq2nN As ValueRecord() = New ValueRecord(60) {}
    Dim Ub2VzTFtAJ As ValueRecord() = New ValueRecord(60) {}
    Dim l4W39VKh2c As ValueRecord() = New ValueRecord(60) {}
    Dim AOm37FYTYn As ValueRecord() = New ValueRecord(60) {}
    Dim ea73q3DK6g As ValueRecord() = New ValueRecord(60) {}
    Dim CCi3TBbZAj As ValueRecord() = New ValueRecord(60) {}
    Dim tJ13nD8DG7 As ValueRecord() = New ValueRecord(60) {}
    Dim X4q3LHgqhp As ValueRecord() = New ValueRecord(60) {}
    Dim eiO3WtsnbY As ValueRecord() = New ValueRecord(60) {}
    Dim V6l3aNFx4U As ValueRecord() = New ValueRecord(60) {}
    Dim h0931vgYId As ValueRecord() = New ValueRecord(60) {}
    Dim yrW3FF4HZd As ValueRecord() = New ValueRecord(60) {}
    Dim wwm3R4WY2x As ValueRecord() = New ValueRecord(60) {}

    ''' <summary>
    ''' These seven arrays hold 81 elements each (upper bound 80).
    ''' </summary>
    Dim nNs3ZoFSqJ As ValueRecord() = New ValueRecord(80) {}
    Dim BCI3O3mKCb As ValueRecord() = New ValueRecord(80) {}
    Dim V8u3CeOc8r As ValueRecord() = New ValueRecord(80) {}
    Dim UIK3uB8Rp9 As ValueRecord() = New ValueRecord(80) {}
    Dim jCM3pkYe0U As ValueRecord() = New ValueRecord(80) {}
    Dim giX3hritZT As ValueRecord() = New ValueRecord(80) {}
    Dim trv3PL9Uwt As ValueRecord() = New ValueRecord(80) {}

    ''' <summary>
    ''' These seven arrays hold 121 elements each, indices 0 to 120.
    ''' </summary>
    Dim JnS3KJRWWx As ValueRecord() = New ValueRecord(120) {}
    Dim GYI3VF8D42 As ValueRecord() = New ValueRecord(120) {}
    Dim XTX33THwiI As ValueRecord() = New ValueRecord(120) {}
    Dim Uv13HaO2CY As ValueRecord() = New ValueRecord(120) {}
    Dim kwv3ibDgJL As ValueRecord() = New ValueRecord(120) {}
    Dim HmZ3r9MPNy As ValueRecord() = New ValueRecord(120) {}
    Dim trp3QDOAHk As ValueRecord() = New ValueRecord(120) {}

    ''' <summary>
    ''' These seven arrays hold 241 elements each. They are the same length as the group that starts
    ''' a few lines below, but they are separate array objects.
    ''' </summary>
    Dim CMg3GR01os As ValueRecord() = New ValueRecord(240) {}
    Dim eew3EEBNAA As ValueRecord() = New ValueRecord(240) {}
    Dim OLN3XoYrNZ As ValueRecord() = New ValueRecord(240) {}
    Dim y4h3c5G6t0 As ValueRecord() = New ValueRecord(240) {}
    Dim DEQ3Su28dN As ValueRecord() = New ValueRecord(240) {}
    Dim zSN3bDL7ra As ValueRecord() = New ValueRecord(240) {}
    Dim WZs32FB6B9 As ValueRecord() = New ValueRecord(240) {}

    ''' <summary>
    ''' These seven arrays hold 481 elements each.
    ''' </summary>
    Dim crX3yKlD3j As ValueRecord() = New ValueRecord(480) {}
    Dim dsV3Ipf4ud As ValueRecord() = New ValueRecord(480) {}
    Dim neR3s7ZaBk As ValueRecord() = New ValueRecord(480) {}
    Dim Ey436DtJBk As ValueRecord() = New ValueRecord(480) {}
    Dim HNP356Kb6V As ValueRecord() = New ValueRecord(480) {}
    Dim hWd3x3guIj As ValueRecord() = New ValueRecord(480) {}
    Dim mcC3tvuqNJ As ValueRecord() = New ValueRecord(480) {}

    ''' <summary>
    ''' These seven arrays hold 721 elements each, indices 0 to 720.
    ''' </summary>
    Dim qJc3AVIauk As ValueRecord() = New ValueRecord(720) {}
    Dim UXB3wVkv2t As ValueRecord() = New ValueRecord(720) {}
    Dim Ykx3NucbrH As ValueRecord() = New ValueRecord(720) {}
    Dim A0i3YIpiyg As ValueRecord() = New ValueRecord(720) {}
    Dim Ukm3JGZFfi As ValueRecord() = New ValueRecord(720) {}
    Dim RcG30XpP9j As ValueRecord() = New ValueRecord(720) {}
    Dim d7I3U3aoK4 As ValueRecord() = New ValueRecord(720) {}

    ''' <summary>
    ''' This is a second set of seven arrays with 241 elements each. Writing into one of them does
    ''' not affect the earlier 241-element group.
    ''' </summary>
    Dim Hxd3D7Sx2Z As ValueRecord() = New ValueRecord(240) {}
    Dim eO53dXJuUx As ValueRecord() = New ValueRecord(240) {}
    Dim pJP38bJeoa As ValueRecord() = New ValueRecord(240) {}
    Dim vFg3f5si1t As ValueRecord() = New ValueRecord(240) {}
    Dim IAp3oV0eou As ValueRecord() = New ValueRecord(240) {}
    Dim d163gFA7rE As ValueRecord() = New ValueRecord(240) {}
    Dim PSO3l92MD8 As ValueRecord() = New ValueRecord(240) {}

    ''' <summary>
    ''' Fourteen arrays with upper bound 336, so 337 elements each. This is twice the usual group
    ''' size of seven.
    ''' </summary>
    Dim PCC3vn77y5 As ValueRecord() = New ValueRecord(336) {}
    Dim r4L3e2IU8J As ValueRecord() = New ValueRecord(336) {}
    Dim Mj53kfgFd0 As ValueRecord() = New ValueRecord(336) {}
    Dim qBF3M8Xi5v As ValueRecord() = New ValueRecord(336) {}
    Dim hno34mGpFc As ValueRecord() = New ValueRecord(336) {}
    Dim CUd3jvP6AO As ValueRecord() = New ValueRecord(336) {}
    Dim sx83mIJU4B As ValueRecord() = New ValueRecord(336) {}
    Dim nIl3BycGA0 As ValueRecord() = New ValueRecord(336) {}
    Dim syY3zihOPL As ValueRecord() = New ValueRecord(336) {}
    Dim mtsH9NrpTm As ValueRecord() = New ValueRecord(336) {}
    Dim UZmH7SkjdT As ValueRecord() = New ValueRecord(336) {}
    Dim dQhHqH4ZFf As ValueRecord() = New ValueRecord(336) {}
    Dim aYNHTBN5vT As ValueRecord() = New ValueRecord(336) {}
    Dim XfTHn9GbYb As ValueRecord() = New ValueRecord(336) {}

    ''' <summary>
    ''' These seven arrays hold 361 elements each.
    ''' </summary>
    Dim j2MHLdsTOE As ValueRecord() = New ValueRecord(360) {}
    Dim dqRHWTJXkK As ValueRecord() = New ValueRecord(360) {}
    Dim QLPHa19sJY As ValueRecord() = New ValueRecord(360) {}
    Dim z2VH1dxRxZ As ValueRecord() = New ValueRecord(360) {}
    Dim XeUHFi4iuC As ValueRecord() = New ValueRecord(360) {}
    Dim fsxHRkOkBl As ValueRecord() = New ValueRecord(360) {}
    Dim fUfHZpT97c As ValueRecord() = New ValueRecord(360) {}

    ''' <summary>
    ''' These are the largest buffers: seven arrays of 1096 elements each (upper bound 1095). All of
    ''' these arrays are allocated per control instance, so they take up memory whether or not they
    ''' are ever filled.
    ''' </summary>
    Dim csqHOntra6 As ValueRecord() = New ValueRecord(1095) {}
    Dim lQrHCoFJkc As ValueRecord() = New ValueRecord(1095) {}
    Dim wNQHuFj8lO As ValueRecord() = New ValueRecord(1095) {}
    Dim p1gHpgvW6c As ValueRecord() = New ValueRecord(1095) {}
    Dim NVBHhRbSOr As ValueRecord() = New ValueRecord(1095) {}
    Dim jkuHPXsHsn As ValueRecord() = New ValueRecord(1095) {}
    Dim tEoHKGKlKY As ValueRecord() = New ValueRecord(1095) {}

    ''' <summary>
    ''' Seven separate Trigger_Form objects are created with New as each control instance is built.
    ''' Each field refers to its own instance, so changes made through one field do not show through
    ''' another.
    ''' </summary>
    Dim SimKonfigTriggers As New Trigger_Form
    Dim SimFloatKonfigTriggers As New Trigger_Form
    Dim SimFKIAKonfigTriggers As New Trigger_Form
    Dim SimFKVAKonfigTriggers As New Trigger_Form
    Dim SimFKSGAKonfigTriggers As New Trigger_Form
    Dim SimFKSGDKonfigTriggers As New Trigger_Form
    Dim SimFKDAIKonfigTriggers As New Trigger_Form

#End Region

End Class
