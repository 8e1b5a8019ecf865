Public Class MainWindowTests

    Public Sub New()
        ResetAll()
    End Sub

    <Fact>
    Public Sub Start_ShowsHeaderAndKeys_ShiftShowsSecondPage()
        Dim form = Open()
        Assert.Equal({"Mate81 OracleTableアップデート", "OracleTableUP", "Ver " & form.ProductVersion, "店舗番号:", "1", "端末番号:", "1", "担当者:", "1", "店長"},
                     form.CntHP.mcntHP_NAME)
        Assert.Equal("F1 終了", KeyText(form, 1))
        Assert.Equal("F12 実行", KeyText(form, 12))
        Assert.False(form.CntFP.Controls.Find("btnF3", False).Single().Enabled)
        Press(form, Keys.ShiftKey Or Keys.Shift)
        Assert.Equal("F1  担当者", KeyText(form, 1))
        Assert.Equal("F5  設定", KeyText(form, 5))
        Release(form, Keys.ShiftKey)
        Assert.Equal("F1 終了", KeyText(form, 1))
        form.Close()
    End Sub
End Class
