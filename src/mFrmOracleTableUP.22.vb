' Each step brings an Oracle schema up to a required shape by adding columns, tables or sequences
' only when a check finds them absent, then showing the outcome on the step's own form label and
' writing it through gobjCommDB.psbログ出力. The column steps share the TableUpData array: a step
' rewrites entries from index 1 upward and then passes FncTable_Check and FncTABLE_UP the number
' of entries it filled, so the array must be filled before those calls. The table and sequence
' steps instead build DDL text and hand it to FncSQL_write_Exec after CheckTable or FncSeq_Check
' reports the object missing. Each step returns True when its objects already existed or were
' created, and False when a creation failed. Steps that handle several objects chain one Boolean,
' so they stop at the first failure.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports Microsoft.VisualBasic.FileIO

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "軽減税率対応_追加22"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加22
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加22() As Boolean
        ' blnRet is reused for every step: it first holds whether the sequence exists, then, if it
        ' did not, whether creating it succeeded, and the next sequence is only tried while it
        ' stays True.
        Dim blnRet As Boolean
        Dim strSQLW As String
        Dim strSQL As String

        '初期処理
        blnRet = True
        ' The status texts used by every step in this file are Working, Pass (object already
        ' present), ＯＫ (created) and ＮＧ (creation failed).
        lblMulti_Tax_Up22.Text = "Working"

        strSQLW = ""

        'シーケンス作成
        strSQL = ""

        '売価変更履歴シーケンス
        blnRet = FncSeq_Check("BAIHNSEQ_999")
        ' A True check means the sequence already exists, so creation is skipped and blnRet stays
        ' True, which lets the tax master sequence block run.
        If blnRet = True Then
            lblMulti_Tax_Up22.Text = "Pass"
            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,売価変更履歴シーケンス 作成スキップ")
        Else

            ' With CYCLE, Oracle restarts the sequence at MINVALUE 1 after it hands out 999999999
            ' (nine digits) instead of raising an error, so its values never grow past nine
            ' digits.
            strSQL = "CREATE SEQUENCE BAIHNSEQ_999 MINVALUE 1 MAXVALUE 999999999 CYCLE "

            ' On failure only the ＮＧ label and the log entry record it; blnRet False then keeps
            ' the tax master sequence block below from running.
            blnRet = FncSQL_write_Exec(strSQL)
            If blnRet = True Then
                lblMulti_Tax_Up22.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " ,売価変更履歴シーケンス 作成　ＯＫ")
            Else
                lblMulti_Tax_Up22.Text = "ＮＧ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " ,売価変更履歴シーケンス 追加　ＮＧ")
            End If
            ' Refresh repaints the label at once, so the result is visible while later work in the
            ' same call chain is still running.
            lblMulti_Tax_Up22.Refresh()
        End If

        ' Runs only when the sales price history sequence exists or was just created. For example,
        ' if the first CREATE fails, the function returns False and the label stays at ＮＧ.
        If blnRet = True Then
            lblMulti_Tax_Up22.Text = "Working"

            '税マスタ履歴シーケンス
            blnRet = FncSeq_Check("TAXMFPRSEQ_999")
            If blnRet = True Then
                lblMulti_Tax_Up22.Text = "Pass"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ履歴シーケンス 作成スキップ")
            Else

                ' Same pattern with an eight-digit ceiling: after 99999999 the next value wraps
                ' back to 1.
                strSQL = "CREATE SEQUENCE TAXMFPRSEQ_999 MINVALUE 1 MAXVALUE 99999999 CYCLE "

                blnRet = FncSQL_write_Exec(strSQL)
                If blnRet = True Then
                    lblMulti_Tax_Up22.Text = "ＯＫ"
                    'ログ出力
                    Call gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ履歴シーケンス 作成　ＯＫ")
                Else
                    lblMulti_Tax_Up22.Text = "ＮＧ"
                    'ログ出力
                    Call gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ履歴シーケンス 追加　ＮＧ")
                End If
                lblMulti_Tax_Up22.Refresh()
            End If
        End If

        ' True means both sequences are present. The label shows the outcome of the last step that
        ' ran, which can be Pass from the second check even when the first sequence was just
        ' created.
        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加23"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加23
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加23() As Boolean
        ' Fills entries 1 to 9 of the shared TableUpData array for SSYOHN. Every field of every
        ' index up to the count 9 passed below is rewritten, so no value from an earlier step's
        ' fill remains within that range.
        Dim blnRet As Boolean

        '初期処理
        blnRet = True

        'テーブル 構造体セット
        TableUpData(1).intFlag = 0
        ' Each entry names the target table, the column and its Oracle type. intFlag is reset to 0
        ' and strTeigiP cleared because the array is shared across steps and would otherwise keep
        ' another step's values.
        TableUpData(1).strTable = "SSYOHN"
        TableUpData(1).strCULUNM = "TAXNO_D"
        ' NUMBER(4, 0) holds whole numbers of up to four digits, from -9999 to 9999.
        TableUpData(1).strteigi = "NUMBER(4, 0) "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SSYOHN"
        TableUpData(2).strCULUNM = "TAXNO"
        TableUpData(2).strteigi = "NUMBER(4, 0) "
        TableUpData(2).strTeigiP = ""

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "SSYOHN"
        TableUpData(3).strCULUNM = "TAXNO2"
        TableUpData(3).strteigi = "NUMBER(4, 0) "
        TableUpData(3).strTeigiP = ""

        '税抜売上金額
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "SSYOHN"
        ' NUMBER(11, 2) allows nine integer digits and two decimals, so the largest value is
        ' 999999999.99.
        TableUpData(4).strCULUNM = "ukins_k2"
        TableUpData(4).strteigi = "NUMBER(11, 2) "
        TableUpData(4).strTeigiP = ""

        '売上金額
        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "SSYOHN"
        TableUpData(5).strCULUNM = "ukin_k2"
        TableUpData(5).strteigi = "NUMBER(11, 2) "
        TableUpData(5).strTeigiP = ""

        '税抜売上金額
        TableUpData(6).intFlag = 0
        TableUpData(6).strTable = "SSYOHN"
        TableUpData(6).strCULUNM = "ukins1_k2"
        TableUpData(6).strteigi = "NUMBER(11, 2) "
        TableUpData(6).strTeigiP = ""

        '売上金額
        TableUpData(7).intFlag = 0
        TableUpData(7).strTable = "SSYOHN"
        TableUpData(7).strCULUNM = "ukin1_k2"
        TableUpData(7).strteigi = "NUMBER(11, 2) "
        TableUpData(7).strTeigiP = ""

        '税抜売上金額
        TableUpData(8).intFlag = 0
        TableUpData(8).strTable = "SSYOHN"
        TableUpData(8).strCULUNM = "ukins2_k2"
        TableUpData(8).strteigi = "NUMBER(11, 2) "
        TableUpData(8).strTeigiP = ""

        '売上金額
        TableUpData(9).intFlag = 0
        TableUpData(9).strTable = "SSYOHN"
        TableUpData(9).strCULUNM = "ukin2_k2"
        TableUpData(9).strteigi = "NUMBER(11, 2) "
        TableUpData(9).strTeigiP = ""


        ' A True result means the columns described by entries 1 to 9 are already present. Nothing
        ' is altered, and the step counts as success.
        If FncTable_Check(9) = True Then
            lblMulti_Tax_Up23.Text = "Pass"

            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,商品マスタ送信　追加スキップ")
        Else
            lblMulti_Tax_Up23.Text = "Working"

            ' FncTABLE_UP gets the same count, so it is handed exactly the entries just filled. On
            ' failure no log line is written here, and blnRet becomes False.
            If FncTABLE_UP(9) = True Then
                lblMulti_Tax_Up23.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 商品マスタ送信　追加　ＯＫ")
            Else
                blnRet = False
                lblMulti_Tax_Up23.Text = "ＮＧ"
            End If
        End If
        ' Refresh runs on every path, so Pass, ＯＫ or ＮＧ appears at once. The Working text set
        ' before the alteration has already been replaced by then.
        lblMulti_Tax_Up23.Refresh()

        ' False only when FncTABLE_UP failed; a skipped step returns True.
        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加24"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加24
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加24() As Boolean
        ' Only two entries are filled for SBUMON, matching the count 2 passed below. Entries from
        ' index 3 upward are not rewritten and keep whatever an earlier step stored.
        Dim blnRet As Boolean

        '初期処理
        blnRet = True

        'テーブル 構造体セット
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SBUMON"
        TableUpData(1).strCULUNM = "TAXNO2"
        ' Written as NUMBER(4,0) without the inner space used in other steps; Oracle reads both
        ' forms the same way.
        TableUpData(1).strteigi = "NUMBER(4,0)  "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SBUMON"
        TableUpData(2).strCULUNM = "TAXNO_D"
        TableUpData(2).strteigi = "NUMBER(4,0)  "
        TableUpData(2).strTeigiP = ""

        ' True means both SBUMON columns exist, so the step is skipped as a success.
        If FncTable_Check(2) = True Then
            lblMulti_Tax_Up24.Text = "Pass"

            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,部門マスタ送信　追加スキップ")
        Else
            lblMulti_Tax_Up24.Text = "Working"

            ' A failed alteration sets the label to ＮＧ and the return value to False, with no log
            ' line written from here.
            If FncTABLE_UP(2) = True Then
                lblMulti_Tax_Up24.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 部門マスタ送信　追加　ＯＫ")

            Else
                blnRet = False
                lblMulti_Tax_Up24.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up24.Refresh()

        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加25"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加25
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加25() As Boolean
        ' Four STOKBI entries are filled, and the count 4 below must stay equal to the highest
        ' index set here.
        Dim blnRet As Boolean

        '初期処理
        blnRet = True

        'テーブル 構造体セット
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "STOKBI"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4, 0) "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "STOKBI"
        TableUpData(2).strCULUNM = "TAXNO2"
        TableUpData(2).strteigi = "NUMBER(4, 0) "
        TableUpData(2).strTeigiP = ""

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "STOKBI"
        ' UKIN_K uses NUMBER(11, 2), two decimals like the SSYOHN amount columns, while the other
        ' three entries are four-digit integers.
        TableUpData(3).strCULUNM = "UKIN_K"
        TableUpData(3).strteigi = "NUMBER(11, 2) "
        TableUpData(3).strTeigiP = ""

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "STOKBI"
        TableUpData(4).strCULUNM = "TAXNO_D"
        TableUpData(4).strteigi = "NUMBER(4, 0) "
        TableUpData(4).strTeigiP = ""

        ' Skips with Pass when the STOKBI columns are already present.
        If FncTable_Check(4) = True Then
            lblMulti_Tax_Up25.Text = "Pass"

            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,特売名マスタ送信　追加スキップ")
        Else
            lblMulti_Tax_Up25.Text = "Working"

            If FncTABLE_UP(4) = True Then
                lblMulti_Tax_Up25.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 特売名マスタ送信　追加　ＯＫ")
            Else
                blnRet = False
                lblMulti_Tax_Up25.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up25.Refresh()

        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加26"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加26
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加26() As Boolean
        ' Five TRTZM entries are filled, and the count 5 passed below covers all of them.
        Dim blnRet As Boolean

        '初期処理
        blnRet = True

        '取置明細
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "TRTZM"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4, 0) "
        TableUpData(1).strTeigiP = ""

        '税率
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "TRTZM"
        TableUpData(2).strCULUNM = "TAXRATE"
        ' NUMBER(4, 2) keeps two integer and two decimal digits, so 10.00 or 8.00 fits but 100
        ' does not.
        TableUpData(2).strteigi = "NUMBER(4, 2) "
        TableUpData(2).strTeigiP = ""

        '税率番号
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "TRTZM"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4, 0) "
        TableUpData(3).strTeigiP = ""

        '税率
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "TRTZM"
        TableUpData(4).strCULUNM = "TAXRATE_D "
        TableUpData(4).strteigi = "NUMBER(4, 2) "
        TableUpData(4).strTeigiP = ""

        '税切替フラグ
        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "TRTZM"
        TableUpData(5).strCULUNM = "TAXSWITCHFLAG"
        ' NUMBER(1,0) holds a single digit, from -9 to 9.
        TableUpData(5).strteigi = "NUMBER(1,0) "
        TableUpData(5).strTeigiP = ""

        ' A True check skips the alteration and returns True.
        If FncTable_Check(5) = True Then
            lblMulti_Tax_Up26.Text = "Pass"

            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,取置明細　追加スキップ")
        Else
            lblMulti_Tax_Up26.Text = "Working"

            ' A failure here makes the function return False, and the label shows ＮＧ.
            If FncTABLE_UP(5) = True Then
                lblMulti_Tax_Up26.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 取置明細　追加　ＯＫ")

            Else
                blnRet = False
                lblMulti_Tax_Up26.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up26.Refresh()

        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加27"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加27
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加27() As Boolean
        ' Four OTNATZ entries hold a number and rate pair, then a second pair with the _D suffix,
        ' using the same types as the TRTZM step.
        Dim blnRet As Boolean

        '初期処理
        blnRet = True

        'テーブル 構造体セット
        '税率番号
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "OTNATZ"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "
        TableUpData(1).strTeigiP = ""

        '税率
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "OTNATZ"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "
        TableUpData(2).strTeigiP = ""

        '税率番号
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "OTNATZ"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "
        TableUpData(3).strTeigiP = ""

        '税率
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "OTNATZ"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "
        TableUpData(4).strTeigiP = ""


        ' Skips with Pass when all four OTNATZ columns are already present.
        If FncTable_Check(4) = True Then
            lblMulti_Tax_Up27.Text = "Pass"

            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,棚卸明細BK　追加スキップ")
        Else
            lblMulti_Tax_Up27.Text = "Working"

            If FncTABLE_UP(4) = True Then
                lblMulti_Tax_Up27.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 棚卸明細BK　追加　ＯＫ")
            Else
                blnRet = False
                lblMulti_Tax_Up27.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up27.Refresh()

        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加28"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加28
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加28() As Boolean
        ' Same four-column layout as the OTNATZ step, this time for HACYU.
        Dim blnRet As Boolean

        '初期処理
        blnRet = True

        'テーブル 構造体セット
        '税率番号
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "HACYU"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "
        TableUpData(1).strTeigiP = ""

        '税率
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "HACYU"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "
        TableUpData(2).strTeigiP = ""

        '税率番号
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "HACYU"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "
        TableUpData(3).strTeigiP = ""

        '税率
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "HACYU"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "
        TableUpData(4).strTeigiP = ""


        ' The count 4 must match the entries filled above. A True result skips the alteration.
        If FncTable_Check(4) = True Then
            lblMulti_Tax_Up28.Text = "Pass"

            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,発注トラン　追加スキップ")
        Else
            lblMulti_Tax_Up28.Text = "Working"

            If FncTABLE_UP(4) = True Then
                lblMulti_Tax_Up28.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 発注トラン　追加　ＯＫ")
            Else
                blnRet = False
                lblMulti_Tax_Up28.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up28.Refresh()

        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加29"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加29
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加29() As Boolean
        ' Three objects are handled in order: the SITZTSUB table, the SIPRTSUB table, then the
        ' SITZTSUBSEQ_888 sequence. Each is tried only while blnRet is still True.
        Dim blnRet As Boolean
        Dim strSQL As String

        '初期処理
        blnRet = True

        ' Must start empty because the SITZTSUB statement below is built by appending to strSQL.
        strSQL = ""

        '仕入合計追加情報 作成
        blnRet = CheckTable("SITZTSUB")
        ' CheckTable returning True means SITZTSUB already exists, so the CREATE is skipped and
        ' blnRet stays True.
        If blnRet = True Then
            lblMulti_Tax_Up29.Text = "Pass"
            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計追加情報 作成スキップ")
        Else
            ' The statement is built as one string of fragments, each ending in a space so that
            ' keywords and names do not run together.
            strSQL = strSQL & "CREATE TABLE SITZTSUB "
            strSQL = strSQL & "( "
            strSQL = strSQL & "    KAISYA       NUMBER(3, 0) NOT NULL , "
            strSQL = strSQL & "    S_DATE       NUMBER(8, 0) NOT NULL , "
            strSQL = strSQL & "    TENPO        NUMBER(5, 0) NOT NULL , "
            strSQL = strSQL & "    SEQ          NUMBER(8, 0) NOT NULL , "
            strSQL = strSQL & "    SUBGYO       NUMBER(3, 0) NOT NULL , "
            strSQL = strSQL & "    DKUBN        NUMBER(3, 0)          , "
            strSQL = strSQL & "    DATA1        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA2        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA3        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA4        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA5        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA6        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA7        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA8        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA9        NUMBER(10, 0)         , "
            strSQL = strSQL & "    DADA10       NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA11       NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA12       NUMBER(10, 0)         , "
            strSQL = strSQL & "    DATA13       NUMBER(10, 0)         , "
            strSQL = strSQL & "    MEMO1        VARCHAR2(50)          , "
            strSQL = strSQL & "    MEMO2        VARCHAR2(50)          , "
            strSQL = strSQL & "    SETDATE      NUMBER(8, 0)          , "
            strSQL = strSQL & "    HENDATE      NUMBER(8, 0)          , "
            strSQL = strSQL & "    DELDATE      NUMBER(8, 0)          , "
            strSQL = strSQL & "    KOSDATE      NUMBER(8, 0)          , "
            strSQL = strSQL & "    KOSTIME      NUMBER(6, 0)          , "
            strSQL = strSQL & "    TNMTNO       NUMBER(4, 0)          , "
            strSQL = strSQL & "    PGMID        VARCHAR2(10)          , "
            ' The primary key covers the five NOT NULL columns. Its index is placed in tablespace
            ' MATE_INDX, and the table rows go to MATE_DATA.
            strSQL = strSQL & "CONSTRAINT PK_SITZTSUB "
            strSQL = strSQL & "    PRIMARY KEY ( KAISYA,S_DATE,TENPO,SEQ,SUBGYO ) "
            strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
            ' PCTINCREASE 0 keeps every extent after the first at the NEXT size instead of growing
            ' each one by a percentage.
            strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
            strSQL = strSQL & ") "
            strSQL = strSQL & "TABLESPACE MATE_DATA "
            strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

            ' A failure sets ＮＧ and leaves blnRet False, so neither SIPRTSUB nor the sequence is
            ' attempted.
            blnRet = FncSQL_write_Exec(strSQL)
            If blnRet = True Then
                lblMulti_Tax_Up29.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計追加情報 作成　ＯＫ")
            Else
                lblMulti_Tax_Up29.Text = "ＮＧ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計追加情報 追加　ＮＧ")
            End If
            lblMulti_Tax_Up29.Refresh()
        End If

        '仕入合計履歴追加情報 作成
        If blnRet = True Then
            ' Reached only when SITZTSUB exists or was just created; blnRet is then overwritten by
            ' the SIPRTSUB existence check.
            blnRet = CheckTable("SIPRTSUB")
            ' In this skip branch the label is not touched, so it keeps the text from the SITZTSUB
            ' step.
            If blnRet = True Then
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計履歴追加情報 作成スキップ")
            Else
                ' Starts a fresh statement by assignment rather than by appending, because strSQL
                ' still holds the SITZTSUB DDL.
                strSQL = "CREATE TABLE SIPRTSUB "
                strSQL = strSQL & "( "
                ' SIPRTSUB repeats the SITZTSUB columns with PR_SEQ and PR_MODE added in front.
                strSQL = strSQL & "    PR_SEQ       NUMBER(8, 0) NOT NULL , "
                strSQL = strSQL & "    PR_MODE      NUMBER(1, 0)          , "
                strSQL = strSQL & "    KAISYA       NUMBER(3, 0) NOT NULL , "
                strSQL = strSQL & "    S_DATE       NUMBER(8, 0) NOT NULL , "
                strSQL = strSQL & "    TENPO        NUMBER(5, 0) NOT NULL , "
                strSQL = strSQL & "    SEQ          NUMBER(8, 0) NOT NULL , "
                strSQL = strSQL & "    SUBGYO       NUMBER(3, 0) NOT NULL , "
                strSQL = strSQL & "    DKUBN        NUMBER(3, 0)          , "
                strSQL = strSQL & "    DATA1        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA2        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA3        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA4        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA5        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA6        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA7        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA8        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA9        NUMBER(10, 0)         , "
                strSQL = strSQL & "    DADA10       NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA11       NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA12       NUMBER(10, 0)         , "
                strSQL = strSQL & "    DATA13       NUMBER(10, 0)         , "
                strSQL = strSQL & "    MEMO1        VARCHAR2(50)          , "
                strSQL = strSQL & "    MEMO2        VARCHAR2(50)          , "
                strSQL = strSQL & "    SETDATE      NUMBER(8, 0)          , "
                strSQL = strSQL & "    HENDATE      NUMBER(8, 0)          , "
                strSQL = strSQL & "    DELDATE      NUMBER(8, 0)          , "
                strSQL = strSQL & "    KOSDATE      NUMBER(8, 0)          , "
                strSQL = strSQL & "    KOSTIME      NUMBER(6, 0)          , "
                strSQL = strSQL & "    TNMTNO       NUMBER(4, 0)          , "
                strSQL = strSQL & "    PGMID        VARCHAR2(10)          , "
                strSQL = strSQL & "CONSTRAINT PK_SIPRTSUB "
                ' PR_SEQ is part of the key, so one SITZTSUB key combination can appear in several
                ' rows that differ in PR_SEQ.
                strSQL = strSQL & "    PRIMARY KEY ( PR_SEQ,KAISYA,S_DATE,TENPO,SEQ,SUBGYO ) "
                strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
                strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
                strSQL = strSQL & ") "
                strSQL = strSQL & "TABLESPACE MATE_DATA "
                strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

                blnRet = FncSQL_write_Exec(strSQL)
                If blnRet = True Then
                    lblMulti_Tax_Up29.Text = "ＯＫ"
                    'ログ出力
                    Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計履歴追加情報 作成　ＯＫ")
                Else
                    lblMulti_Tax_Up29.Text = "ＮＧ"
                    'ログ出力
                    Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計履歴追加情報 追加　ＮＧ")
                End If
                lblMulti_Tax_Up29.Refresh()
            End If
        End If

        '仕入合計履歴追加情報シーケンス
        If blnRet = True Then
            ' Checked only after both tables are in place; a True result skips the CREATE and
            ' keeps blnRet True.
            blnRet = FncSeq_Check("SITZTSUBSEQ_888")
            If blnRet = True Then
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計履歴追加情報シーケンス 作成スキップ")
            Else

                ' MAXVALUE 99999999 is the largest eight-digit number, the same width as PR_SEQ's
                ' NUMBER(8, 0). CYCLE wraps the sequence back to 1 after that value.
                strSQL = "CREATE SEQUENCE SITZTSUBSEQ_888 MINVALUE 1 MAXVALUE 99999999 CYCLE "

                blnRet = FncSQL_write_Exec(strSQL)
                If blnRet = True Then
                    lblMulti_Tax_Up29.Text = "ＯＫ"
                    'ログ出力
                    Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計履歴追加情報シーケンス 作成　ＯＫ")
                Else
                    lblMulti_Tax_Up29.Text = "ＮＧ"
                    'ログ出力
                    Call gobjCommDB.psbログ出力(gstrPGMID & " ,仕入合計履歴追加情報シーケンス 追加　ＮＧ")
                End If
                lblMulti_Tax_Up29.Refresh()
            End If
        End If

        ' True only when all three objects exist at the end, whether they were found or created.
        Return blnRet

    End Function
