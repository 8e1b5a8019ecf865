Imports OracleTableUP.Tests.DialogScript

Public Class UpgradeRunTests

    Public Sub New()
        ResetAll()
    End Sub

    Private Shared Sub AssertNoFailure(form As mFrmOracleTableUP)
        Assert.Empty(StatusLabels(form).Where(Function(l) l.Text <> "Pass" AndAlso l.Text <> "ＯＫ").Select(Function(l) l.Name & "=" & l.Text))
        Assert.Empty(LogLines().Where(Function(l) l.Contains(" , ERR , ") OrElse l.Contains("失敗")))
    End Sub

    Private Shared Sub RunWithAnswer(form As mFrmOracleTableUP, answer As String)
        Using script As New DialogScript(Message(answer))
            Press(form, Keys.F12)
            Assert.True(script.Done)
        End Using
        Assert.StartsWith("ＯｒａｃｌｅＴａｂｌｅＵｐＤａｔｅ　を実行", Messages.Single())
    End Sub

    <Fact>
    Public Sub F12Yes_FromFreshDatabase_RunsEveryStep_AndASecondRunEndsWithoutNG()
        Dim form = Open()
        RunWithAnswer(form, "Yes")
        AssertNoFailure(form)
        Assert.True(StatusLabels(form).Where(Function(l) l.Text = "ＯＫ").Count() > 100)
        Assert.EndsWith("セルフメディケーションを新規作成しました。", LogLines().Last())
        Assert.Equal(1D, Query("SELECT COUNT(*) FROM USER_TABLES WHERE TABLE_NAME = 'HOLDTZT'"))
        Assert.Equal(1D, Query("SELECT COUNT(*) FROM USER_SEQUENCES WHERE SEQUENCE_NAME = 'KYATYUSEQ_999'"))
        Assert.Equal(2D, Query("SELECT DATA_PRECISION FROM USER_TAB_COLUMNS WHERE TABLE_NAME = 'JYTZM' AND COLUMN_NAME = 'HKUBN'"))
        Assert.Equal(40D, Query("SELECT CHAR_COL_DECL_LENGTH FROM USER_TAB_COLUMNS WHERE TABLE_NAME = 'KMF' AND COLUMN_NAME = 'KANA'"))
        Assert.Equal(1D, Query("SELECT COUNT(*) FROM USER_TAB_COLUMNS WHERE TABLE_NAME = 'REGMF' AND COLUMN_NAME = 'PBAISUKIN'"))

        RunWithAnswer(form, "Yes")
        AssertNoFailure(form)
        form.Close()
    End Sub
End Class
