Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MemberCard.frmCardUtama
        End Sub
    End Class
End Namespace
