Partial Public Class SimForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents BtSend As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TxNummer As System.Windows.Forms.TextBox
    Public WithEvents TxMag As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TxNummer = New System.Windows.Forms.TextBox
        Me.TxMag = New System.Windows.Forms.TextBox
        Me.BtSend = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TxNummer
        '
        Me.TxNummer.Location = New System.Drawing.Point(72, 8)
        Me.TxNummer.Name = "TxNummer"
        Me.TxNummer.Size = New System.Drawing.Size(312, 20)
        Me.TxNummer.TabIndex = 0
        Me.TxNummer.Text = ""
        '
        'TxMag
        '
        Me.TxMag.Location = New System.Drawing.Point(72, 40)
        Me.TxMag.Multiline = True
        Me.TxMag.Name = "TxMag"
        Me.TxMag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxMag.Size = New System.Drawing.Size(312, 96)
        Me.TxMag.TabIndex = 1
        Me.TxMag.Text = ""
        '
        'BtSend
        '
        Me.BtSend.Location = New System.Drawing.Point(136, 152)
        Me.BtSend.Name = "BtSend"
        Me.BtSend.Size = New System.Drawing.Size(128, 24)
        Me.BtSend.TabIndex = 2
        Me.BtSend.Text = "Verstuur"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Nummer:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Tekst:"
        '
        'SimForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 181)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtSend)
        Me.Controls.Add(Me.TxMag)
        Me.Controls.Add(Me.TxNummer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SimForm"
        Me.ShowInTaskbar = False
        Me.Text = "Simulator"
        Me.ResumeLayout(False)

    End Sub

End Class
