' Brings an Oracle schema up to date, one table or column at a time. Each step first checks
' whether the object is already there: through Check(table, column), or for SALE_CD by running a
' SELECT and treating any exception as absence. When it is missing, the step sends DDL through
' FncSQL_write_Exec, logs the outcome with gobjCommDB.psbログ出力 and shows Working, Pass, ＯＫ or ＮＧ on
' a status label, refreshing it at once so the change is visible during the run. The touch-panel
' step chains its four tables on one blnRtn flag, so a failed ALTER stops the ALTERs after it.
' Data structures used elsewhere in the form are also declared here.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports cntFkeyPanel86.cntFkeyPanel86
Imports cntHaedPanel86.cntHeadPanel86
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports System.Math
Imports cls共通
Imports clsCommDB.mclsCommDB
Imports clsTANTO.mclsTANTO

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field is a String, so any numeric value read into it stays text until the consumer
    ''' converts it.
    ''' </summary>
    Public Structure XmlData
        Public Xml名称 As String
        Public Xml会社 As String
        Public Xml部門 As String
        Public Xml漢字 As String
        Public Xml仮名 As String
        Public Xml分類 As String
        Public Xml部門区分1 As String
        Public Xml部門区分2 As String
        Public Xml在庫更新 As String
        Public Xmlマイナス部門 As String
        Public Xml部門原価率 As String
        Public Xml委託区分 As String
        Public Xml消化区分 As String
        Public Xml委託仕入先 As String
        Public Xml顧客履歴 As String
        Public Xml顧客更新 As String
        Public Xml顧客ポイント As String
        Public Xml税区分売上 As String
        Public Xml税区分仕入 As String
        Public Xml税番号 As String
        Public Xml売上値引 As String
        Public Xml売上値引開始 As String
        Public Xml売上値引終了 As String
        Public Xml値引対象1 As String
        Public Xml値引対象2 As String
        Public Xmlゾーン As String

    End Structure

    ''' <summary>
    ''' Builds one CREATE TABLE statement for HOLDTZM and runs it. There is no existence check here,
    ''' so the result is simply what FncSQL_write_Exec returns: False when the statement is
    ''' rejected, for example because the table already exists.
    ''' </summary>
    Private Function fncCreateTable_HOLDTZM() As Boolean
        Dim blnRtn As Boolean
        Dim strMsg As String
        Dim sqlcrt As String = ""
        '※追加分
        blnRtn = True
        strMsg = ""
        ' Each fragment ends with vbNewLine so the statement keeps one column per line, which
        ' makes it readable when it is logged.
        sqlcrt = "CREATE TABLE HOLDTZM " & vbNewLine
        sqlcrt += "(" & vbNewLine
        sqlcrt += "    KAISYA           NUMBER(03,0)  NOT NULL, " & vbNewLine
        sqlcrt += "    S_DATE           NUMBER(08,0)  NOT NULL, " & vbNewLine
        sqlcrt += "    HOLDCD           NUMBER(20,0)  NOT NULL, " & vbNewLine
        sqlcrt += "    TENPO            NUMBER(05,0)  NOT NULL, " & vbNewLine
        sqlcrt += "    REGNO            NUMBER(02,0)  NOT NULL, " & vbNewLine
        sqlcrt += "    DENP             NUMBER(08,0)  NOT NULL, " & vbNewLine
        sqlcrt += "    GYO              NUMBER(02,0)  NOT NULL, " & vbNewLine
        sqlcrt += "    KYAKU            NUMBER(20,0), " & vbNewLine
        sqlcrt += "    HANBI            NUMBER(13,0), " & vbNewLine
        sqlcrt += "    TANTO            NUMBER(13,0), " & vbNewLine
        sqlcrt += "    UDATE            NUMBER(08,0), " & vbNewLine
        sqlcrt += "    UTIME            NUMBER(08,0), " & vbNewLine
        sqlcrt += "    KYKSO            NUMBER(03,0), " & vbNewLine
        sqlcrt += "    JAN              NUMBER(14,0), " & vbNewLine
        sqlcrt += "    SYOHN_NM         VARCHAR2(60), " & vbNewLine
        sqlcrt += "    BUMON            NUMBER(04,0), " & vbNewLine
        sqlcrt += "    BUMON_NM         VARCHAR2(32), " & vbNewLine
        sqlcrt += "    BUNRI            NUMBER(04,0), " & vbNewLine
        sqlcrt += "    TAX_KUBN         NUMBER(01,0), " & vbNewLine
        sqlcrt += "    TAX_RITU         NUMBER(03,0), " & vbNewLine
        sqlcrt += "    TAX_HASU         NUMBER(01,0), " & vbNewLine
        sqlcrt += "    UKIN             NUMBER(11,2), " & vbNewLine
        sqlcrt += "    UKINS            NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKIN_N          NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKIN            NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKINS           NUMBER(11,2), " & vbNewLine
        sqlcrt += "    TAX_KIN          NUMBER(11,2), " & vbNewLine
        sqlcrt += "    NEBIKI_HASU      NUMBER(01,0), " & vbNewLine
        sqlcrt += "    NEBI_KIN         NUMBER(11,2), " & vbNewLine
        sqlcrt += "    WARI_RITU        NUMBER(03,0), " & vbNewLine
        sqlcrt += "    WARIBI_KIN       NUMBER(11,2), " & vbNewLine
        sqlcrt += "    NEWARIBI_KIN     NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKIN1           NUMBER(11,2), " & vbNewLine
        sqlcrt += "    KOSU             NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKEI1           NUMBER(11,2), " & vbNewLine
        sqlcrt += "    NEBIKI           NUMBER(11,2), " & vbNewLine
        sqlcrt += "    WARIBIKI         NUMBER(11,2), " & vbNewLine
        sqlcrt += "    NEWARIBIKI_N     NUMBER(11,2), " & vbNewLine
        sqlcrt += "    NEWARIBIKI       NUMBER(11,2), " & vbNewLine
        sqlcrt += "    NEWARIBIKIS      NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKEI2           NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKEI            NUMBER(11,2), " & vbNewLine
        sqlcrt += "    URKEIS           NUMBER(11,2), " & vbNewLine
        sqlcrt += "    TAX              NUMBER(11,2), " & vbNewLine
        sqlcrt += "    BIHEN_FLG        NUMBER(01,0), " & vbNewLine
        sqlcrt += "    SYOHN_UKIN       NUMBER(11,2), " & vbNewLine
        sqlcrt += "    SYOHN_UKINS      NUMBER(11,2), " & vbNewLine
        sqlcrt += "    TOKUBAI          NUMBER(04,0), " & vbNewLine
        sqlcrt += "    MIX              NUMBER(04,0), " & vbNewLine
        sqlcrt += "    MIX_NM           VARCHAR2(32), " & vbNewLine
        sqlcrt += "    DKIN             NUMBER(11,2), " & vbNewLine
        sqlcrt += "    DKEI             NUMBER(11,2), " & vbNewLine
        sqlcrt += "    SIIRE            NUMBER(04,0), " & vbNewLine
        sqlcrt += "    HINBAN           VARCHAR2(15), " & vbNewLine
        sqlcrt += "    SETDATE          NUMBER(08,0), " & vbNewLine
        sqlcrt += "    SET_DATE         DATE, " & vbNewLine
        sqlcrt += "    HEN_DATE         DATE, " & vbNewLine
        sqlcrt += "    TNMTNO           NUMBER(04,0), " & vbNewLine
        sqlcrt += "    PGMID            VARCHAR2(10), " & vbNewLine
        ' The key covers six columns; HOLDCD and the amounts are outside it, so two rows with the
        ' same company, date, store, register, slip and line are rejected even when their HOLDCD
        ' differs.
        sqlcrt += "CONSTRAINT HOLDTZM " & vbNewLine
        sqlcrt += "    PRIMARY KEY (KAISYA,S_DATE,TENPO, REGNO, DENP, GYO ) " & vbNewLine
        ' The key's index goes to tablespace MATE_INDX. With INITIAL 10M, NEXT 1M and PCTINCREASE
        ' 0, every extent after the first stays 1M instead of growing.
        sqlcrt += "    USING INDEX TABLESPACE MATE_INDX " & vbNewLine
        sqlcrt += "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) " & vbNewLine
        sqlcrt += ") "


        If blnRtn = True Then
            If FncSQL_write_Exec(sqlcrt) = False Then
                blnRtn = False
            End If
        End If

        Return blnRtn

    End Function

    ''' <summary>
    ''' Adds KEY_VALUE2 to four key tables in turn, repeating one pattern for each: check, ALTER if
    ''' missing, map the result to Pass, ＯＫ or ＮＧ, log it and show it on lblTOUCH_PANEL.
    ''' </summary>
    Private Function FncExecタッチパネル_項目追加() As Boolean
        Dim blnRtn As Boolean = True
        Dim strDus As String = "Pass"
        Dim strALTER As String = ""
        Dim strWhere As String = ""
        Dim sql As String = ""


        strWhere = ""

        ' AndAlso means Check is not even called once an earlier ALTER has failed.
        If blnRtn = True AndAlso Check("P_FSCKEY", "KEY_VALUE2") = False Then
            lblTOUCH_PANEL.Text = "Working"
            lblTOUCH_PANEL.Refresh()

            ' Because of DEFAULT 0, Oracle gives rows that already exist 0 in the new column
            ' rather than NULL.
            sql = "ALTER TABLE P_FSCKEY " & _
                " ADD " & _
                "   ( KEY_VALUE2　NUMBER(10, 0) DEFAULT 0 " & _
                " ) " & Chr(13) & Chr(10)
            blnRtn = FncSQL_write_Exec(sql)
            If blnRtn = True Then
                strDus = "ＯＫ"
            End If
        Else
            strDus = "Pass"
        End If


        ' This runs after the If, so a failure overrides both ＯＫ and the Pass set in the Else
        ' branch.
        If blnRtn = False Then
            strDus = "ＮＧ"
        End If
        Select Case strDus
            Case "Pass"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , POSタッチパネル 値2　追加スキップ")
            Case "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , POSタッチパネル 値2　追加OK")
            Case "ＮＧ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , POSタッチパネル 値2　追加NG")
        End Select
        lblTOUCH_PANEL.Text = strDus
        lblTOUCH_PANEL.Refresh()
        ' strALTER collects one summary line per table, each ending in vbNewLine.
        strALTER += "POSタッチパネル 値2 " & strDus & vbNewLine


        ' From here on, a failed ALTER earlier in the chain sends each block to its Else. For
        ' example, if P_PKEY fails, SPKEY gets Pass and then ＮＧ from the override below, so it is
        ' logged as 追加NG without being tried.
        If blnRtn = True AndAlso Check("SFSCKEY", "KEY_VALUE2") = False Then
            lblTOUCH_PANEL.Text = "Working"
            lblTOUCH_PANEL.Refresh()

            sql = "ALTER TABLE SFSCKEY " & _
                " ADD " & _
                "   ( KEY_VALUE2　NUMBER(10, 0) DEFAULT 0 " & _
                " ) " & Chr(13) & Chr(10)
            blnRtn = FncSQL_write_Exec(sql)
            If blnRtn = True Then
                strDus = "ＯＫ"
            End If
        Else
            strDus = "Pass"
        End If


        If blnRtn = False Then
            strDus = "ＮＧ"
        End If
        Select Case strDus
            Case "Pass"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , POSタッチパネル送信 値2　追加スキップ")
            Case "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , POSタッチパネル送信 値2　追加OK")
            Case "ＮＧ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , POSタッチパネル送信 値2　追加NG")
        End Select
        lblTOUCH_PANEL.Text = strDus
        lblTOUCH_PANEL.Refresh()
        strALTER += "POSタッチパネル送信 値2 " & strDus & vbNewLine


        If blnRtn = True AndAlso Check("P_PKEY", "KEY_VALUE2") = False Then
            lblTOUCH_PANEL.Text = "Working"
            lblTOUCH_PANEL.Refresh()

            sql = "ALTER TABLE P_PKEY " & _
                " ADD " & _
                "   ( KEY_VALUE2　NUMBER(10, 0) DEFAULT 0 " & _
                " ) " & Chr(13) & Chr(10)
            blnRtn = FncSQL_write_Exec(sql)
            If blnRtn = True Then
                strDus = "ＯＫ"
            End If
        Else
            strDus = "Pass"
        End If


        If blnRtn = False Then
            strDus = "ＮＧ"
        End If
        Select Case strDus
            Case "Pass"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , PLUキーボード 値2　追加スキップ")
            Case "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , PLUキーボード 値2　追加OK")
            Case "ＮＧ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , PLUキーボード 値2　追加NG")
        End Select
        lblTOUCH_PANEL.Text = strDus
        lblTOUCH_PANEL.Refresh()
        strALTER += "PLUキーボード 値2 " & strDus & vbNewLine


        If blnRtn = True AndAlso Check("SPKEY", "KEY_VALUE2") = False Then
            lblTOUCH_PANEL.Text = "Working"
            lblTOUCH_PANEL.Refresh()

            sql = "ALTER TABLE SPKEY " & _
                " ADD " & _
                "   ( KEY_VALUE2　NUMBER(10, 0) DEFAULT 0 " & _
                " ) " & Chr(13) & Chr(10)
            blnRtn = FncSQL_write_Exec(sql)
            If blnRtn = True Then
                strDus = "ＯＫ"
            End If
        Else
            strDus = "Pass"
        End If


        If blnRtn = False Then
            strDus = "ＮＧ"
        End If
        Select Case strDus
            Case "Pass"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , PLUキーボード送信 値2　追加スキップ")
            Case "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , PLUキーボード送信 値2　追加OK")
            Case "ＮＧ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , PLUキーボード送信 値2　追加NG")
        End Select
        lblTOUCH_PANEL.Text = strDus
        lblTOUCH_PANEL.Refresh()
        strALTER += "PLUキーボード送信 値2 " & strDus & vbNewLine

        ' Each table's outcome shows only on the label and in the log; the return value is True in
        ' every case.
        Return True

    End Function



    ''' <summary>
    ''' Probes for SALE_CD by selecting it from URTZM and URPRM. Any exception from the probe is
    ''' taken as a missing column and leads to the ALTERs. ROWNUM = 1 limits the read to one row,
    ''' and an empty table still succeeds because only the column names have to resolve.
    ''' </summary>
    Private Function Fnc売上明細_割引セールコード() As Boolean

        Dim blnRtn As Boolean = True
        Dim sql As String
        Dim mySqlEx As Exception

        sql = " SELECT A.SALE_CD, B.SALE_CD FROM URTZM A, URPRM B WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = sql  '登録削除分の取得
                .Connection = mcnnMate
            End With

            ' The reader is closed at once because only success or failure of the query matters;
            ' closing it also frees the shared reader for the next user.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

            ' No Refresh here; the single Refresh after the Try repaints the label for both the
            ' Pass and the Work paths.
            lblURTZM_SALE_CD.Text = "Pass"

        Catch mySqlEx
            lblURTZM_SALE_CD.Text = "Work"
            lblURTZM_SALE_CD.Refresh()

            ' Both URTZM and URPRM are probed, and both are altered on the same path. URTZM is
            ' skipped there when it already has the column.
            If Fnc売上明細_割引セールコード_Add() = True Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細割引セールコード　追加OK")
                lblURTZM_SALE_CD.Text = "ＯＫ"
            Else
                lblURTZM_SALE_CD.Text = "ＮＧ"
                ' blnRtn becomes False only when the ALTERs fail; Pass and ＯＫ both leave it True.
                blnRtn = False
            End If

        End Try

        lblURTZM_SALE_CD.Refresh()

        Return blnRtn

    End Function

    ''' <summary>
    ''' Adds SALE_CD to URTZM first, then URPRM, stopping at the first failure. Oracle commits each
    ''' ALTER by itself. If URPRM fails, URTZM keeps its new column, and the next run skips URTZM
    ''' and retries URPRM.
    ''' </summary>
    Private Function Fnc売上明細_割引セールコード_Add() As Boolean

        Dim blnRtn As Boolean = True

        Dim sql As String = ""

        '売上サマリーファイル
        sql = "ALTER TABLE URTZM " & _
                    " ADD " & _
                    " ( SALE_CD　NUMBER(06, 0) " & _
                    ") " & Chr(13) & Chr(10)
        ' AndAlso runs the ALTER only when Check reports the column missing; if URTZM already has
        ' SALE_CD the whole condition is False and control moves on to URPRM.
        If Check("URTZM", "SALE_CD") = False AndAlso FncSQL_write_Exec(sql) = False Then
            blnRtn = False
            GoTo NextStep
        End If

        sql = "ALTER TABLE URPRM " & _
                    " ADD " & _
                    " ( SALE_CD　NUMBER(06, 0) " & _
                    ") " & Chr(13) & Chr(10)
        ' URPRM has no Check guard, so its ALTER is always sent once this path is reached.
        If FncSQL_write_Exec(sql) = False Then
            blnRtn = False
            GoTo NextStep
        End If

' Both GoTo jumps land here, and so does normal flow, so every exit returns the current blnRtn.
NextStep:
        Return blnRtn

    End Function
    Public Structure 項目
        Public mstrName As String
        Public mintLevel As Integer
        Public mintTag As Integer
        Public mintLine As Integer
        Public mintPos1 As Integer
        Public mintPos2 As Integer
        Public mintPos3 As Integer
        Public mintPos4 As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mstrNewSet As String
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure

    Public Structure Cm
        Friend Kubn As String
        Friend Mongon As String
    End Structure


    ''' <summary>
    ''' Pairs a column name with a Func(Of String, Boolean). Both properties only store and return
    ''' their values, with no checks, so either can be Nothing.
    ''' </summary>
    Public Class ColumnAndAlterFunc

        Private _ColumnName As String

        Public Property ColumnName() As String
            Get
                Return _ColumnName
            End Get
            Set(ByVal value As String)
                _ColumnName = value
            End Set
        End Property


        Private _AlterFunc As Func(Of String, Boolean)

        Public Property AlterFunc() As Func(Of String, Boolean)
            Get
                Return _AlterFunc
            End Get
            Set(ByVal value As Func(Of String, Boolean))
                _AlterFunc = value
            End Set
        End Property

    End Class



End Class
