Partial Public Class SimForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub BtSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSend.Click
        ' Ends the dialog as its result (Hide left Mono's other windows disabled); a dialog is
        ' hidden, not disposed, so the caller can still read TxNummer and TxMag.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
