' Brings the Oracle schema up to date. Each method checks whether a table, column or sequence
' already exists, and runs CREATE TABLE, ALTER TABLE ADD or CREATE SEQUENCE only when it does not.
' Progress appears on status labels as Pass when skipped, Working while running, and ＯＫ or ＮＧ
' afterwards; outcomes go to the log through gobjCommDB. DDL text is built in code and passed to
' FncSQL_write_Exec, while column additions are queued in the shared TableUpData array for
' FncTable_Check and FncTABLE_UP. Dependent steps, such as TRANS before STRANS and the SALE chain,
' run only after the earlier step succeeds, and a failed step makes its method return False.
Option Strict Off
Option Explicit On

Imports clsCommDB.CommDB
Imports Oracle.DataAccess.Client
Imports System.Text

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "宣言"

#End Region

#Region "定義"
#End Region

    ''' <summary>
    ''' Creates KAKHN with a five-column composite key (KAISYA, TENPO, JAN, CD, STRDATE), the data
    ''' in MATE_DATA and the key index in MATE_INDX. Nothing here checks first whether KAKHN exists,
    ''' so Oracle rejects the CREATE if it does; the Boolean returned is whatever FncSQL_write_Exec
    ''' reports.
    ''' </summary>
    Private Function FncKAKHN_TR_Create() As Boolean

        Dim strSQL As String
        Dim blnRet As Boolean = True

        strSQL = ""
        ' Every fragment ends with a space or a comma and space, so the concatenated pieces never
        ' run together into one token.
        strSQL = strSQL & "CREATE TABLE KAKHN "
        strSQL = strSQL & "( "
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)  NOT NULL, "
        strSQL = strSQL & "    TENPO                    NUMBER(5,0)  NOT NULL, "
        strSQL = strSQL & "    JAN                      NUMBER(14,0) NOT NULL, "
        strSQL = strSQL & "    CD                       NUMBER(4,0)  NOT NULL, "
        strSQL = strSQL & "    STRDATE                  NUMBER(8,0)  NOT NULL, "
        strSQL = strSQL & "    URITAX                   NUMBER(1,0)         , "
        ' NUMBER(11,2) keeps two decimals and nine digits before the point, so the largest value
        ' is 999999999.99, and a value such as 12.345 is stored rounded to 12.35.
        strSQL = strSQL & "    DKIN                     NUMBER(11,2)        , "
        strSQL = strSQL & "    DKINS                    NUMBER(11,2)        , "
        strSQL = strSQL & "    UKIN                     NUMBER(11,2)        , "
        strSQL = strSQL & "    UKINS                    NUMBER(11,2)        , "
        ' NUMBER(02,0) is the same as NUMBER(2,0): whole numbers from -99 to 99.
        strSQL = strSQL & "    TAXRATE1                 NUMBER(02,0)        , "
        strSQL = strSQL & "    UKIN_K2                  NUMBER(11,2)        , "
        strSQL = strSQL & "    UKINS_K2                 NUMBER(11,2)        , "
        strSQL = strSQL & "    TAXRATE2                 NUMBER(02,0)        , "
        strSQL = strSQL & "    FLAG                     NUMBER(1,0)         , "
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)         , "
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)         , "
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)        , "
        ' The primary key is declared as a table-level constraint after the last column's trailing
        ' comma.
        strSQL = strSQL & "CONSTRAINT PK_KAKHN "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,TENPO,JAN,CD,STRDATE) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        ' The index gets a larger first extent (10M) than the table (1M, below); PCTINCREASE 0
        ' keeps every later extent at the NEXT size instead of growing it.
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        blnRet = FncSQL_write_Exec(strSQL)

        Return blnRet

    End Function

    ''' <summary>
    ''' Queues SIIRE column definitions in TableUpData, filling slots 1 to 10 plus the F検索 and F実行
    ''' slots, then lets FncTable_Check decide whether the work is already done and FncTABLE_UP
    ''' apply it, with the label and log showing which path ran.
    ''' </summary>
    Private Function FncSIIRE_外市() As Boolean

        Dim blnOnryoTEtuzuki As Boolean = True

        ' TableUpData is shared, and FncSYOHN_CrossMall also writes slot 1, so all five fields of
        ' each slot are set here rather than relying on what an earlier call left behind.
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SIIRE"
        TableUpData(1).strCULUNM = "TENPO"
        TableUpData(1).strteigi = "NUMBER(5,0)"
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SIIRE"
        TableUpData(2).strCULUNM = "NM2"
        TableUpData(2).strteigi = "VARCHAR2(40)"
        TableUpData(2).strTeigiP = ""

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "SIIRE"
        TableUpData(3).strCULUNM = "BUNRI1"
        TableUpData(3).strteigi = "NUMBER(6,0)"
        TableUpData(3).strTeigiP = ""

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "SIIRE"
        TableUpData(4).strCULUNM = "BUNRI3"
        TableUpData(4).strteigi = "NUMBER(6,0)"
        TableUpData(4).strTeigiP = ""

        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "SIIRE"
        TableUpData(5).strCULUNM = "BUBIKI1"
        TableUpData(5).strteigi = "NUMBER(5,2)"
        TableUpData(5).strTeigiP = ""

        TableUpData(6).intFlag = 0
        TableUpData(6).strTable = "SIIRE"
        TableUpData(6).strCULUNM = "BUBIKI2"
        TableUpData(6).strteigi = "NUMBER(5,2)"
        TableUpData(6).strTeigiP = ""

        TableUpData(7).intFlag = 0
        TableUpData(7).strTable = "SIIRE"
        TableUpData(7).strCULUNM = "BUBIKI3"
        TableUpData(7).strteigi = "NUMBER(5,2)"
        TableUpData(7).strTeigiP = ""

        TableUpData(8).intFlag = 0
        TableUpData(8).strTable = "SIIRE"
        TableUpData(8).strCULUNM = "S_KAMOKU"
        TableUpData(8).strteigi = "NUMBER(3,0)"
        TableUpData(8).strTeigiP = ""

        TableUpData(9).intFlag = 0
        TableUpData(9).strTable = "SIIRE"
        TableUpData(9).strCULUNM = "S_KYAKU"
        TableUpData(9).strteigi = "NUMBER(13,0)"
        TableUpData(9).strTeigiP = ""

        TableUpData(10).intFlag = 0
        TableUpData(10).strTable = "SIIRE"
        TableUpData(10).strCULUNM = "KAISU"
        TableUpData(10).strteigi = "NUMBER(1,0)"
        TableUpData(10).strTeigiP = ""

        ' The last two slots are addressed through the F検索 and F実行 constants instead of literal
        ' numbers; F実行 is also the index given to the check and update calls below.
        TableUpData(F検索).intFlag = 0
        TableUpData(F検索).strTable = "SIIRE"
        TableUpData(F検索).strCULUNM = "S_SYUBETU"
        TableUpData(F検索).strteigi = "NUMBER(1,0)"
        TableUpData(F検索).strTeigiP = ""

        TableUpData(F実行).intFlag = 0
        TableUpData(F実行).strTable = "SIIRE"
        TableUpData(F実行).strCULUNM = "S_SITE"
        TableUpData(F実行).strteigi = "NUMBER(2,0)"
        TableUpData(F実行).strTeigiP = ""

        ' A True result from FncTable_Check is taken as already applied: the label shows Pass, a
        ' skip is logged and nothing is altered.
        If FncTable_Check(F実行) = True Then
            lblSIIRE_TO.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "仕入MF　外市 追加 スキップ")
        Else
            lblSIIRE_TO.Text = "Working"

            ' Only a failed update changes the return value; on ＮＧ nothing is logged here, unlike
            ' the OK and skip paths.
            If FncTABLE_UP(F実行) = True Then
                lblSIIRE_TO.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " , " & "仕入MF　外市 追加　ＯＫ")
            Else
                blnOnryoTEtuzuki = False
                lblSIIRE_TO.Text = "ＮＧ"
            End If
        End If

        ' Refresh forces an immediate repaint so the status is visible before the next step
        ' starts.
        lblSIIRE_TO.Refresh()

        Return blnOnryoTEtuzuki
    End Function

    ''' <summary>
    ''' Creates TRANS and then STRANS when they are missing, both reporting on Label163.
    ''' blnOnryoTEtuzuki carries the outcome forward: STRANS is looked at only when TRANS exists or
    ''' was just created, and the value returned is then the STRANS outcome, or False when TRANS
    ''' could not be created.
    ''' </summary>
    Private Function Fnc_免税電子化関連() As Boolean
        Dim blnOnryoTEtuzuki As Boolean = True
        Dim strSQL As String = ""

        'TRANS
        blnOnryoTEtuzuki = CheckTable("TRANS")

        ' CheckTable returning True is taken to mean TRANS exists, so creation is skipped and the
        ' flag stays True for the STRANS step.
        If blnOnryoTEtuzuki = True Then
            Label163.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID + " ,運送業者マスタ 作成スキップ")
        Else
            strSQL = ""
            ' TRANS is keyed by (KAISYA, CD) and uses the same tablespaces and storage clauses as
            ' the other tables in this file.
            strSQL = strSQL & "CREATE TABLE TRANS "
            strSQL = strSQL & "( "
            strSQL = strSQL & "    KAISYA       NUMBER(3, 0) NOT NULL , "
            strSQL = strSQL & "    CD           NUMBER(4, 0) NOT NULL , "
            strSQL = strSQL & "    NM           VARCHAR2(60)          , "
            strSQL = strSQL & "    SETDATE      NUMBER(8, 0)          , "
            strSQL = strSQL & "    HENDATE      NUMBER(8, 0)          , "
            strSQL = strSQL & "    KOSDATE      NUMBER(8, 0)          , "
            strSQL = strSQL & "    KOSTIME      NUMBER(6, 0)          , "
            strSQL = strSQL & "    TNMTNO       NUMBER(4, 0)          , "
            strSQL = strSQL & "    PGMID        VARCHAR2(10)          , "
            strSQL = strSQL & "CONSTRAINT PK_TRANS "
            strSQL = strSQL & "    PRIMARY KEY ( KAISYA,CD ) "
            strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
            strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
            strSQL = strSQL & ") "
            strSQL = strSQL & "TABLESPACE MATE_DATA "
            strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

            ' The flag is overwritten with the CREATE result, so a failure here stops the STRANS
            ' step below.
            blnOnryoTEtuzuki = FncSQL_write_Exec(strSQL)

            If blnOnryoTEtuzuki = True Then
                Label163.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " ,運送業者マスタ 作成　ＯＫ")
            Else
                Label163.Text = "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID + " ,運送業者マスタ 追加　ＮＧ")
            End If
            Label163.Refresh()
        End If

        '2.STRANS
        If blnOnryoTEtuzuki = True Then
            ' The flag is reused for the STRANS existence check; when STRANS is absent it turns
            ' False until the CREATE result below replaces it.
            blnOnryoTEtuzuki = CheckTable("STRANS")
            If blnOnryoTEtuzuki = True Then
                ' Label163 is shared with the TRANS step, so once STRANS is reached the label
                ' shows only the STRANS status.
                Label163.Text = "Pass"
                gobjCommDB.psbログ出力(gstrPGMID + " ,配信運送業者マスタ 作成スキップ")
            Else
                strSQL = ""
                ' STRANS repeats the TRANS columns and key and adds DELFLAG as its last column.
                strSQL = strSQL & "CREATE TABLE STRANS "
                strSQL = strSQL & "( "
                strSQL = strSQL & "    KAISYA       NUMBER(3, 0) NOT NULL , "
                strSQL = strSQL & "    CD           NUMBER(4, 0) NOT NULL , "
                strSQL = strSQL & "    NM           VARCHAR2(60)          , "
                strSQL = strSQL & "    SETDATE      NUMBER(8, 0)          , "
                strSQL = strSQL & "    HENDATE      NUMBER(8, 0)          , "
                strSQL = strSQL & "    KOSDATE      NUMBER(8, 0)          , "
                strSQL = strSQL & "    KOSTIME      NUMBER(6, 0)          , "
                strSQL = strSQL & "    TNMTNO       NUMBER(4, 0)          , "
                strSQL = strSQL & "    PGMID        VARCHAR2(10)          , "
                strSQL = strSQL & "    DELFLAG      NUMBER(1, 0)          , "
                strSQL = strSQL & "CONSTRAINT PK_STRANS "
                strSQL = strSQL & "    PRIMARY KEY ( KAISYA,CD ) "
                strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
                strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
                strSQL = strSQL & ") "
                strSQL = strSQL & "TABLESPACE MATE_DATA "
                strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

                blnOnryoTEtuzuki = FncSQL_write_Exec(strSQL)

                If blnOnryoTEtuzuki = True Then
                    Label163.Text = "ＯＫ"
                    gobjCommDB.psbログ出力(gstrPGMID + " ,配信運送業者マスタ 作成　ＯＫ")
                Else
                    Label163.Text = "ＮＧ"
                    gobjCommDB.psbログ出力(gstrPGMID + " ,配信運送業者マスタ 追加　ＮＧ")
                End If
                Label163.Refresh()
            End If
        End If

        Return blnOnryoTEtuzuki
    End Function


    ''' <summary>
    ''' Makes sure TEN_POINT_RITU is a three-digit number in P_TNDER and then in STNDER, adding the
    ''' column to each table whose length check does not give 3. Both tables report on the same
    ''' label, and any exception from the lookups or the adds turns the label ＮＧ and the result
    ''' False.
    ''' </summary>
    Private Function FncP_TNDERAddItemPRitu() As Boolean

        Dim intLen As Integer
        Dim blnOnryoTEtuzuki As Boolean = True

        Try

            ' A Nothing from GetNumberLength leaves intLen at its default 0. Example: a length of
            ' 3 leads to Pass, while Nothing (0) or any other length leads to the ALTER TABLE ADD
            ' path.
            Dim tmpintLen As Integer? = GetNumberLength("P_TNDER", "TEN_POINT_RITU")
            If tmpintLen IsNot Nothing Then
                intLen = CType(tmpintLen, Integer)
            End If


            ' Only a length of exactly 3 counts as done; every other value, 0 included, leads to
            ' the add.
            If intLen = 3 Then
                lblP_TNDER_ADD_TEN_POINT_RITU.Text = "Pass"

            Else
                'データ処理
                lblP_TNDER_ADD_TEN_POINT_RITU.Text = "Working"
                lblP_TNDER_ADD_TEN_POINT_RITU.Refresh()

                '追加処理
                If FncP_TNDERAddItemPRitu_Go() = True Then
                    lblP_TNDER_ADD_TEN_POINT_RITU.Text = "ＯＫ"
                    gobjCommDB.psbログ出力(gstrPGMID + " , " & "P_TNDER　TEN_POINT_RITU　追加OK")
                Else
                    lblP_TNDER_ADD_TEN_POINT_RITU.Text = "ＮＧ"
                    blnOnryoTEtuzuki = False
                End If
            End If
            lblP_TNDER_ADD_TEN_POINT_RITU.Refresh()

            ' intLen is reset so that a Nothing result for STNDER cannot reuse the P_TNDER length;
            ' without the reset, a 3 from P_TNDER would make STNDER look finished.
            intLen = 0
            tmpintLen = GetNumberLength("STNDER", "TEN_POINT_RITU")
            If tmpintLen IsNot Nothing Then
                intLen = CType(tmpintLen, Integer)
            End If

            ' When STNDER already has the three-digit column nothing is written, so the label
            ' keeps whatever the P_TNDER step left there.
            If intLen = 3 Then

            Else

                'データ処理
                lblP_TNDER_ADD_TEN_POINT_RITU.Text = "Working"
                lblP_TNDER_ADD_TEN_POINT_RITU.Refresh()

                If FncSTNDERAddItemPRitu_Go() = True Then
                    lblP_TNDER_ADD_TEN_POINT_RITU.Text = "ＯＫ"
                    gobjCommDB.psbログ出力(gstrPGMID + " , " & "STNDER　TEN_POINT_RITU　追加OK")
                Else
                    lblP_TNDER_ADD_TEN_POINT_RITU.Text = "ＮＧ"
                    blnOnryoTEtuzuki = False
                End If

            End If
            lblP_TNDER_ADD_TEN_POINT_RITU.Refresh()

        Catch ex As Exception
            lblP_TNDER_ADD_TEN_POINT_RITU.Text = "ＮＧ"
            blnOnryoTEtuzuki = False
        End Try

        Return blnOnryoTEtuzuki
    End Function

    ''' <summary>
    ''' Adds TEN_POINT_RITU to P_TNDER as NUMBER(3) with default 100; Oracle gives existing rows the
    ''' value 100, and the column holds whole numbers up to 999. Returns False only when
    ''' FncSQL_write_Exec reports failure.
    ''' </summary>
    Private Function FncP_TNDERAddItemPRitu_Go() As Boolean
        Dim blnOnryoTEtuzuki As Boolean = True
        Dim blnRet As Boolean
        Dim strSQL As String

        strSQL = " ALTER TABLE P_TNDER ADD ( TEN_POINT_RITU   NUMBER(3) DEFAULT 100  ) "


        blnRet = FncSQL_write_Exec(strSQL)

        If blnRet = True Then

        Else
            blnOnryoTEtuzuki = False
        End If

        Return blnOnryoTEtuzuki
    End Function

    ''' <summary>
    ''' Same add as for P_TNDER, applied to STNDER with the same type and default 100.
    ''' </summary>
    Private Function FncSTNDERAddItemPRitu_Go() As Boolean
        Dim blnOnryoTEtuzuki As Boolean = True
        Dim blnRet As Boolean
        Dim strSQL As String

        strSQL = " ALTER TABLE STNDER ADD ( TEN_POINT_RITU   NUMBER(3) DEFAULT 100  ) "


        blnRet = FncSQL_write_Exec(strSQL)

        If blnRet = True Then


        Else
            blnOnryoTEtuzuki = False
        End If

        Return blnOnryoTEtuzuki
    End Function

    ''' <summary>
    ''' Queues one SYOHN column, CROSSMALL NUMBER(1,0), in slot 1 of TableUpData, then checks or
    ''' applies it with index 1, reporting on lblCrossMall.
    ''' </summary>
    Private Function FncSYOHN_CrossMall() As Boolean

        Dim blnOnryoTEtuzuki As Boolean = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SYOHN"
        TableUpData(1).strCULUNM = "CROSSMALL"
        TableUpData(1).strteigi = "NUMBER(1,0)"
        TableUpData(1).strTeigiP = ""

        ' Unlike FncSIIRE_外市, the check and update receive index 1, matching the single slot
        ' filled here.
        If FncTable_Check(1) = True Then
            lblCrossMall.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "商品F　CrossMall 追加 スキップ")
        Else
            lblCrossMall.Text = "Working"

            If FncTABLE_UP(1) = True Then
                lblCrossMall.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " , " & "商品F　CrossMall 追加　ＯＫ")
            Else
                blnOnryoTEtuzuki = False
                lblCrossMall.Text = "ＮＧ"
            End If
        End If

        lblCrossMall.Refresh()

        Return blnOnryoTEtuzuki

    End Function

    ''' <summary>
    ''' Probes SEIGYO with a one-row query and creates the table only when the probe throws. Any
    ''' exception from the probe, whatever its cause, is taken to mean the table must be created,
    ''' and False is returned only when that CREATE fails.
    ''' </summary>
    Private Function CreateSEIGYO() As Boolean

        Dim strSQL As String
        Dim blnERR As Boolean = True
        Dim blnRet As Boolean
        Dim ex As Exception

        ' ROWNUM = 1 limits the probe to at most one row; an empty table still executes without
        ' error and so counts as present.
        strSQL = " SELECT KAISYA FROM SEIGYO WHERE ROWNUM = 1 "

        Try
            mcmdMate.CommandText = strSQL
            mcmdMate.Connection = mcnnMate

            drdMate = mcmdMate.ExecuteReader
            ' The reader is closed at once because only the absence of an error matters, not the
            ' rows it would return.
            drdMate.Close()
            lblCreateSEIGYO.Text = "Pass"

        Catch ex
            lblCreateSEIGYO.Text = "Working"
            lblCreateSEIGYO.Refresh()
            '新規作成
            blnRet = CreateSEIGYO_GO()
            If blnRet = True Then
                lblCreateSEIGYO.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " , " & "予約商品マスタ　新規作成OK")
            Else
                lblCreateSEIGYO.Text = "ＮＧ"
                blnERR = False
            End If
        End Try
        lblCreateSEIGYO.Refresh()


        Return blnERR
    End Function

    ''' <summary>
    ''' Builds the SEIGYO DDL keyed by (KAISYA, TENPO, YMD) and returns the FncSQL_write_Exec
    ''' result. Unlike the other tables here, its index uses INITIAL 1M NEXT 100K, the same as the
    ''' table itself.
    ''' </summary>
    Private Function CreateSEIGYO_GO() As Boolean

        Dim strSQL As String
        Dim blnERR As Boolean = True

        strSQL = ""
        strSQL = strSQL & "CREATE TABLE SEIGYO "
        strSQL = strSQL & "( "
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0) NOT NULL, "  '会社
        strSQL = strSQL & "    TENPO                    NUMBER(5,0) NOT NULL, "  '店舗
        strSQL = strSQL & "    YMD                      NUMBER(8,0) NOT NULL, "  '月日
        strSQL = strSQL & "    YOUBI                    VARCHAR2(2)         , "  '曜日
        strSQL = strSQL & "    SYUKUSAIJITU             NUMBER(1,0)         , "  '祝祭日
        strSQL = strSQL & "    EIGYOUBI                 NUMBER(1,0)         , "  '営業日
        strSQL = strSQL & "    TENKICD1                 NUMBER(2,0)         , "  '天候コード１
        strSQL = strSQL & "    TENKICD2                 NUMBER(2,0)         , "  '天候コード２
        strSQL = strSQL & "    TENKICD3                 NUMBER(2,0)         , "  '天候コード３
        strSQL = strSQL & "    TENKINM                  VARCHAR2(20)        , "  '天気名称
        ' NUMBER(3,0) accepts whole numbers from -999 to 999, so negative values fit too.
        strSQL = strSQL & "    KION                     NUMBER(3,0)         , "  '気温
        strSQL = strSQL & "    SITUDO                   NUMBER(2,0)         , "  '湿度
        strSQL = strSQL & "    NSUU                     NUMBER(3,0)         , "  '日数
        strSQL = strSQL & "    MEMO                     VARCHAR2(60)        , "  '備考
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)         , "  '設定日付
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)         , "  '変更日付
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)         , "  '更新日付
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)         , "  '更新時刻
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)         , "  '端末番号
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)        , "  'プログラムＩＤ
        strSQL = strSQL & "    KYAKU1                   NUMBER(11,0)        , "  '客数1
        strSQL = strSQL & "    KYAKU2                   NUMBER(11,0)        , "  '客数2
        strSQL = strSQL & "    EIGYOU_TIME              NUMBER(3,0)         , "  '営業時間
        strSQL = strSQL & "    POINT_BAI                NUMBER(4,0)         , "  'ポイント倍率
        strSQL = strSQL & "    DELFLAG                  NUMBER(1,0)         , "  '削除フラグ
        strSQL = strSQL & "CONSTRAINT PK_SEIGYO "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,TENPO,YMD) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 1M NEXT 100K PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 100K PCTINCREASE 0) "

        blnERR = FncSQL_write_Exec(strSQL)

        Return blnERR

    End Function

    ''' <summary>
    ''' Creates the CRSSMALL_999 sequence unless CheckSequence reports that it exists; blnRet stays
    ''' True on the skip path, so only a failed CREATE returns False.
    ''' </summary>
    Private Function Create_CrossMallSEQ() As Boolean

        Dim blnRet As Boolean = True

        If CheckSequence("CRSSMALL_999") = True Then
            lblクロスモールSEQ作成.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "CrossMall SEQ 追加 スキップ")
        Else
            lblクロスモールSEQ作成.Text = "Working"

            ' With MINVALUE 1, MAXVALUE 999999 and CYCLE, NEXTVAL counts 1, 2 and so on up to
            ' 999999, then wraps back to 1 instead of raising an error, so values repeat once the
            ' range is used up.
            blnRet = FncSQL_write_Exec(" CREATE SEQUENCE  CRSSMALL_999 MINVALUE 1 MAXVALUE 999999 CYCLE ")
            If blnRet = True Then
                lblクロスモールSEQ作成.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " , " & "CrossMall SEQ 追加 ＯＫ")
            Else
                lblクロスモールSEQ作成.Text = "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID + " , " & "CrossMall SEQ 追加 ＮＧ")
            End If

        End If

        lblクロスモールSEQ作成.Refresh()
        Return blnRet

    End Function

    ''' <summary>
    ''' Runs the four SALE creations in a fixed order (SALE, SALE_TENPO, SALE_ITEM, SSALE), each
    ''' only after the previous one returned True. The first failure logs which table failed and
    ''' falls through to return False; True comes back only when all four were created or skipped.
    ''' </summary>
    Private Function CreateSALE関係() As Boolean

        If CreateSALE() = True Then

            ' Repaints the whole form between steps so the status labels update while the chain
            ' runs.
            Me.Refresh()

            If CreateSALE_TENPO() = True Then

                Me.Refresh()

                If CreateSALE_ITEM() = True Then

                    Me.Refresh()

                    If CreateSSALE() = True Then

                        Me.Refresh()
                        Return True

                    Else
                        gobjCommDB.psbログ出力(gstrPGMID + "SSALE 新規作成に失敗しました。")
                    End If

                Else
                    gobjCommDB.psbログ出力(gstrPGMID + "SALE_ITEM 新規作成に失敗しました。")

                End If

            Else
                gobjCommDB.psbログ出力(gstrPGMID + "SALE_TENPO 新規作成に失敗しました。")

            End If

        Else
            gobjCommDB.psbログ出力(gstrPGMID + "SALE 新規作成に失敗しました。")

        End If

        Return False

    End Function

    ''' <summary>
    ''' Creates SALE when CheckTable does not report it; an existing table returns True at once, so
    ''' a rerun after a partial failure moves straight on to the next table.
    ''' </summary>
    Private Function CreateSALE() As Boolean
        Dim blnRet, blnERR As Boolean
        blnERR = True

        blnRet = CheckTable("SALE")

        If blnRet = True Then
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SALE　新規作成スキップ")
            lblCreateSALE.Text = "Pass"
            Return blnERR
        End If

        lblCreateSALE.Text = "Working"
        lblCreateSALE.Refresh()

        blnRet = CreateSALE_GO()

        If blnRet = True Then
            lblCreateSALE.Text = "ＯＫ"
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SALE　新規作成OK")
        Else
            lblCreateSALE.Text = "ＮＧ"
            blnERR = False
        End If

        Return blnERR

    End Function

    ''' <summary>
    ''' SALE is keyed by (KAISYA, KUBN, CD); SALE_TENPO and SALE_ITEM reuse that key and each add
    ''' one column, TENPO or KEY_CD. No foreign key is declared, so the tables are linked only by
    ''' matching key values.
    ''' </summary>
    Private Function CreateSALE_GO() As Boolean

        Dim sql As New StringBuilder
        Dim blnRet As Boolean

        sql.Append("CREATE TABLE SALE ")
        sql.Append("( ")
        ' Leading commas put each separator in front of the next column, so the last column needs
        ' no trailing comma before the constraint.
        sql.Append("  KAISYA NUMBER(3,0) NOT NULL ")
        sql.Append("  , KUBN NUMBER(2,0) NOT NULL ")
        sql.Append("  , CD NUMBER(9,0) NOT NULL ")
        sql.Append("  , NM VARCHAR2(50) ")
        sql.Append("  , STARTDATE NUMBER(8,0) ")
        sql.Append("  , ENDDATE NUMBER(8,0) ")
        sql.Append("  , STARTTIME NUMBER(6,0) ")
        sql.Append("  , ENDTIME NUMBER(6,0) ")
        sql.Append("  , SETDATE NUMBER(8,0) ")
        sql.Append("  , HENDATE NUMBER(8,0) ")
        sql.Append("  , DELDATE NUMBER(8,0) ")
        sql.Append("  , KOSDATE NUMBER(8,0) ")
        sql.Append("  , KOSTIME NUMBER(6,0) ")
        sql.Append("  , TNMTNO NUMBER(4,0) ")
        sql.Append("  , PGMID VARCHAR2(10) ")
        sql.Append("  , CONSTRAINT PK_SALE ")
        sql.Append("    PRIMARY KEY (KAISYA,KUBN,CD) ")
        sql.Append("    USING INDEX TABLESPACE MATE_INDX ")
        sql.Append("    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) ")
        sql.Append(") ")
        sql.Append("TABLESPACE MATE_DATA ")
        sql.Append("STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) ")

        blnRet = FncSQL_write_Exec(sql.ToString())
        Return blnRet
    End Function

    ''' <summary>
    ''' Same check-then-create steps as CreateSALE, for SALE_TENPO; it writes to the same
    ''' lblCreateSALE label, so after the chain the label reflects the last table processed.
    ''' </summary>
    Private Function CreateSALE_TENPO() As Boolean
        Dim blnRet, blnERR As Boolean
        blnERR = True

        blnRet = CheckTable("SALE_TENPO")

        If blnRet = True Then
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SALE_TENPO　新規作成スキップ")
            lblCreateSALE.Text = "Pass"
            Return blnERR
        End If

        lblCreateSALE.Text = "Working"
        lblCreateSALE.Refresh()

        blnRet = CreateSALE_TENPO_GO()

        If blnRet = True Then
            lblCreateSALE.Text = "ＯＫ"
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SALE_TENPO　新規作成OK")
        Else
            lblCreateSALE.Text = "ＮＧ"
            blnERR = False
        End If

        Return blnERR

    End Function

    ''' <summary>
    ''' The key (KAISYA, KUBN, CD, TENPO) allows one row per TENPO value for each SALE key.
    ''' </summary>
    Private Function CreateSALE_TENPO_GO() As Boolean
        Dim sql As New StringBuilder
        Dim blnRet As Boolean

        sql.Append("CREATE TABLE SALE_TENPO  ")
        sql.Append("( ")
        sql.Append("  KAISYA NUMBER(3,0) NOT NULL ")
        sql.Append("  , KUBN NUMBER(2,0) NOT NULL ")
        sql.Append("  , CD NUMBER(9,0) NOT NULL ")
        sql.Append("  , TENPO NUMBER(5,0) NOT NULL ")
        sql.Append("  , SETDATE NUMBER(8,0) ")
        sql.Append("  , HENDATE NUMBER(8,0) ")
        sql.Append("  , DELDATE NUMBER(8,0) ")
        sql.Append("  , KOSDATE NUMBER(8,0) ")
        sql.Append("  , KOSTIME NUMBER(6,0) ")
        sql.Append("  , TNMTNO NUMBER(4,0) ")
        sql.Append("  , PGMID VARCHAR2(10) ")
        sql.Append("  , CONSTRAINT PK_SALE_TENPO ")
        sql.Append("    PRIMARY KEY (KAISYA,KUBN,CD,TENPO) ")
        sql.Append("    USING INDEX TABLESPACE MATE_INDX ")
        sql.Append("    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) ")
        sql.Append(") ")
        sql.Append("TABLESPACE MATE_DATA ")
        sql.Append("STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) ")

        blnRet = FncSQL_write_Exec(sql.ToString())
        Return blnRet
    End Function

    ''' <summary>
    ''' Check-then-create for SALE_ITEM, following the CreateSALE pattern and label.
    ''' </summary>
    Private Function CreateSALE_ITEM() As Boolean
        Dim blnRet, blnERR As Boolean
        blnERR = True

        blnRet = CheckTable("SALE_ITEM")

        If blnRet = True Then
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SALE_ITEM　新規作成スキップ")
            lblCreateSALE.Text = "Pass"
            Return blnERR
        End If

        lblCreateSALE.Text = "Working"
        lblCreateSALE.Refresh()

        blnRet = CreateSALE_ITEM_GO()

        If blnRet = True Then
            lblCreateSALE.Text = "ＯＫ"
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SALE_ITEM　新規作成OK")
        Else
            lblCreateSALE.Text = "ＮＧ"
            blnERR = False
        End If

        Return blnERR

    End Function

    ''' <summary>
    ''' SALE_ITEM adds KEY_CD to the SALE key, so one SALE key can hold many KEY_CD rows, each with
    ''' a single VALUE1 of up to 14 digits.
    ''' </summary>
    Private Function CreateSALE_ITEM_GO() As Boolean
        Dim sql As New StringBuilder
        Dim blnRet As Boolean

        sql.Append("CREATE TABLE SALE_ITEM  ")
        sql.Append("( ")
        sql.Append("  KAISYA NUMBER(3,0) NOT NULL ")
        sql.Append("  , KUBN NUMBER(2,0) NOT NULL ")
        sql.Append("  , CD NUMBER(9,0) NOT NULL ")
        sql.Append("  , KEY_CD NUMBER(14,0) NOT NULL ")
        sql.Append("  , VALUE1 NUMBER(14,0) ")
        sql.Append("  , SETDATE NUMBER(8,0) ")
        sql.Append("  , HENDATE NUMBER(8,0) ")
        sql.Append("  , DELDATE NUMBER(8,0) ")
        sql.Append("  , KOSDATE NUMBER(8,0) ")
        sql.Append("  , KOSTIME NUMBER(6,0) ")
        sql.Append("  , TNMTNO NUMBER(4,0) ")
        sql.Append("  , PGMID VARCHAR2(10) ")
        sql.Append("  , CONSTRAINT PK_SALE_ITEM ")
        sql.Append("    PRIMARY KEY (KAISYA,KUBN,CD,KEY_CD) ")
        sql.Append("    USING INDEX TABLESPACE MATE_INDX ")
        sql.Append("    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) ")
        sql.Append(") ")
        sql.Append("TABLESPACE MATE_DATA ")
        sql.Append("STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) ")

        blnRet = FncSQL_write_Exec(sql.ToString())
        Return blnRet
    End Function

    ''' <summary>
    ''' Last step of the SALE chain: skips SSALE when it exists, otherwise returns whether
    ''' CreateSSALE_GO succeeded.
    ''' </summary>
    Private Function CreateSSALE() As Boolean
        Dim blnRet, blnERR As Boolean
        blnERR = True

        blnRet = CheckTable("SSALE")

        If blnRet = True Then
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SSALE　新規作成スキップ")
            lblCreateSALE.Text = "Pass"
            Return blnERR
        End If

        lblCreateSALE.Text = "Working"
        lblCreateSALE.Refresh()

        blnRet = CreateSSALE_GO()

        If blnRet = True Then
            lblCreateSALE.Text = "ＯＫ"
            gobjCommDB.psbログ出力(gstrPGMID + " , " & "SSALE　新規作成OK")
        Else
            lblCreateSALE.Text = "ＮＧ"
            blnERR = False
        End If

        Return blnERR

    End Function

End Class
