<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alt_LineController
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header = New System.Windows.Forms.Label
        Me.TxLog = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.BackColor = System.Drawing.Color.DarkGray
        Me.Header.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header.ForeColor = System.Drawing.Color.White
        Me.Header.Location = New System.Drawing.Point(3, 5)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(794, 15)
        Me.Header.TabIndex = 0
        Me.Header.Text = "LINE 1"
        '
        'TxLog
        '
        Me.TxLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxLog.Location = New System.Drawing.Point(3, 23)
        Me.TxLog.Multiline = True
        Me.TxLog.Name = "TxLog"
        Me.TxLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxLog.Size = New System.Drawing.Size(794, 167)
        Me.TxLog.TabIndex = 1
        '
        'Alt_LineController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.TxLog)
        Me.Controls.Add(Me.Header)
        Me.Name = "Alt_LineController"
        Me.Size = New System.Drawing.Size(800, 193)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Header As System.Windows.Forms.Label
    Friend WithEvents TxLog As System.Windows.Forms.TextBox

End Class
