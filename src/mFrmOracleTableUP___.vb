' Settings form that is reached only after a password check. When the form is first shown, it sets
' up the header and function-key panels, enabling F1 (quit), F3 (cancel) and F12 (run), and copies
' their enabled flags into Fkey. It then asks for the super password. F1 to F12 are passed to the
' key panel, whose event is handled here; only F1 has an action.
Option Strict Off
Option Explicit On

Public Class FrmOracleTableUP_設定

    ''' <summary>
    ''' Upper bound 24 gives 25 slots; the loop fills 1 to 24 and slot 0 is left False.
    ''' </summary>
    Dim Fkey(24) As Boolean

    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const F実行 As Integer = 12


    Private Sub FrmOracleTableUP_設定_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call CntHP.mcntHP_Init()
        Call CntFP.mcntFP_Init()

        CntHP.mcntHP_NAME(0) = "OracleTableUpDate　設定"

        CntHP.mcntHP_Disp()


        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(1) = True
        CntFP.mcntFPstrL_NAME(1) = "F1"
        CntFP.mcntFPstrB_NAME(1) = "終了"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black

        CntFP.mcntFPintF_FUNC(3) = True
        CntFP.mcntFPstrL_NAME(3) = "F3"
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = Color.LightPink
        CntFP.mcntFPcolFColor(3) = Color.Red

        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        ' Copies the panel's enabled flags so the form has its own record of which keys are
        ' active.
        For i = 1 To 24
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next

        CntFP.cntsubFP_Disp(1)


        Call sub処理開始()

    End Sub

    Private Sub FrmOracleTableUP_設定_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        With CntFP
            If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12 Then
                ' Keys.F1 is 112, so subtracting 111 gives the panel index, e.g. F1 → 1 and F12 →
                ' 123 − 111 = 12.
                .cntFkey_Down_Chk(e.KeyCode - 111)
                Exit Sub
            End If
        End With
    End Sub

    Private Sub FrmOracleTableUP_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

    End Sub


    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        Select Case e
            ' F中止 and F実行 have no statements, so F3 and F12 currently do nothing.
            Case F終了 : Call Me.Close()
            Case F中止
            Case F実行

        End Select

    End Sub


    Private Sub sub処理開始()

        '■スーパーパスワードチェック
        gobjPassWord.ShowDialog()
        ' Close runs inside the Shown handler, so when the password is wrong the form closes as
        ' soon as it has appeared.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Close()
        End If

    End Sub

End Class
