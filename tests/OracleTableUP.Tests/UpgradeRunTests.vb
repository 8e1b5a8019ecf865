' Runs the upgrade end to end from F12 and pins the rules its steps share. A run is confirmed
' through a message box answered by DialogScript, and its outcome is read from the status labels,
' the log files and the data dictionary through Query. UpgradeRunBranchTests covers declining,
' running without confirmation, an unattended start in a separate process and a failing step.
' StepRuleTests calls single steps and helpers on a window opened in its constructor, using
' CallForm for non-public members.
Imports OracleTableUP.Tests.DialogScript

Public Class UpgradeRunTests

    Public Sub New()
        ResetAll()
    End Sub

    Private Shared Sub AssertNoFailure(form As mFrmOracleTableUP)
        ' A status label showing anything but Pass or ＯＫ, such as Working, marks a step left
        ' unfinished; a log line counts as a failure when it carries the " , ERR , " marker or 失敗.
        Assert.Empty(StatusLabels(form).Where(Function(l) l.Text <> "Pass" AndAlso l.Text <> "ＯＫ").Select(Function(l) l.Name & "=" & l.Text))
        Assert.Empty(LogLines().Where(Function(l) l.Contains(" , ERR , ") OrElse l.Contains("失敗")))
    End Sub

    Private Shared Sub RunWithAnswer(form As mFrmOracleTableUP, answer As String)
        Using script As New DialogScript(Message(answer))
            Press(form, Keys.F12)
            Assert.True(script.Done)
        End Using
        ' Single also checks that exactly one message box, the run confirmation, was shown.
        Assert.StartsWith("ＯｒａｃｌｅＴａｂｌｅＵｐＤａｔｅ　を実行", Messages.Single())
    End Sub

    <Fact>
    Public Sub F12Yes_FromFreshDatabase_RunsEveryStep_AndASecondRunEndsWithoutNG()
        Dim form = Open()
        RunWithAnswer(form, "Yes")
        AssertNoFailure(form)
        ' On a fresh database more than a hundred steps have something to change.
        Assert.True(StatusLabels(form).Where(Function(l) l.Text = "ＯＫ").Count() > 100)
        Assert.EndsWith("セルフメディケーションを新規作成しました。", LogLines().Last())
        ' Oracle returns NUMBER as Decimal, hence 1D; these spot-check a new table, a new
        ' sequence, a changed number precision, a character length of 40, an added column and the
        ' inserted rows.
        Assert.Equal(1D, Query("SELECT COUNT(*) FROM USER_TABLES WHERE TABLE_NAME = 'HOLDTZT'"))
        Assert.Equal(1D, Query("SELECT COUNT(*) FROM USER_SEQUENCES WHERE SEQUENCE_NAME = 'KYATYUSEQ_999'"))
        Assert.Equal(2D, Query("SELECT DATA_PRECISION FROM USER_TAB_COLUMNS WHERE TABLE_NAME = 'JYTZM' AND COLUMN_NAME = 'HKUBN'"))
        Assert.Equal(40D, Query("SELECT CHAR_COL_DECL_LENGTH FROM USER_TAB_COLUMNS WHERE TABLE_NAME = 'KMF' AND COLUMN_NAME = 'KANA'"))
        Assert.Equal(1D, Query("SELECT COUNT(*) FROM USER_TAB_COLUMNS WHERE TABLE_NAME = 'REGMF' AND COLUMN_NAME = 'PBAISUKIN'"))
        Assert.Equal(195D, Query("SELECT COUNT(*) FROM POSACTION"))

        ' A second run on the same window finds everything done and must still report no failure.
        RunWithAnswer(form, "Yes")
        AssertNoFailure(form)
        form.Close()
    End Sub
End Class

