' Stand-in for the maker's password dialog (cls共通.mFrmPassWord): asks for a number, which
' mintPassWord holds after OK (0 after cancel).
Namespace cls共通

    Public Class mFrmPassWord
        Inherits Form

        Public mintPassWord As Integer

        Private ReadOnly mtxtPassWord As New TextBox() With {.Name = "txtPassWord", .PasswordChar = "*"c, .Location = New Point(16, 16), .Width = 200}
        Private ReadOnly mbtnOK As New Button() With {.Name = "btnOK", .Text = "OK", .Location = New Point(16, 52), .Height = 30, .DialogResult = DialogResult.OK}
        Private ReadOnly mbtnCancel As New Button() With {.Name = "btnCancel", .Text = "キャンセル", .Location = New Point(112, 52), .Height = 30, .DialogResult = DialogResult.Cancel}

        Public Sub New()
            Text = "パスワード"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(240, 92)
            Controls.AddRange({mtxtPassWord, mbtnOK, mbtnCancel})
            AcceptButton = mbtnOK
            CancelButton = mbtnCancel
        End Sub

        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            mintPassWord = 0
            mtxtPassWord.Text = ""
            mtxtPassWord.Focus()
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            If DialogResult = DialogResult.OK Then
                mintPassWord = CInt(Math.Min(Math.Max(Val(mtxtPassWord.Text), Integer.MinValue), Integer.MaxValue))
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

End Namespace
