Namespace My
    'My.Application が frmMain をメインフォームとして起動します。
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.distance.frmMain
        End Sub
    End Class
End Namespace