Public Class UpgradeRunBranchTests

    Public Sub New()
        ResetAll()
    End Sub

    <Fact>
    Public Sub F12No_ChangesNothing()
        ' Both counts are boxed Decimals, compared by value.
        Dim tables = Query("SELECT COUNT(*) FROM USER_TABLES")
        Dim form = Open()
        Using script As New DialogScript(DialogScript.Message("No"))
            Press(form, Keys.F12)
            Assert.True(script.Done)
        End Using
        Assert.Equal(tables, Query("SELECT COUNT(*) FROM USER_TABLES"))
        ' The run was declined, so no label shows a status word and no log is written.
        Assert.Empty(StatusLabels(form))
        Assert.Empty(LogLines())
    End Sub

    <Fact>
    Public Sub RunCheckOff_F12RunsAtOnce()
        ' With the run check off, F12 starts at once; the empty script only clears Messages and
        ' would cancel a stray modal window after sixty seconds.
        SetSetting("Xml実行チェック", "False")
        Dim form = Open()
        Using script As New DialogScript()
            Press(form, Keys.F12)
            Assert.Empty(DialogScript.Messages)
        End Using
        Assert.Equal("ＯＫ", form.lblKMF_ZENPOINT.Text)
        Assert.EndsWith("セルフメディケーションを新規作成しました。", LogLines().Last())
    End Sub

    <Fact>
    Public Sub StartedWithAnArgument_RunsTheChainUnattendedAndCloses()
        ' A separate Mono process started with one argument takes the unattended path;
        ' MONO_IOMAP=all lets Mono resolve the program's paths regardless of case and slash
        ' direction, and the program gets five minutes to close itself.
        Dim start As New ProcessStartInfo("mono", "OracleTableUP.exe go") With {.WorkingDirectory = Folder, .UseShellExecute = False}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program = Process.Start(start)
            Assert.True(program.WaitForExit(300000), "the program did not close")
        End Using
        Assert.EndsWith("セルフメディケーションを新規作成しました。", LogLines().Last())
        Assert.Empty(LogLines().Where(Function(l) l.Contains(" , ERR , ") OrElse l.Contains("失敗")))
        Assert.Equal(1D, Query("SELECT COUNT(*) FROM USER_TABLES WHERE TABLE_NAME = 'HOLDTZT'"))
    End Sub

    <Fact>
    Public Sub AFailingStep_ShowsNG_LogsWhy_AndEndsTheChain()
        ' Dropping KMF makes its ALTER TABLE fail, and ＮＧ being the only status label shows that
        ' no later step ran.
        Query("DROP TABLE KMF")
        Dim form = Open()
        Using script As New DialogScript(DialogScript.Message("Yes"))
            Press(form, Keys.F12)
        End Using
        Assert.Equal("ＮＧ", form.lblKMF_ZENPOINT.Text)
        Assert.Contains(LogLines(), Function(l) l.Contains(" , ERR , ALTER TABLE KMF"))
        Assert.EndsWith("顧客ＭＦ　前回ポイント　追加に失敗しました。", LogLines().Last())
        Assert.Equal({"ＮＧ"}, StatusLabels(form).Select(Function(l) l.Text))
    End Sub
End Class

