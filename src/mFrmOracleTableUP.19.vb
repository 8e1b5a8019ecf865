' Schema upgrade steps for the Oracle database behind this form. Each routine checks whether a
' table, a column or a column size is already in place and, if not, sends DDL through
' FncSQL_write_Exec. It then shows Pass, Working, ＯＫ or ＮＧ on its own label and writes a log line
' through gobjCommDB when it changes something. Existence probes run a one-row SELECT on the
' shared command mcmdMate over mcnnMate and treat any exception as "not there yet". Size checks
' read the column length through GetNumberLength, and the 軽減税率対応 steps fill the shared TableUpData
' array before calling FncTable_Check and FncTABLE_UP.
Imports OracleTableUP.ModOracleTableUP_Main
Imports ORACLE_LIBRARY
Imports ORACLE_LIBRARY.ModOracleLibrary
Imports tantoClass
Imports Oracle.DataAccess.Client

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "軽減税率対応"

#End Region

    ''' <summary>
    ''' URLOAN 新テーブル作成
    ''' </summary>
    ''' <remarks>
    ''' 新テーブル
    ''' </remarks>
    Private Function FncCreateTableURLOAN() As Boolean

        '戻り値
        Dim blnRet As Boolean

        'SQL文
        Dim strSQL As String


        blnRet = False

        ' No existence check comes before this CREATE and no label is updated, so the caller gets
        ' only FncSQL_write_Exec's result, and a second run sends the same statement again.
        strSQL = "CREATE TABLE URLOAN"
        strSQL = strSQL & "("
        ' The eight NOT NULL columns from KAISYA to GYO are exactly the primary key columns, so
        ' every row needs all of them supplied.
        strSQL = strSQL & "    KAISYA       NUMBER(3,0)    NOT NULL ,"
        strSQL = strSQL & "    S_DATE       NUMBER(8,0)    NOT NULL ,"
        strSQL = strSQL & "    TENPO        NUMBER(5,0)    NOT NULL ,"
        strSQL = strSQL & "    REGNO        NUMBER(4,0)    NOT NULL ,"
        strSQL = strSQL & "    KUBN         NUMBER(2,0)    NOT NULL ,"
        strSQL = strSQL & "    KYAKU        NUMBER(13,0)   NOT NULL ,"
        strSQL = strSQL & "    DENP         NUMBER(8,0)    NOT NULL ,"
        strSQL = strSQL & "    GYO          NUMBER(3,0)    NOT NULL ,"
        ' Numeric columns from here on default to 0 when an INSERT omits them, while the VARCHAR2
        ' columns have no default and are stored as null.
        strSQL = strSQL & "    BUMON        NUMBER(4,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    BUMON_NM     VARCHAR2(20)   ,"
        strSQL = strSQL & "    JAN          NUMBER(14,0)   DEFAULT 0 ,"
        strSQL = strSQL & "    SYOHN_NM     VARCHAR2(60)   ,"
        strSQL = strSQL & "    MEMO1        VARCHAR2(30)   ,"
        strSQL = strSQL & "    MEMO2        VARCHAR2(10)   ,"
        strSQL = strSQL & "    STRDATE      NUMBER(8,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    ENDDATE      NUMBER(8,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    URKEI        NUMBER(9,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    LKEI         NUMBER(9,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    MKEI         NUMBER(9,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    MKAI         NUMBER(3,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    BKEI         NUMBER(9,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    BKAI         NUMBER(3,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    SETDATE      NUMBER(8,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    HENDATE      NUMBER(8,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    DELDATE      NUMBER(8,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    KOSDATE      NUMBER(8,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    KOSTIME      NUMBER(6,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    TNMTNO       NUMBER(4,0)    DEFAULT 0 ,"
        strSQL = strSQL & "    PGMID        VARCHAR2(10)   ,"
        ' The primary key spans eight columns, so two rows may share a slip number DENP as long as
        ' they differ in GYO or any other key part.
        strSQL = strSQL & "CONSTRAINT PK_URLOAN"
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,S_DATE,TENPO,REGNO,KUBN,KYAKU,DENP,GYO)"
        ' The key's index goes to tablespace MATE_INDX with a 10M initial extent, separate from
        ' the table data placed below.
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX"
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL = strSQL & ") "
        ' The table itself goes to MATE_DATA with a 1M initial extent and 10K next extents, which
        ' is smaller than its own index's allocation.
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        'ＳＱＬ変換 実行
        blnRet = FncSQL_write_Exec(strSQL)

        Return blnRet

    End Function

    ''' <summary>
    ''' 受注TRの　修正をする  
    ''' </summary>
    ''' <returns>True okng</returns>
    ''' <remarks></remarks>
    Private Function Fnc受注TR_Modify() As Boolean
        Dim lngLENGTH As Integer

        ' The result starts True and is set to False only on the two ＮＧ paths, so Pass counts as
        ' success.
        Fnc受注TR_Modify = True
        Try
            Dim wlenth As Integer?
            ' GetNumberLength returns a nullable length. When it has no value, lngLENGTH keeps its
            ' default of 0, the test below fails and the ALTER is attempted. For example, a
            ' reported length of 2 gives Pass, and 3 or nothing gives Working followed by the
            ' modify.
            wlenth = GetNumberLength("JYTZM", "HKUBN")
            If wlenth.HasValue Then lngLENGTH = wlenth.Value
            If lngLENGTH = 2 Then
                lblJYTZM_Modify.Text = "Pass"
                Exit Function
            End If
            lblJYTZM_Modify.Text = "Working"
            ' Refresh repaints the label now, so "Working" is visible while the DDL below runs on
            ' the form's thread.
            lblJYTZM_Modify.Refresh()
            If Fnc受注TR_Modify_Go() = True Then
                lblJYTZM_Modify.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,受注TR　MODIFY(HKUBN TKUBN )　変更OK")
            Else
                lblJYTZM_Modify.Text = "ＮＧ"
                Fnc受注TR_Modify = False
            End If
        Catch ex As Exception
            lblJYTZM_Modify.Text = "ＮＧ"
            Fnc受注TR_Modify = False
        End Try
    End Function
    ''' <summary>
    ''' 受注TR　ALTER/MODIFY 実行 実行する
    ''' ただし、NOT NUIL指定は NG
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Fnc受注TR_Modify_Go() As Boolean
        Dim strSQL As String

        Fnc受注TR_Modify_Go = True
        ' HKUBN is changed first, and TKUBN is attempted only after HKUBN succeeds. A failure of
        ' either statement returns False, and no rollback is issued for the first.
        strSQL = " ALTER TABLE JYTZM MODIFY ( HKUBN NUMBER(02,0)) "
        If FncSQL_write_Exec(strSQL) = True Then
            strSQL = " ALTER TABLE JYTZM MODIFY ( TKUBN NUMBER(02,0)) "
            If FncSQL_write_Exec(strSQL) = True Then
            Else
                Fnc受注TR_Modify_Go = False
            End If
        Else
            Fnc受注TR_Modify_Go = False
        End If
    End Function
    ''' <summary>
    ''' クロスモール送信要求を新規作成　KAISYAの項目チェックから行う
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Fncクロスモール送信_新規作成() As Boolean
        Dim strSQL As String

        Fncクロスモール送信_新規作成 = True
        ' ROWNUM = 1 keeps the probe cheap. An empty table still succeeds, so only an error such
        ' as a missing table or column leads into the create path.
        strSQL = " SELECT KAISYA FROM CRSSMALL_REQ WHERE ROWNUM = 1 "
        Try
            ' mcmdMate is shared by every probe in this class, and its CommandText is overwritten
            ' on each call.
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' drdMate is a shared field. On success it is closed right away at the next lines, so
            ' the reader does not stay open on the connection.
            drdMate = mcmdMate.ExecuteReader
            lblCRSSMALL_REQ.Text = "Pass"
            drdMate.Close()
        Catch ex As Exception
            ' Any exception, not only a missing table, leads to the CREATE attempt. If the CREATE
            ' also fails, the label shows ＮＧ and False is returned.
            lblCRSSMALL_REQ.Text = "Working"
            lblCRSSMALL_REQ.Refresh()
            If Fncクロスモール送信_Create() = True Then
                lblCRSSMALL_REQ.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , クロスモール送信要求　新規作成OK")
            Else
                lblCRSSMALL_REQ.Text = "ＮＧ"
                Fncクロスモール送信_新規作成 = False
            End If
        End Try
        ' This runs on both paths, so the final Pass, ＯＫ or ＮＧ is painted before returning.
        lblCRSSMALL_REQ.Refresh()
    End Function
    Private Function Fncクロスモール送信_Create() As Boolean
        'SQL文
        Dim strSQL As String

        ' The True set here is replaced at the end by FncSQL_write_Exec's result, which is the
        ' only value this function returns.
        Fncクロスモール送信_Create = True

        strSQL = ""
        strSQL = strSQL & "CREATE TABLE　CRSSMALL_REQ "
        strSQL = strSQL & "("
        ' Only the first column lacks a leading comma, and every later line starts with one. A new
        ' column should copy the ",NAME TYPE" form and go before the CONSTRAINT line.
        strSQL = strSQL & "   KAISYA            NUMBER(03,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,SR_DATE           NUMBER(08,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,SR_TIME           NUMBER(06,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,SR_SEQ            NUMBER(06,0)  DEFAULT 0   NOT NULL"
        ' Text columns default to a single space rather than null, so rows inserted without them
        ' still hold a value.
        strSQL = strSQL & "  ,SR_ITEM_CODE      VARCHAR2(20)  DEFAULT ' '         "
        strSQL = strSQL & "  ,SR_ATR1_CODE      VARCHAR2(10)  DEFAULT ' '         "
        strSQL = strSQL & "  ,SR_ATR2_CODE      VARCHAR2(10)  DEFAULT ' '         "
        strSQL = strSQL & "  ,SR_JAN            NUMBER(14,0)  DEFAULT 0           "
        ' NUMBER(11,2) keeps two decimals and nine integer digits, so the largest stock value it
        ' takes is 999999999.99.
        strSQL = strSQL & "  ,SR_STOCK          NUMBER(11,2)  DEFAULT 0           "
        strSQL = strSQL & "  ,SR_SEND_DATE      NUMBER(08,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,SR_SEND_TIME      NUMBER(06,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,SR_UPD_STATUS     VARCHAR2(07)  DEFAULT ' '         "
        strSQL = strSQL & "  ,SR_MESSAGE        VARCHAR2(256) DEFAULT ' '         "
        strSQL = strSQL & "  ,SR_RETRY          NUMBER(05,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,S_DATE            NUMBER(08,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,TENPO             NUMBER(05,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,REGNO             NUMBER(04,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,KUBN              NUMBER(02,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,MKUBN             NUMBER(01,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,KYAKU             NUMBER(13,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,CCD               NUMBER(13,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,SIIRE             NUMBER(06,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,SEQ               NUMBER(08,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,DENP              NUMBER(08,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,DDATE             NUMBER(08,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,GYO               NUMBER(03,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,BGYO              NUMBER(03,0)  DEFAULT 0           "
        strSQL = strSQL & "  ,SETDATE           NUMBER(8,0)   DEFAULT 0           "
        strSQL = strSQL & "  ,HENDATE           NUMBER(8,0)   DEFAULT 0           "
        strSQL = strSQL & "  ,DELDATE           NUMBER(8,0)   DEFAULT 0           "
        strSQL = strSQL & "  ,KOSDATE           NUMBER(8,0)   DEFAULT 0           "
        strSQL = strSQL & "  ,KOSTIME           NUMBER(6,0)   DEFAULT 0           "
        strSQL = strSQL & "  ,TNMTNO            NUMBER(4,0)   DEFAULT 0           "
        strSQL = strSQL & "  ,PGMID             VARCHAR2(10)  DEFAULT ' '         "
        ' The key is company plus SR_DATE, SR_TIME and SR_SEQ, so requests made in the same second
        ' are kept apart only by SR_SEQ.
        strSQL = strSQL & " ,CONSTRAINT PK_CRSSMALL "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,SR_DATE,SR_TIME,SR_SEQ) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        ' Unlike URLOAN, both the table and its index start with 10M extents and grow by 1M.
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        Fncクロスモール送信_Create = FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' 発注TRクラス項目追加
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc発注TRクラス項目追加() As Boolean
        'SQL文
        Dim strSQL As String

        Fnc発注TRクラス項目追加 = True
        strSQL = ""
        ' The probe names the CLASS column, so it fails when HACYU exists but lacks that column.
        ' This sends the routine into the ADD branch.
        strSQL = " SELECT CLASS FROM HACYU WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' The reader opened here is not closed inside the Try, and the check at the end closes
            ' it.
            drdMate = mcmdMate.ExecuteReader
            lblHacyu_CLASS.Text = "Pass"
            ' Unlike the other probes, this one also writes a log line when it skips.
            gobjCommDB.psbログ出力(gstrPGMID & " , 発注TR クラスCLASS　追加スキップ")

        Catch ex As Exception
            '例外
            lblHacyu_CLASS.Text = "Work"
            lblHacyu_CLASS.Refresh()
            ' Because of DEFAULT 0, Oracle fills CLASS with 0 for rows that already exist, so old
            ' orders do not get nulls. The trailing vbNewLine is only whitespace in the statement.
            strSQL = "ALTER TABLE HACYU ADD  (CLASS NUMBER(4,0) DEFAULT 0 ) " & vbNewLine
            If FncSQL_write_Exec(strSQL) = True Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 発注TR クラスCLASS 追加OK")
                lblHacyu_CLASS.Text = "ＯＫ"
            Else
                lblHacyu_CLASS.Text = "ＮＧ"
                Fnc発注TRクラス項目追加 = False
            End If
        End Try

        lblHacyu_CLASS.Refresh()
        ' drdMate is closed here. The other probes that open it close it once they succeed.
        If drdMate Is Nothing = False Then
            drdMate.Close()
        End If
    End Function
    ''' <summary>
    ''' シフト月間TR　２２時超え修正　（K_OVE_TIME　２枠←４枠）
    ''' </summary>
    ''' <returns></returns>
    Private Function Fncシフト月間TR_Modify_A() As Boolean

        Dim lngLENGTH As Integer

        ' This follows the same gate as the 受注TR check, but against SIFTMR.K_OVE_TIME with a
        ' target length of 4.
        Fncシフト月間TR_Modify_A = True
        Try
            ' A length of 4 gives Pass. Any other length, or no value (which leaves 0), leads to
            ' the ALTER below.
            Dim wLength As Integer? = GetNumberLength("SIFTMR", "K_OVE_TIME")
            If wLength.HasValue Then lngLENGTH = wLength.Value
            If lngLENGTH = 4 Then
                lblK_OVE_TIME.Text = "Pass"
                Exit Function
            End If
            lblK_OVE_TIME.Text = "Working"
            lblK_OVE_TIME.Refresh()
            If Fncシフト月間TR_Modify_A_Go() = True Then
                lblK_OVE_TIME.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,シフト月間TR　MODIFY(K_OVE_TIME)　変更OK")
            Else
                lblK_OVE_TIME.Text = "ＮＧ"
                Fncシフト月間TR_Modify_A = False
            End If
        Catch ex As Exception
            ' An exception in the lookup or the ALTER shows ＮＧ and returns False without logging.
            lblK_OVE_TIME.Text = "ＮＧ"
            Fncシフト月間TR_Modify_A = False
        End Try
    End Function
    ''' <summary>
    ''' シフト月間TR　22時　変更修正　実行
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Fncシフト月間TR_Modify_A_Go() As Boolean
        Dim strSQL As String

        Fncシフト月間TR_Modify_A_Go = True
        ' NUMBER(04) has no scale, so Oracle treats it as NUMBER(4,0), which holds whole values up
        ' to 9999.
        strSQL = " ALTER TABLE SIFTMR MODIFY ( K_OVE_TIME NUMBER(04)) "
        If FncSQL_write_Exec(strSQL) = True Then
        Else
            Fncシフト月間TR_Modify_A_Go = False
        End If

    End Function

    ''' <summary>
    ''' 友の会を新規作成  KAISYAの項目チェックから行う
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Fnc友の会_新規作成() As Boolean
        Dim strSQL As String

        Fnc友の会_新規作成 = True
        ' The probe has the same shape as the クロスモール one. An empty KAIIN table still passes, and
        ' any exception leads to Fnc友の会_Create.
        strSQL = " SELECT KAISYA FROM KAIIN WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' The reader is closed on the next lines after the label is set, and the Catch path
            ' never assigns it in this call.
            drdMate = mcmdMate.ExecuteReader
            lblKAIIN.Text = "Pass"
            drdMate.Close()
        Catch ex As Exception
            lblKAIIN.Text = "Working"
            lblKAIIN.Refresh()
            If Fnc友の会_Create() = True Then
                lblKAIIN.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 友の会　新規作成OK")
            Else
                lblKAIIN.Text = "ＮＧ"
                Fnc友の会_新規作成 = False
            End If
        End Try
        lblKAIIN.Refresh()
    End Function
    ''' <summary>
    ''' 友の会　新規作成 kaisyaの項目から作成 ロジック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Fnc友の会_Create() As Boolean
        'SQL文
        Dim strSQL As String

        Fnc友の会_Create = True

        strSQL = ""
        ' The CREATE statement is built by plain concatenation, and the result of
        ' FncSQL_write_Exec is returned unchanged.
        strSQL = strSQL & "CREATE TABLE　KAIIN "
        strSQL = strSQL & "("
        ' The six NOT NULL columns from KAISYA to KISETU form the primary key declared below.
        strSQL = strSQL & "   KAISYA            NUMBER(03,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,KAIIN             NUMBER(13,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,NEN               NUMBER(08,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,TENPO             NUMBER(05,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,SEQNO             NUMBER(03,0)  DEFAULT 0   NOT NULL"
        strSQL = strSQL & "  ,KISETU            NUMBER(01,0)  DEFAULT 0   NOT NULL"
        ' NDATE, TANTO and HKUBN repeat as twelve numbered groups, 1 through 12, all defaulting to
        ' 0.
        strSQL = strSQL & "  ,NKUBN             NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE1            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO1            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN1            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE2            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO2            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN2            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE3            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO3            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN3            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE4            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO4            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN4            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE5            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO5            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN5            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE6            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO6            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN6            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE7            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO7            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN7            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE8            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO8            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN8            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE9            NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO9            NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN9            NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE10           NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO10           NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN10           NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE11           NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO11           NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN11           NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,NDATE12           NUMBER(08,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,TANTO12           NUMBER(05,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,HKUBN12           NUMBER(01,0)  DEFAULT 0 "
        strSQL = strSQL & "  ,SETDATE           NUMBER(8,0)   DEFAULT 0 "
        strSQL = strSQL & "  ,HENDATE           NUMBER(8,0)   DEFAULT 0 "
        strSQL = strSQL & "  ,DELDATE           NUMBER(8,0)   DEFAULT 0 "
        strSQL = strSQL & "  ,KOSDATE           NUMBER(8,0)   DEFAULT 0 "
        strSQL = strSQL & "  ,KOSTIME           NUMBER(6,0)   DEFAULT 0 "
        strSQL = strSQL & "  ,TNMTNO            NUMBER(4,0)   DEFAULT 0 "
        strSQL = strSQL & "  ,PGMID             VARCHAR2(10)  DEFAULT ' ' "
        ' The key has six columns (KAISYA, KAIIN, NEN, TENPO, SEQNO, KISETU), so one member may
        ' hold several rows for different years, stores, sequence numbers or KISETU values.
        strSQL = strSQL & " ,CONSTRAINT PK_KAIIN "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,KAIIN,NEN,TENPO,SEQNO,KISETU) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        Fnc友の会_Create = FncSQL_write_Exec(strSQL)
    End Function
