Public Class frmCardUtama
    Private Sub btnMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMember.Click
        ' frmMember writes the chosen member number into txtCardMember before it closes.
        frmMember.ShowDialog()
    End Sub
End Class