#End Region

#Region "軽減税率対応_追加30"
    '------------------------------------------------------------------------------------------------
    '   Module Name     : 軽減税率対応_追加30
    '
    '   Parameter       : 
    '
    '   Return          : 
    '
    '   Comment         : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc_軽減税率対応_追加30() As Boolean
        ' Five JYTZM entries are filled with the same columns and types as the TRTZM step.
        Dim blnRet As Boolean

        '初期処理
        blnRet = True

        '受注明細
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "JYTZM"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4, 0) "
        TableUpData(1).strTeigiP = ""

        '税率
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "JYTZM"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4, 2) "
        TableUpData(2).strTeigiP = ""

        '税率番号
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "JYTZM"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4, 0) "
        TableUpData(3).strTeigiP = ""

        '税率
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "JYTZM"
        TableUpData(4).strCULUNM = "TAXRATE_D "
        TableUpData(4).strteigi = "NUMBER(4, 2) "
        TableUpData(4).strTeigiP = ""

        '税切替フラグ
        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "JYTZM"
        TableUpData(5).strCULUNM = "TAXSWITCHFLAG"
        TableUpData(5).strteigi = "NUMBER(1,0) "
        TableUpData(5).strTeigiP = ""

        ' A True check skips the alteration with Pass and returns True.
        If FncTable_Check(5) = True Then
            lblMulti_Tax_Up30.Text = "Pass"

            'ログ出力
            Call gobjCommDB.psbログ出力(gstrPGMID & " ,受注明細　追加スキップ")
        Else
            lblMulti_Tax_Up30.Text = "Working"

            ' On failure the function returns False and shows ＮＧ, without a log line.
            If FncTABLE_UP(5) = True Then
                lblMulti_Tax_Up30.Text = "ＯＫ"
                'ログ出力
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 受注明細　追加　ＯＫ")
            Else
                blnRet = False
                lblMulti_Tax_Up30.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up30.Refresh()

        Return blnRet

    End Function