''' <summary>The rules that the steps share, called on the main window as the steps call them.</summary>
Public Class StepRuleTests

    Private ReadOnly form As mFrmOracleTableUP

    Public Sub New()
        ResetAll()
        form = Open()
    End Sub

    <Fact>
    Public Sub AStep_ShowsOK_ThenPass_AndNGWhenItsTableIsMissing()
        ' A step reports ＯＫ when it changed something, Pass when nothing was left to do, and False
        ' with ＮＧ when its table is gone.
        Assert.True(CallForm(form, "Fnc営業日_営業時間"))
        Assert.Equal("ＯＫ", LabelText(form, "lblEigyou_Time"))
        Assert.True(CallForm(form, "Fnc営業日_営業時間"))
        Assert.Equal("Pass", LabelText(form, "lblEigyou_Time"))
        Query("DROP TABLE EIGYO")
        Assert.False(CallForm(form, "Fnc営業日_営業時間"))
        Assert.Equal("ＮＧ", LabelText(form, "lblEigyou_Time"))
    End Sub

    <Fact>
    Public Sub AStepThatStoppedPartWay_AddsWhatIsStillMissing()
        ' Pre-adding the URTZM column leaves the step half done; it must still succeed and add the
        ' URPRM column.
        Query("ALTER TABLE URTZM ADD (BAIHENFLAG NUMBER(1,0) DEFAULT 0)")
        Assert.True(CallForm(form, "Fnc売上明細_売変フラグ"))
        Assert.Equal("ＯＫ", LabelText(form, "lbl売上明細売変フラグ"))
        Assert.True(form.Check("URPRM", "BAIHENFLAG"))
    End Sub

    <Fact>
    Public Sub TableCheck_FlagsMissingColumns_AndTableUpAddsOnlyThose()
        Query("ALTER TABLE EIGYO ADD (POINT_BAI NUMBER(4,0))")
        ' TableUpData is used from index 1, and the count argument covers entries 1 to 2;
        ' EIGYOU_TIME is absent on a reset database and POINT_BAI was just added.
        TableUpData(1) = New UpData With {.strTable = "EIGYO", .strCULUNM = "EIGYOU_TIME", .strteigi = "NUMBER(3,0)"}
        TableUpData(2) = New UpData With {.strTable = "EIGYO", .strCULUNM = "POINT_BAI", .strteigi = "NUMBER(4,0)"}
        Assert.False(CallForm(form, "FncTable_Check", 2))
        ' intFlag is 0 for the missing column and 1 for the present one, and the check is False
        ' while any column is missing; FncTABLE_UP then adds only the column flagged 0.
        Assert.Equal({0, 1}, {TableUpData(1).intFlag, TableUpData(2).intFlag})
        Assert.True(CallForm(form, "FncTABLE_UP", 2))
        Assert.True(CallForm(form, "FncTable_Check", 2))

        ' A column with an invalid type stays missing, the update fails, and the log keeps the
        ' exact statement text, spacing included.
        TableUpData(1) = New UpData With {.strTable = "EIGYO", .strCULUNM = "BAD", .strteigi = "NOTATYPE(1)"}
        Assert.False(CallForm(form, "FncTable_Check", 1))
        Assert.False(CallForm(form, "FncTABLE_UP", 1))
        Assert.Contains(LogLines(), Function(l) l.Contains(" , ERR , ALTER TABLE EIGYO  ADD  ( BAD NOTATYPE(1))"))
    End Sub

    <Fact>
    Public Sub OrderSalesTableWithoutREGNO_GetsItIntoItsPrimaryKey()
        ' JUTZT is built without REGNO; after the step, two rows that differ only in REGNO both
        ' insert, so REGNO is now part of the primary key.
        Query("CREATE TABLE JUTZT (KAISYA NUMBER(3,0) NOT NULL, S_DATE NUMBER(8,0) NOT NULL, TENPO NUMBER(5,0) NOT NULL, SEQ NUMBER(8,0) NOT NULL, KUBN NUMBER(2,0) NOT NULL, GYO NUMBER(4,0) NOT NULL, BGYO NUMBER(3,0) NOT NULL, CONSTRAINT PK_JUTZT PRIMARY KEY (KAISYA, S_DATE, TENPO, SEQ, KUBN, GYO, BGYO))")
        Assert.True(CallForm(form, "Fnc受注売上共通作成"))
        Assert.Equal("ＯＫ", LabelText(form, "lblJUTZT"))
        Query("INSERT INTO JUTZT (KAISYA, S_DATE, TENPO, REGNO, SEQ, KUBN, GYO, BGYO) VALUES (1, 20260101, 1, 1, 1, 1, 1, 1)")
        Query("INSERT INTO JUTZT (KAISYA, S_DATE, TENPO, REGNO, SEQ, KUBN, GYO, BGYO) VALUES (1, 20260101, 1, 2, 1, 1, 1, 1)")
        Assert.Equal(2D, Query("SELECT COUNT(*) FROM JUTZT"))
    End Sub

    <Fact>
    Public Sub DictionaryChecks_TellWhatIsThere()
        Assert.True(form.Check("KMF", "KANA"))
        Assert.False(form.Check("KMF", "NOSUCHCOLUMN"))
        Assert.True(form.CheckTable("TOKNM"))
        Assert.False(form.CheckTable("NOSUCHTABLE"))
        ' The reset database has no KYATYUSEQ_999 until this creates it.
        Assert.False(form.CheckSequence("KYATYUSEQ_999"))
        Query("CREATE SEQUENCE KYATYUSEQ_999")
        Assert.True(form.CheckSequence("KYATYUSEQ_999"))
    End Sub

    <Fact>
    Public Sub Lengths_OfCharacterAndNumberColumns_NothingWhenThereIsNone()
        ' KANA reads 30 here, while a full run leaves 40; CD gives 0 and an absent column Nothing,
        ' and GetNumberLength gives 2 for TOKNM.CD and Nothing for NM and for an absent column.
        Assert.Equal(30, form.GetCharLength("KMF", "KANA"))
        Assert.Equal(0, form.GetCharLength("KMF", "CD"))
        Assert.Null(form.GetCharLength("KMF", "NOSUCHCOLUMN"))
        Assert.Equal(2, form.GetNumberLength("TOKNM", "CD"))
        Assert.Null(form.GetNumberLength("TOKNM", "NM"))
        Assert.Null(form.GetNumberLength("TOKNM", "NOSUCHCOLUMN"))
    End Sub
End Class
