''' <summary>
''' Checks the typed key with the licence authority; only an accepted key sets the result to Yes,
''' and a refused key just shows a warning.
''' </summary>
Public Class frmLicence
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'ライセンス認証局に問い合わせ、認証されたときだけYesで閉じる
        If LicenceAuthority.Authenticate(txtKey.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            MsgBox("ライセンスが認証されませんでした。", MsgBoxStyle.Exclamation, "ライセンス認証")
        End If
    End Sub
End Class