#End Region

#Region "在庫TRクラス項目追加"
    '------------------------------------------------------------------------------------------------
    '   Module Name	: 在庫TRクラス項目追加
    '
    '   Parameter	    : 
    '
    '   Return	        : 
    '
    '   Comment	        : 
    '
    '------------------------------------------------------------------------------------------------
    Private Function Fnc在庫TRクラス項目追加() As Boolean
        ' This step adds the column through Check and FncZAITZ_Alter rather than through the
        ' TableUpData array.
        Dim blnRet As Boolean
        Dim strMsg As String

        blnRet = True
        ' strMsg defaults to Pass, so the label still gets a value when the column already exists
        ' and no alteration runs.
        strMsg = "Pass"

        ' Check returning False means ZAITZ lacks CLASS; only then is the alteration attempted.
        If Check("ZAITZ", "CLASS") = False Then
            ' The whole column definition goes to FncZAITZ_Alter as one string, column name
            ' followed by its type.
            blnRet = FncZAITZ_Alter("CLASS NUMBER(4,0)")

            If blnRet = True Then
                strMsg = "ＯＫ"
                '追加OK
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 在庫TR クラスCLASS 追加OK")
            Else
                ' A failed alteration writes no log line here; the label shows ＮＧ and the function
                ' returns False.
                strMsg = "ＮＧ"
            End If

        End If
        ' The label is set and repainted on every path, including when the column already existed.
        lblZAITZ_CLASS.Text = strMsg
        lblZAITZ_CLASS.Refresh()

        Return blnRet

    End Function
#End Region

End Class
