''' <summary>
''' Lets the user type or browse for a video configuration file; the exposed path is the text box's
''' current text, which a cancelled browse leaves unchanged.
''' </summary>
Public Class frmSelectVideoConfFile
    '選択されたビデオコンフィグファイル
    Public ReadOnly Property strVideoConfFilePath() As String
        Get
            Return txtPath.Text
        End Get
    End Property

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
