' Adds tax-number and tax-rate columns to a series of existing Oracle tables and creates the
' STAXMF table, with one private Function per step, each reporting its outcome on its own form
' label. The 追加12 to 追加20 functions fill the shared TableUpData array from slot 1 with table,
' column and type definitions. They then pass the number of filled slots to FncTable_Check: when
' that returns True the label shows Pass, and otherwise FncTABLE_UP is called with the same count
' and its result decides ＯＫ or ＮＧ. 追加21 instead asks CheckTable about STAXMF and, when that
' returns False, builds a CREATE TABLE statement and runs it through FncSQL_write_Exec. Each
' function returns False only when its change was attempted and failed, so a skipped step counts
' as success. Because every step overwrites the same TableUpData slots, steps must run one at a
' time, and each must finish filling its slots before calling the helpers.
Imports OracleTableUP.ModOracleTableUP_Main

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills slots 1 to 4 of TableUpData with four SITZM column definitions, then uses the count 4
    ''' with FncTable_Check and FncTABLE_UP to either skip or apply them. It returns True for both
    ''' the Pass and ＯＫ outcomes.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加12() As Boolean
        ' Defaults to success; only the failed-change branch below overwrites it.
        Fnc_軽減税率対応_追加12 = True

        ' intFlag is set to 0 on every slot written here, so no flag value left in the slot by an
        ' earlier step carries over.
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SITZM"
        TableUpData(1).strCULUNM = "TAXNO"
        ' Oracle NUMBER(4,0) holds whole numbers of up to four digits, so TAXNO ranges from -9999
        ' to 9999.
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SITZM"
        TableUpData(2).strCULUNM = "TAXRATE"
        ' NUMBER(4,2) keeps two of its four digits after the point, so 8 is stored as 8.00 and the
        ' largest value is 99.99; a rate of 100 would not fit.
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "SITZM"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "SITZM"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        ' The count 4 matches the slots just filled. Slots above it still hold whatever the
        ' previously run step wrote, for example SYOHNPR entries 5 to 9 after 追加20, so the count
        ' must change whenever slots are added or removed.
        If FncTable_Check(4) Then
            lblMulti_Tax_Up12.Text = "Pass"
            ' The skip path writes a log line and leaves the result True.
            gobjCommDB.psbログ出力(gstrPGMID & " ,仕入明細トラン　追加スキップ")
        Else
            lblMulti_Tax_Up12.Text = "Working"
            ' Reached only when the check returned False; the same count is passed, so the change
            ' covers the entries that were checked.
            If FncTABLE_UP(4) Then
                lblMulti_Tax_Up12.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 仕入明細トラン　追加　ＯＫ")
            Else
                ' On this path the failure shows only on the label and in the return value, with
                ' no log line.
                Fnc_軽減税率対応_追加12 = False
                lblMulti_Tax_Up12.Text = "ＮＧ"
            End If
        End If
        ' Refresh repaints the label at once, so the final status appears even if the thread stays
        ' busy after this returns.
        lblMulti_Tax_Up12.Refresh()
    End Function

    ''' <summary>
    ''' Same sequence as 追加12, applied to SIPRM with the identical four column definitions; only the
    ''' table name, label and log text differ.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加13() As Boolean
        Fnc_軽減税率対応_追加13 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SIPRM"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SIPRM"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "SIPRM"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "SIPRM"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        ' Four slots again, all naming SIPRM, so the check and change see no entry from another
        ' table.
        If FncTable_Check(4) Then
            lblMulti_Tax_Up13.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,仕入明細トラン履歴　追加スキップ")
        Else
            lblMulti_Tax_Up13.Text = "Working"
            If FncTABLE_UP(4) Then
                lblMulti_Tax_Up13.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 仕入明細トラン履歴　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加13 = False
                lblMulti_Tax_Up13.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up13.Refresh()
    End Function

    ''' <summary>
    ''' Applies the same four tax columns to IDOTZ and reports on lblMulti_Tax_Up14.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加14() As Boolean
        Fnc_軽減税率対応_追加14 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "IDOTZ"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "IDOTZ"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "IDOTZ"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "IDOTZ"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        If FncTable_Check(4) Then
            lblMulti_Tax_Up14.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,移動明細トラン　追加スキップ")
        Else
            lblMulti_Tax_Up14.Text = "Working"
            If FncTABLE_UP(4) Then
                lblMulti_Tax_Up14.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 移動明細トラン　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加14 = False
                lblMulti_Tax_Up14.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up14.Refresh()
    End Function

    ''' <summary>
    ''' Applies the same four tax columns to IDOPR and reports on lblMulti_Tax_Up15.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加15() As Boolean
        Fnc_軽減税率対応_追加15 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "IDOPR"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "IDOPR"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "IDOPR"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "IDOPR"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        If FncTable_Check(4) Then
            lblMulti_Tax_Up15.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,移動明細トラン履歴　追加スキップ")
        Else
            lblMulti_Tax_Up15.Text = "Working"
            If FncTABLE_UP(4) Then
                lblMulti_Tax_Up15.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 移動明細トラン履歴　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加15 = False
                lblMulti_Tax_Up15.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up15.Refresh()
    End Function

    ''' <summary>
    ''' Applies the same four tax columns to TNATZ and reports on lblMulti_Tax_Up16.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加16() As Boolean
        Fnc_軽減税率対応_追加16 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "TNATZ"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "TNATZ"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "TNATZ"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "TNATZ"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        If FncTable_Check(4) Then
            lblMulti_Tax_Up16.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,棚卸明細トラン　追加スキップ")
        Else
            lblMulti_Tax_Up16.Text = "Working"
            If FncTABLE_UP(4) Then
                lblMulti_Tax_Up16.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 棚卸明細トラン　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加16 = False
                lblMulti_Tax_Up16.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up16.Refresh()
    End Function

    ''' <summary>
    ''' Applies the same four tax columns to TNAPR and reports on lblMulti_Tax_Up17.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加17() As Boolean
        Fnc_軽減税率対応_追加17 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "TNAPR"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "TNAPR"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "TNAPR"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "TNAPR"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        If FncTable_Check(4) Then
            lblMulti_Tax_Up17.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,棚卸明細トラン履歴　追加スキップ")
        Else
            lblMulti_Tax_Up17.Text = "Working"
            If FncTABLE_UP(4) Then
                lblMulti_Tax_Up17.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 棚卸明細トラン履歴　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加17 = False
                lblMulti_Tax_Up17.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up17.Refresh()
    End Function

    ''' <summary>
    ''' Applies the same four tax columns to ZAITZ and reports on lblMulti_Tax_Up18.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加18() As Boolean
        Fnc_軽減税率対応_追加18 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "ZAITZ"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "ZAITZ"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "ZAITZ"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "ZAITZ"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        If FncTable_Check(4) Then
            lblMulti_Tax_Up18.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,在庫明細トラン　追加スキップ")
        Else
            lblMulti_Tax_Up18.Text = "Working"
            If FncTABLE_UP(4) Then
                lblMulti_Tax_Up18.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 在庫明細トラン　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加18 = False
                lblMulti_Tax_Up18.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up18.Refresh()
    End Function

    ''' <summary>
    ''' Extends the pattern to five entries on HOLDTZM: the usual four tax columns plus
    ''' TAXSWITCHFLAG, so both helper calls receive 5 instead of 4.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加19() As Boolean
        Fnc_軽減税率対応_追加19 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "HOLDTZM"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "HOLDTZM"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "HOLDTZM"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "HOLDTZM"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "HOLDTZM"
        TableUpData(5).strCULUNM = "TAXSWITCHFLAG"
        ' NUMBER(1,0) holds a single digit, so the flag column accepts whole values from -9 to 9,
        ' such as 0 or 1.
        TableUpData(5).strteigi = "NUMBER(1,0) "           'デフォルト定義
        TableUpData(5).strTeigiP = ""               'デフォルト定義（パターン）

        ' The count rises to 5 to take in the TAXSWITCHFLAG slot written just above.
        If FncTable_Check(5) Then
            lblMulti_Tax_Up19.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,前捌明細トラン　追加スキップ")
        Else
            lblMulti_Tax_Up19.Text = "Working"
            If FncTABLE_UP(5) Then
                lblMulti_Tax_Up19.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌明細トラン　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加19 = False
                lblMulti_Tax_Up19.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up19.Refresh()

    End Function

    ''' <summary>
    ''' Writes nine SYOHNPR entries, the most of any step here, so it fills slots 5 to 9 that the
    ''' shorter steps leave untouched. Steps run after it with a count of 4 or 5 still find these
    ''' values in the upper slots.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加20() As Boolean
        Fnc_軽減税率対応_追加20 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SYOHNPR"
        ' Unlike the other steps, TAXNO_D comes first and TAXRATE and TAXRATE_D are not listed;
        ' TAXNO2 and six amount columns are added instead.
        TableUpData(1).strCULUNM = "TAXNO_D"
        TableUpData(1).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(1).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SYOHNPR"
        TableUpData(2).strCULUNM = "TAXNO"
        TableUpData(2).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(2).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "SYOHNPR"
        TableUpData(3).strCULUNM = "TAXNO2"
        TableUpData(3).strteigi = "NUMBER(4,0) "           'デフォルト定義
        TableUpData(3).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "SYOHNPR"
        TableUpData(4).strCULUNM = "ukins_k2"
        ' NUMBER(11, 2) allows nine digits before the point and two after, so the largest value is
        ' 999999999.99.
        TableUpData(4).strteigi = "NUMBER(11, 2) "           'デフォルト定義
        TableUpData(4).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "SYOHNPR"
        TableUpData(5).strCULUNM = "ukin_k2"
        TableUpData(5).strteigi = "NUMBER(11, 2) "           'デフォルト定義
        TableUpData(5).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(6).intFlag = 0
        TableUpData(6).strTable = "SYOHNPR"
        TableUpData(6).strCULUNM = "ukins1_k2"
        TableUpData(6).strteigi = "NUMBER(11, 2) "           'デフォルト定義
        TableUpData(6).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(7).intFlag = 0
        TableUpData(7).strTable = "SYOHNPR"
        TableUpData(7).strCULUNM = "ukin1_k2"
        TableUpData(7).strteigi = "NUMBER(11, 2) "           'デフォルト定義
        TableUpData(7).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(8).intFlag = 0
        TableUpData(8).strTable = "SYOHNPR"
        TableUpData(8).strCULUNM = "ukins2_k2"
        TableUpData(8).strteigi = "NUMBER(11, 2) "           'デフォルト定義
        TableUpData(8).strTeigiP = ""               'デフォルト定義（パターン）

        TableUpData(9).intFlag = 0
        TableUpData(9).strTable = "SYOHNPR"
        TableUpData(9).strCULUNM = "ukin2_k2"
        TableUpData(9).strteigi = "NUMBER(11, 2) "           'デフォルト定義
        TableUpData(9).strTeigiP = ""               'デフォルト定義（パターン）

        ' The count 9 covers every slot filled above.
        If FncTable_Check(9) Then
            lblMulti_Tax_Up20.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,商品マスタ履歴　追加スキップ")
        Else
            lblMulti_Tax_Up20.Text = "Working"
            If FncTABLE_UP(9) Then
                lblMulti_Tax_Up20.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 商品マスタ履歴　追加　ＯＫ")
            Else
                Fnc_軽減税率対応_追加20 = False
                lblMulti_Tax_Up20.Text = "ＮＧ"
            End If
        End If
        lblMulti_Tax_Up20.Refresh()
    End Function

    ''' <summary>
    ''' Creates the STAXMF table rather than adding columns, so TableUpData is not used here. The
    ''' check goes through CheckTable and the DDL through FncSQL_write_Exec.
    ''' </summary>
    Private Function Fnc_軽減税率対応_追加21() As Boolean
        Fnc_軽減税率対応_追加21 = True
        ' Set before any work is done; this label is repainted only by the Refresh at the end.
        lblMulti_Tax_Up21.Text = "Working"

        Dim strComment As String
        Dim strSql As String = ""
        strComment = ""

        ' The return value also holds the check result: True means the step is skipped, and that
        ' True reaches the caller.
        Fnc_軽減税率対応_追加21 = CheckTable("STAXMF")

        If Fnc_軽減税率対応_追加21 = True Then
            lblMulti_Tax_Up21.Text = "Pass"
            '程序日志
            gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ送信 作成スキップ")
            ' This exit leaves before the final Refresh, so on this path the Pass text is painted
            ' only when the form next repaints.
            Exit Function
        End If


        ' The statement is built by appending fragments. Each fragment ends in a space or comma,
        ' so joins still separate tokens; for example, "NUMBER(1, 0)          ," followed by
        ' "CONSTRAINT PK_STAXMF " gives ",CONSTRAINT".
        strSql = strSql & "CREATE TABLE STAXMF "
        strSql = strSql & "( "
        ' KAISYA and CD are the only NOT NULL columns, and together they form the primary key
        ' below.
        strSql = strSql & "    KAISYA          NUMBER(3, 0) NOT NULL , "
        strSql = strSql & "    CD              NUMBER(4, 0) NOT NULL , "
        strSql = strSql & "    NM              VARCHAR2(20)          , "
        strSql = strSql & "    HASU            NUMBER(1, 0)          , "
        strSql = strSql & "    RITU1           NUMBER(4, 2)          , "
        strSql = strSql & "    ZDATE           NUMBER(8, 0)          , "
        strSql = strSql & "    RITU2           NUMBER(4, 2)          , "
        strSql = strSql & "    SETDATE         NUMBER(8, 0)          ,"
        strSql = strSql & "    HENDATE         NUMBER(8, 0)          ,"
        strSql = strSql & "    KOSDATE         NUMBER(8, 0)          ,"
        strSql = strSql & "    KOSTIME         NUMBER(6, 0)          ,"
        strSql = strSql & "    TNMTNO          NUMBER(4, 0)          ,"
        strSql = strSql & "    PGMID           VARCHAR2(10)          ,"
        ' MDATE is the only column with a default, so rows inserted without it get 0.
        strSql = strSql & "    MDATE           NUMBER(8, 0) DEFAULT 0,"
        strSql = strSql & "    REC_MARK        VARCHAR2(2)           ,"
        strSql = strSql & "    DIS_MARK        VARCHAR2(2)           ,"
        strSql = strSql & "    DIS_TITLE       VARCHAR2(30)          ,"
        strSql = strSql & "    REC_MARK_Z      VARCHAR2(2)           ,"
        strSql = strSql & "    DIS_MARK_Z      VARCHAR2(2)           ,"
        strSql = strSql & "    DIS_TITLE_Z     VARCHAR2(30)          ,"
        strSql = strSql & "    SETUMEI_M       VARCHAR2(30)          ,"
        strSql = strSql & "    SETUMEI_Z       VARCHAR2(30)          ,"
        strSql = strSql & "    TAXTAI_MS       VARCHAR2(30)          ,"
        strSql = strSql & "    TAXTAI_MO       VARCHAR2(30)          ,"
        strSql = strSql & "    TAXTAI_MI       VARCHAR2(30)          ,"
        strSql = strSql & "    TAXTAI_ZS       VARCHAR2(30)          ,"
        strSql = strSql & "    TAXTAI_ZO       VARCHAR2(30)          ,"
        strSql = strSql & "    TAXTAI_ZI       VARCHAR2(30)          ,"
        strSql = strSql & "    TAX_MS          VARCHAR2(30)          ,"
        strSql = strSql & "    TAX_MO          VARCHAR2(30)          ,"
        strSql = strSql & "    TAX_MI          VARCHAR2(30)          ,"
        strSql = strSql & "    TAX_ZS          VARCHAR2(30)          ,"
        strSql = strSql & "    TAX_ZO          VARCHAR2(30)          ,"
        strSql = strSql & "    TAX_ZI          VARCHAR2(30)          ,"
        strSql = strSql & "    DELFLAG         NUMBER(1, 0)          ,"
        ' The composite primary key means two rows may share a KAISYA only if their CD differs;
        ' inserting a duplicate pair fails.
        strSql = strSql & "CONSTRAINT PK_STAXMF "
        strSql = strSql & "    PRIMARY KEY ( KAISYA,CD ) "
        ' The key's index goes to tablespace MATE_INDX with its own storage clause, while the
        ' table data goes to MATE_DATA below.
        strSql = strSql & "    USING INDEX TABLESPACE MATE_INDX "
        strSql = strSql & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSql = strSql & ") "
        strSql = strSql & "TABLESPACE MATE_DATA "
        strSql = strSql & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' Overwrites the False left by CheckTable, so the result now reflects only whether the
        ' CREATE TABLE statement succeeded.
        Fnc_軽減税率対応_追加21 = FncSQL_write_Exec(strSql)

        If Fnc_軽減税率対応_追加21 = True Then
            lblMulti_Tax_Up21.Text = "ＯＫ"
            '程序日志
            gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ送信 作成　ＯＫ")
        Else
            ' Unlike the 追加12 to 追加20 functions, this failure branch also writes a log line.
            lblMulti_Tax_Up21.Text = "ＮＧ"
            '程序日志
            gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ送信 追加　ＮＧ")
        End If
        lblMulti_Tax_Up21.Refresh()

    End Function

End Class
