''' <summary>
''' Checks the main window's header, its function-key captions, the operator change on Shift+F1 and
''' the settings screen on Shift+F5. xUnit builds a new instance for each test, so each
''' constructor's ResetAll gives every test the restored database, the shipped settings and fresh
''' globals. Dialog answers are scripted before the key press, because the press returns only after
''' its dialogs close. Results are read from the header strings in CntHP.mcntHP_NAME, the key
''' captions, the module-level globals and the saved settings.
''' </summary>
Public Class MainWindowTests

    Public Sub New()
        ResetAll()
    End Sub

    <Fact>
    Public Sub Start_ShowsHeaderAndKeys_ShiftShowsSecondPage()
        Dim form = Open()
        ' Entries 8 and 9 hold the operator's number and name, which the operator tests read with
        ' Skip(8) and index 9.
        Assert.Equal({"Mate81 OracleTableアップデート", "OracleTableUP", "Ver " & form.ProductVersion, "店舗番号:", "1", "端末番号:", "1", "担当者:", "1", "店長"},
                     form.CntHP.mcntHP_NAME)
        Assert.Equal("F1 終了", KeyText(form, 1))
        Assert.Equal("F12 実行", KeyText(form, 12))
        Assert.False(form.CntFP.Controls.Find("btnF3", False).Single().Enabled)
        ' Shift is held without a release, so the second page shows until Release is sent.
        Press(form, Keys.ShiftKey Or Keys.Shift)
        Assert.Equal("F1  担当者", KeyText(form, 1))
        Assert.Equal("F5  設定", KeyText(form, 5))
        Release(form, Keys.ShiftKey)
        Assert.Equal("F1 終了", KeyText(form, 1))
        form.Close()
    End Sub
End Class

Public Class OperatorTests

    Public Sub New()
        ResetAll()
    End Sub

    <Fact>
    Public Sub UnknownOperatorAtStart_ShowsUnregistered_AndTheLookupLogsInTheChosenOne()
        ' Operator 99 is not in the master, so the window shows 担当者未登録 and the lookup opens while
        ' Open is still pumping, answered by the script made before it.
        SetSetting("Xml担当者", "99")
        Dim header As String = Nothing
        Dim form As mFrmOracleTableUP
        ' The callback reads header entry 9 while the lookup is open, before choosing 3 replaces
        ' it.
        Using script As New DialogScript(DialogScript.Choose(3, Sub() header = Application.OpenForms.OfType(Of mFrmOracleTableUP)().Single().CntHP.mcntHP_NAME(9)))
            form = Open()
            Assert.True(script.Done)
        End Using
        Assert.Equal("担当者未登録", header)
        ' After the start-up lookup the number shows as 3, while a Shift+F1 choice shows it
        ' padded, as 00002.
        Assert.Equal({"3", "レジ係"}, form.CntHP.mcntHP_NAME.Skip(8))
        Assert.Equal(3L, glngIni担当者)
    End Sub

    <Fact>
    Public Sub ShiftF1_OperatorWithPassword_RightPasswordLogsIn()
        Dim form = Open()
        Using script As New DialogScript(DialogScript.Choose(2), DialogScript.Password(1111))
            PressShifted(form, Keys.F1)
            Assert.True(script.Done)
        End Using
        Assert.Equal({"00002", "事務員"}, form.CntHP.mcntHP_NAME.Skip(8))
        Assert.Equal(5, gintIni担当Level)
    End Sub

    <Fact>
    Public Sub ShiftF1_WrongPassword_GivesTheMessageAndTheLookupAgain_CancelKeepsTheOperator()
        Dim form = Open()
        ' The order is lookup, wrong password, message, then the lookup again, which is cancelled;
        ' operator 1 stays and the first key page returns with F12 enabled.
        Using script As New DialogScript(DialogScript.Choose(2), DialogScript.Password(9999), DialogScript.Message("OK"), DialogScript.CancelLookup())
            PressShifted(form, Keys.F1)
            Assert.True(script.Done)
        End Using
        Assert.Equal({"パスワードが違います。担当者入力できません"}, DialogScript.Messages)
        Assert.Equal(1L, glngIni担当者)
        Assert.Equal({"00001", "店長"}, form.CntHP.mcntHP_NAME.Skip(8))
        Assert.True(form.CntFP.mcntFPintF_FUNC(12))
        Assert.Equal("F12 実行", KeyText(form, 12))
    End Sub

    <Fact>
    Public Sub F1_ClosesAndSavesTheOperator_TheNextStartShowsIt()
        Dim form = Open()
        Using script As New DialogScript(DialogScript.Choose(3))
            PressShifted(form, Keys.F1)
        End Using
        ' Set just before F1 so that the close writes it to the settings together with the
        ' operator.
        gstrIniCSV_WRITE_PATHLast = "CSV\last.csv"
        Press(form, Keys.F1)
        Assert.True(form.IsDisposed)
        Assert.Equal({"3", "1", "CSV\last.csv"}, {Setting("Xml担当者"), Setting("Xml担当Level"), Setting("XmlCSV_WRITE_PATHLast")})

        ' Closing cleared the globals, so they are renewed as a new process would have them before
        ' the second start reads operator 3 back.
        NewProcessState()
        Assert.Equal("レジ係", Open().CntHP.mcntHP_NAME(9))
    End Sub
End Class

Public Class SettingsScreenTests

    Public Sub New()
        ResetAll()
    End Sub

    <Fact>
    Public Sub ShiftF5_WrongSuperPassword_GivesTheMessageAndCloses()
        Dim form = Open()
        Dim screen As FrmOracleTableUP_設定 = Nothing
        ' The screen is captured first, while the password dialog is still up; after the wrong
        ' password and its message the screen is hidden.
        Using script As New DialogScript(DialogScript.OnForm(Of FrmOracleTableUP_設定)(Sub(f) screen = f), DialogScript.Password(1), DialogScript.Message("OK"))
            PressShifted(form, Keys.F5)
            Assert.True(script.Done)
        End Using
        Assert.Equal({"パスワードが違います。処理を終了します。"}, DialogScript.Messages)
        Assert.False(screen.Visible)
    End Sub

    <Fact>
    Public Sub ShiftF5_RightSuperPassword_KeepsTheScreen_F1ClosesIt()
        Dim form = Open()
        Dim openAfterPassword As Boolean
        ' Here the password step comes first, so the screen step runs only after the right
        ' password and sees whether the screen is still visible.
        Using script As New DialogScript(DialogScript.Password(1234),
                                         DialogScript.OnForm(Of FrmOracleTableUP_設定)(Sub(f)
                                                                                        openAfterPassword = f.Visible
                                                                                        Press(f, Keys.F1)
                                                                                    End Sub))
            PressShifted(form, Keys.F5)
            Assert.True(script.Done)
        End Using
        Assert.True(openAfterPassword)
        Assert.Empty(DialogScript.Messages)
        ' F1 on the screen closes it, and the main window is back on its first key page.
        Assert.Equal("F1 終了", KeyText(form, 1))
    End Sub
End Class