#Region "軽減税率対応"
    ''' <summary>
    ''' This fills only TableUpData slot 1, with table SYSTM and column MULTI_TAX, and passes 1 as
    ''' the count to FncTable_Check and FncTABLE_UP.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加1() As Boolean
        Fnc_軽減税率対応_追加1 = True
        ' Slots are numbered from 1. Each 軽減税率対応 step overwrites them from slot 1 up, and slots
        ' above its count keep whatever an earlier step left there.
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SYSTM"
        TableUpData(1).strCULUNM = "MULTI_TAX"
        TableUpData(1).strteigi = "NUMBER(1,0) DEFAULT 0 "
        TableUpData(1).strTeigiP = ""
        ' A True check result means nothing is to be added, so the label shows Pass and a skip
        ' line is logged. Otherwise FncTABLE_UP is asked to add the column.
        If FncTable_Check(1) = True Then
            lblMulti_Tax_Up.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,システムマスタ　追加スキップ")
        Else
            lblMulti_Tax_Up.Text = "Working"
            If FncTABLE_UP(1) = True Then
                lblMulti_Tax_Up.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , システムマスタ　追加　ＯＫ")
            Else
                ' Only this branch sets False, so both Pass and ＯＫ return True.
                Fnc_軽減税率対応_追加1 = False
                lblMulti_Tax_Up.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up.Refresh()
    End Function
    ''' <summary>
    ''' This fills two slots for BUMON, TAXNO2 and TAXNO_D, both as NUMBER(4,0) with no default.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加2() As Boolean
        Fnc_軽減税率対応_追加2 = True
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "BUMON"
        TableUpData(1).strCULUNM = "TAXNO2"
        TableUpData(1).strteigi = "NUMBER(4,0) "
        TableUpData(1).strTeigiP = ""
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "BUMON"
        TableUpData(2).strCULUNM = "TAXNO_D"
        TableUpData(2).strteigi = "NUMBER(4,0) "
        TableUpData(2).strTeigiP = ""
        ' The count 2 matches the number of slots filled above. Adding a column to this step means
        ' filling slot 3 and raising this count in both calls.
        If FncTable_Check(2) = True Then
            lblMulti_Tax_Up2.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,部門マスタ　追加スキップ")
        Else
            lblMulti_Tax_Up2.Text = "Working"
            If FncTABLE_UP(2) = True Then
                lblMulti_Tax_Up2.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 部門マスタ　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加2 = False
                lblMulti_Tax_Up2.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up2.Refresh()
    End Function
    ''' <summary>
    ''' This fills nine slots, all for SYOHN: three NUMBER(4,0) tax number columns and six
    ''' NUMBER(11,2) amount columns.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加3() As Boolean
        Fnc_軽減税率対応_追加3 = True
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SYOHN"
        TableUpData(1).strCULUNM = "TAXNO_D"
        TableUpData(1).strteigi = "NUMBER(4, 0) "
        TableUpData(1).strTeigiP = ""
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SYOHN"
        TableUpData(2).strCULUNM = "TAXNO"
        TableUpData(2).strteigi = "NUMBER(4, 0) "
        TableUpData(2).strTeigiP = ""
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "SYOHN"
        TableUpData(3).strCULUNM = "TAXNO2"
        TableUpData(3).strteigi = "NUMBER(4, 0) "
        TableUpData(3).strTeigiP = ""
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "SYOHN"
        ' Column names from here on are written in lower case, while the earlier entries are in
        ' upper case, and they are stored in the slot exactly as written.
        TableUpData(4).strCULUNM = "ukins_k2"
        TableUpData(4).strteigi = "NUMBER(11, 2) "
        TableUpData(4).strTeigiP = ""
        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "SYOHN"
        TableUpData(5).strCULUNM = "ukin_k2"
        TableUpData(5).strteigi = "NUMBER(11, 2) "
        TableUpData(5).strTeigiP = ""
        TableUpData(6).intFlag = 0
        TableUpData(6).strTable = "SYOHN"
        TableUpData(6).strCULUNM = "ukins1_k2"
        TableUpData(6).strteigi = "NUMBER(11, 2) "
        TableUpData(6).strTeigiP = ""
        TableUpData(7).intFlag = 0
        TableUpData(7).strTable = "SYOHN"
        TableUpData(7).strCULUNM = "ukin1_k2"
        TableUpData(7).strteigi = "NUMBER(11, 2) "
        TableUpData(7).strTeigiP = ""
        TableUpData(8).intFlag = 0
        TableUpData(8).strTable = "SYOHN"
        TableUpData(8).strCULUNM = "ukins2_k2"
        TableUpData(8).strteigi = "NUMBER(11, 2) "
        TableUpData(8).strTeigiP = ""
        TableUpData(9).intFlag = 0
        TableUpData(9).strTable = "SYOHN"
        TableUpData(9).strCULUNM = "ukin2_k2"
        TableUpData(9).strteigi = "NUMBER(11, 2) "
        TableUpData(9).strTeigiP = ""
        ' The count 9 is the last slot filled above. FncTable_Check and FncTABLE_UP receive the
        ' same value, so the check and the update cover the same set.
        If FncTable_Check(9) = True Then
            lblMulti_Tax_Up3.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,商品マスタ　追加スキップ")
        Else
            lblMulti_Tax_Up3.Text = "Working"
            If FncTABLE_UP(9) = True Then
                lblMulti_Tax_Up3.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 商品マスタ　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加3 = False
                lblMulti_Tax_Up3.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up3.Refresh()
    End Function
    ''' <summary>
    ''' This fills four slots for TOKBI: TAXNO, TAXNO2, UKIN_K as NUMBER(11,2), and TAXNO_D.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加4() As Boolean
        Fnc_軽減税率対応_追加4 = True
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "TOKBI"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4, 0) "
        TableUpData(1).strTeigiP = ""
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "TOKBI"
        TableUpData(2).strCULUNM = "TAXNO2"
        TableUpData(2).strteigi = "NUMBER(4, 0) "
        TableUpData(2).strTeigiP = ""
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "TOKBI"
        TableUpData(3).strCULUNM = "UKIN_K"
        TableUpData(3).strteigi = "NUMBER(11, 2) "
        TableUpData(3).strTeigiP = ""
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "TOKBI"
        TableUpData(4).strCULUNM = "TAXNO_D"
        TableUpData(4).strteigi = "NUMBER(4, 0) "
        TableUpData(4).strTeigiP = ""
        ' The count 4 leaves slots 5 and above as an earlier step set them. If 追加3 ran first,
        ' those slots still hold SYOHN entries that this call is not given.
        If FncTable_Check(4) = True Then
            lblMulti_Tax_Up4.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,特売名マスタ　追加スキップ")
        Else
            lblMulti_Tax_Up4.Text = "Working"
            If FncTABLE_UP(4) = True Then
                lblMulti_Tax_Up4.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 特売名マスタ　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加4 = False
                lblMulti_Tax_Up4.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up4.Refresh()
    End Function
#End Region

End Class
