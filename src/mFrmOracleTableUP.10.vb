' Writes a fixed catalogue of touch-panel action rows into POSACTION for the company held in
' gintIni会社, using one Oracle connection call per statement. The Imports line lets members of
' ModOracleTableUP_Main be used here without qualifying them by module name. Control runs in one
' straight line: the label is updated and painted, then four statements are built and sent one
' after another, and each must report True before the next is built. Each group is split the same
' way, with SUB 0 to 305 in one statement and SUB 401 to 9999 in the next. The only form state
' touched is lblTOUCH_PANEL2, and the only outside value read is gintIni会社.
Imports OracleTableUP.ModOracleTableUP_Main

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Seeds the default POS action rows for the configured company into POSACTION as two groups:
    ''' MAIN 1 and MAIN 3 with 195 INTO clauses: 85 rows for MAIN 1 and 110 for MAIN 3, each with a
    ''' SUB 0 header row. At 16 columns a row, that is 3120 values, sent as four INSERT ALL
    ''' statements of at most 999 target columns each. The method stops at the first False from
    ''' FncSQL_write_Exec and returns the last result it got. Nothing here checks for
    ''' existing rows first, so a repeat run's outcome depends on the table's keys.
    ''' </summary>
    Private Function Fncタッチパネルメンテ_INSERT() As Boolean

        ' Each statement is built in this one string and sent before the next begins. Any row added
        ' below must stay inside the string between an INSERT ALL and its closing SELECT, or it will
        ' not be part of a statement.
        Dim Sql As String
        ' blnRtn is assigned from FncSQL_write_Exec before each of the four Return statements can
        ' be reached. So this starting True is never what the method returns. It only gives the
        ' variable a value while the first statement is being built, and removing the initializer
        ' would not change any result.
        Dim blnRtn As Boolean = True

        ' The label is set here but not changed again in this method. Any "done" or error text has
        ' to come from the caller.
        lblTOUCH_PANEL2.Text = "Inserting"
        ' The SQL call below runs on the UI thread and blocks it until it returns. Refresh paints
        ' the new label text now; without it the form would not show "Inserting" until the insert
        ' had already finished.
        lblTOUCH_PANEL2.Refresh()

        ' Oracle's INSERT ALL allows one statement to insert many rows, each with its own INTO
        ' clause. Oracle applies a statement atomically: if any row fails, no row from this
        ' statement is left behind.
        Sql = "INSERT ALL "
        ' Each INTO clause carries its own column list, and its VALUES must give 16 values in
        ' exactly this order. Adding or moving a column means changing every INTO/VALUES pair in
        ' both groups.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 0 is the header row of the MAIN 1 group. Its NM3 text records the VALUE1 convention:
        ' 1 for used, 9 for unused. Every row takes KAISYA from gintIni会社, written as its string
        ' form between quotes, so all 195 rows go to the same company.
        Sql = Sql & " VALUES ( '" & gintIni会社 & "','1','0','＠POSアクション','未使用','Val1「1」使用「9」未使用','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' Each INTO clause is paired with the VALUES clause that follows it, and Oracle reads the
        ' padding blanks inside this column list as ordinary whitespace. In every VALUES list the
        ' second value is the MAIN group ('1' throughout the first two statements) and the third
        ' is the SUB code. Moving a row to the other group therefore means editing that literal,
        ' not only moving the line into the other block.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' Every row in MAIN 1 writes its numeric and date-like fields as quoted literals. Any
        ' conversion to the column types is done by Oracle, not by this code. VALUE2 and VALUE3
        ' are '0.00' in every row of both groups. Only VALUE1 varies, and only between '9.00' and
        ' '0.00'.
        Sql = Sql & " VALUES ( '" & gintIni会社 & "','1','1','商品'           ,''      ,''                        ,'9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' SUB 1 and SUB 2 are among the rows with VALUE1 '9.00'. Counting the SUB 0 header, MAIN 1
        ' has 26 such rows out of 85. All the others carry '0.00'. No row in either group writes
        ' any other VALUE1 number.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','2','商品分類'        ,''      ,''                        ,'9.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        ' Each NM text sits between single quotes inside the SQL string. A name added here must
        ' not contain a single quote unless it is doubled (''). Otherwise the literal ends early,
        ' the rest of the line becomes SQL text, and Oracle rejects the whole statement.
        ' Parentheses, arrows and full-width symbols, which appear in other names, need no such
        ' treatment.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' VALUE1 differs from row to row ('9.00' for 商品, '0.00' for クリア). Each row's value is
        ' written literally and is not derived from its SUB code or its position.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','3','クリア'  ,'','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        ' SUB 4 to 8 run without gaps. Neither group uses SUB 14, and SUB 16 to 18 appear only in
        ' MAIN 3, so the low range here goes 0 to 13 and then 15.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','4','直前訂正','','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        ' The SUB 5 row has the same NM and VALUE1 as the MAIN 3 SUB 5 row. For every SUB code
        ' present in both groups, VALUE1 holds the same setting in each. The two groups are
        ' separate literals, though, so changing one group's setting does not change the other
        ' unless both lines are edited.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','5','指定訂正','','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        ' KANA is given '' here and in every other row of both groups, so this method stores no
        ' reading text for any action.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','6','単品値引','','','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        ' In every row of both groups, SETDATE, HENDATE, KOSDATE, KOSTIME and TNMTNO are all '0',
        ' and PGMID is 'TABLEUP'. The date and time columns therefore hold no creation time for
        ' these rows; they do not record when this method ran.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','7','単品割引','','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        ' Nothing here sorts, deduplicates or checks the clauses before sending. If two INTO
        ' clauses with the same MAIN and SUB were added to one statement, both would be attempted.
        ' As with a repeat run, the outcome would then depend on the table's keys.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','8','明細返品','','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' The SUB codes are passed as text: '9' here and '10' on the next row. This method never
        ' compares or orders them itself. How they sort when read back depends on the SUB column's
        ' type, and Oracle converts the text only if that column is numeric.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','9','個数'    ,'','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        ' Some VALUES lines in this group have extra blanks between values, others none. Only the
        ' characters inside the quotes are stored, so the padding has no effect on the data
        ' written.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','10','金額'   ,'','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP') "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','11','ラベル'                      ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' In the MAIN 1 group, NM2 holds free-text notes such as this one. They are stored as
        ' written, and no code here reads them back.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','12','売価変更'                    ,'Ver1.5.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' The parentheses in 個数(先) are part of the stored NM text. MAIN 3 has a SUB 13 row with
        ' the same name and the same '9.00' setting, so both groups mark this action the same way.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','13','個数(先)'                    ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB codes are sparse: 13 is followed by 15, and 15 by 101. The codes are literal
        ' strings, so leaving a number out creates no row for it, and nothing renumbers the rest.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','15','登録'                        ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' From here the SUB codes rise in blocks of hundreds (101, 201, 301 and so on). That
        ' grouping exists only in the literals; the statement does not depend on row order.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','101','桁解除'                     ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 101 to 106 are consecutive in both groups and carry the same VALUE1 pattern in each.
        ' Codes 101, 103 and 106 are '9.00', and 102, 104 and 105 are '0.00'. In both groups the
        ' codes then jump to 110.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','102','リピート'                   ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','103','部門変更'                   ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' 部門＃ uses a full-width number sign. It is inside the quoted literal, so SQL gives it no
        ' meaning, and it is stored as typed.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','104','部門＃'                     ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','105','取引中止'                   ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' Some names use half-width katakana and others full-width. Each NM is sent exactly as
        ' typed in its literal.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','106','行ﾘﾋﾟｰﾄ'                    ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 110 and 111 end the MAIN 1 100 block, each with an NM2 note. MAIN 3 has the same two
        ' codes with NM2 left empty, and it adds SUB 112 after them.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','110','価格照会'                   ,'Ver1.2.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','111','ﾚｼｰﾄONOFF'                  ,'Ver1.4.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 201 opens the 200 block and is '9.00' in both groups. Neither group inserts any code
        ' between 201 and 211.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','201','セット値割引'               ,'','','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 211 and 212 both start with 単品値引, the same NM text as SUB 6. Rows are told apart by
        ' SUB, and nothing here relies on NM being unique.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','211','単品値引(値引)'             ,'新設'    ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' In this group, SUB 211 and 212 carry the NM2 note 新設, and so do 221 to 223 and 251 to
        ' 253 further on. In MAIN 3 the same codes appear with the same names and VALUE1 settings,
        ' but NM2 is empty.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','212','単品値引(値引後)'           ,'新設'    ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','221','プリセット単品割引１'       ,'新設'    ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' The three preset rows 221 to 223 differ only in SUB and in the trailing full-width digit
        ' of their names. All three are '0.00' and carry the same NM2 note, so adding a fourth
        ' preset means adding a new INTO/VALUES pair with its own code.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','222','プリセット単品割引２'       ,'新設'    ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','223','プリセット単品割引３'       ,'新設'    ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' This row's NM2 note points from 302 to 241. Neither group inserts a SUB 302 row: both go
        ' from 301 straight to 303.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','241','小計値引'                  ,'302→241へ変更','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 251 to 253 follow the same pattern as 221 to 223: three preset rows, all '0.00', all
        ' with NM2 新設. MAIN 3 repeats these three codes and adds SUB 254 after them.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','251','プリセット小計割引１'       ,'新設'         ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','252','プリセット小計割引２','新設'    ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','253','プリセット小計割引３','新設'    ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 261 is '0.00'. The next three codes, 262, 263 and 264, are all '9.00', and this
        ' holds in both groups. The 260 block is the densest run of '9.00' rows in the middle of
        ' the table.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','261','小計'                ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 262 has the same NM as SUB 241 (小計値引) but a different VALUE1 ('9.00' against
        ' '0.00'). Treat each SUB as its own entry even when names match.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','262','小計値引'            ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','263','小計割引'            ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 264 and SUB 304 share the NM 小計端数値引, and both have VALUE1 '9.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','264','小計端数値引'        ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 265 is inserted only for MAIN 1. The MAIN 3 group has no 265 row.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','265','ポイント倍率'        ,'Ver2.3.9','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 266 and 269 appear in both groups with '0.00'. Here 266 carries an NM2 note that
        ' MAIN 3 leaves empty, while 269 has no note in either group.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','266','免税小計'            ,'免税対応','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','269','免税印刷機能'        ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 271 is the last code below 300 in this group. Among all SUB codes present in both
        ' groups, 271 and 1271 are the only two whose NM text differs between MAIN 1 and MAIN 3.
        ' Every other shared code has the same name in both.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','271','売掛金入力'          ,'Ver2.0.1','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' 301 テンダー has VALUE1 '0.00', while 305 ﾃﾝﾀﾞｰｸﾘｱ next to it has '9.00'. Neighbouring codes
        ' do not share settings.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','301','テンダー'            ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','303','小計％引'            ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 304 and 305 are the last two clauses of the first statement, and both are '9.00'.
        ' MAIN 3's third statement ends on the same two codes with the same settings.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','304','小計端数値引'        ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','305','ﾃﾝﾀﾞｰｸﾘｱ'            ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' SELECT * FROM DUAL closes the first statement after 45 INTO clauses, which is 45 × 16 =
        ' 720 target columns. Under the 999-column ceiling given above, 17 more rows could still
        ' join this statement: 62 × 16 = 992, but 63 × 16 = 1008 would be too many.
        Sql = Sql & " SELECT * FROM DUAL"
        ' The whole first statement, covering MAIN 1 SUB 0 to 305, goes as one string. Its Boolean
        ' result alone decides whether the method goes on to build the second statement.
        blnRtn = FncSQL_write_Exec(Sql)
        ' On False the method returns at once, so the three later statements are never built or
        ' sent. This method issues no delete or rollback of its own. Whether anything needs
        ' undoing after a False is left to FncSQL_write_Exec and the caller.
        If Not blnRtn Then Return blnRtn
        ' This line assigns to Sql instead of appending to it, which throws away the text already
        ' sent. If it used Sql & like the lines around it, the next call would carry the whole
        ' first statement plus a second INSERT ALL, and that would not be one valid statement.
        Sql = "INSERT ALL "
        ' The second statement picks MAIN 1 up again at SUB 401. Every clause in it still writes
        ' '1' as MAIN, so the first and second statements together make up the full MAIN 1 set of
        ' 85 rows.
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' The 400 block has the same SUB codes and NM values in both groups, except that MAIN 3
        ' also has 412 to 416.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','401','販売員'              ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 401 to 406 are consecutive. In both groups, SUB 403 is the only '9.00' row in the
        ' 400 block. Every other code from 401 to 416 is '0.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','402','担当者'              ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','403','接客担当者'          ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','404','客層'                ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','405','顧客'                ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','406','客数'                ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 407 is followed by 410. Neither group inserts 408 or 409, so the gap is shared
        ' between the two groups.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','407','ポイント加減算','Ver1.1.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','410','買上履歴'      ,'Ver1.2.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','411','会員検索'      ,'Ver1.2.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' The 500 block in MAIN 1 starts at 501. MAIN 3 also has a SUB 500 row.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','501','一括取消'      ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 502 follows 501 directly. Just below, 503 and 504 are the only '9.00' rows in the
        ' 500 block, and this holds in MAIN 3 as well, whose extra codes 500, 508, 509, 540 and
        ' 541 are all '0.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','502','返品取引'      ,'','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','503','両替'          ,'','','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','504','取引種別'      ,'','','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 505 and 506 appear in both groups. After 507, this group goes straight to 510, while
        ' MAIN 3 also has 508 and 509 between them.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','505','レジ入金'      ,'','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','506','レジ出金'      ,'','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','507','レシート再発行','','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' The parentheses in 領収証(合計) are stored as NM text. From 510 through 532, every row in
        ' this group carries an NM2 note, while MAIN 3 has the same codes with NM2 empty.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','510','領収証(合計)'  ,'Ver1.1.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','511','保留登録'      ,'Ver1.2.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 511 to 513 form a consecutive run with matching NM2 notes. Neither group inserts 514
        ' to 519, so the next code in both is 520.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','512','保留呼出'      ,'Ver1.2.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','513','保留削除'      ,'Ver1.2.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' ISBNコード mixes ASCII letters with katakana in one NM value, and it is stored exactly as
        ' typed. SUB 520 and 521 appear in both groups with the same names and '0.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','520','ISBNコード'    ,'Ver1.3.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','521','書籍Cコード'   ,'Ver1.3.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 530 to 532 are the last 500-block rows in MAIN 1. MAIN 3 continues that block with
        ' 540 and 541 before moving on.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','530','入金開始'      ,'Ver1.4.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','531','釣銭回収'      ,'Ver1.4.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','532','釣銭補充'      ,'Ver1.4.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' Both groups jump from the 500 block to 701, so this method inserts no SUB code from 600
        ' to 699 in either group. SUB 701 and 702 appear in both groups with the same names.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','701','前受登録'                 ,'Ver2.1.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','702','前受検索'                 ,'Ver2.1.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 703 is inserted only for MAIN 1, with the NM2 text as given. The MAIN 3 group stops
        ' at 702 in this range.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','703','おあつらえ宣言','telveria','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 901 and 905 are '9.00' in both groups. Neither group inserts 902, 903 or 904.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','901','ﾌｧｲﾅﾗｲｽﾞ'                 ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','905','確認応答等'               ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB goes to four digits from here (1001 up to 9999). These are still quoted literals,
        ' like the shorter codes.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','1001','領収証要求'              ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 1001 and 1002 are '9.00' and 1003 is '0.00', with the same names and settings in
        ' MAIN 3. SUB 1101, which follows, is also '9.00' in both.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','1002','受付票要求'              ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','1003','置数'                    ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 1101 is the only code between 1003 and 1271 in either group, so these rows are
        ' spread very thinly across the 1000 range.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','1101','保留'                    ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 1271 is named differently in the two groups: here 売掛入力テンダー, in MAIN 3 売掛入金. Names
        ' are set per MAIN, not shared per SUB.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','1271','売掛入力テンダー'        ,'Ver2.0.1','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 8001 is the only 8000-range code. It is '0.00' in both groups and carries an NM2
        ' note only here.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','8001','テンキー'                ,'Ver1.3.0','','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 9000, 9001 and 9003 are all '9.00' in both groups, and neither group inserts 9002.
        ' SUB 9999, which closes each group, is '0.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','9000','ﾌｧﾝｸｼｮﾝ'                 ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','9001','ﾓｰﾄﾞ'                    ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','9003','ﾕｰｻﾞｰﾒﾝﾃﾅﾝｽ'             ,''        ,'','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION  (    KAISYA    ,    MAIN      ,    SUB       ,    NM        ,    NM2       ,    NM3       ,    VALUE1    ,    VALUE2    ,    VALUE3    ,    KANA      ,   SETDATE   ,    HENDATE   ,    KOSDATE   ,    KOSTIME   ,    TNMTNO    ,    PGMID        ) "
        ' SUB 9999 ends the MAIN 1 group. Its statement is closed and sent here, and the MAIN 3
        ' group starts a new one.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','1','9999','終了'                    ,''        ,'','0.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' The second statement closes after 40 INTO clauses, which is 40 × 16 = 640 target
        ' columns. That leaves room for 22 more rows under the 999 ceiling: 62 × 16 = 992.
        Sql = Sql & " SELECT * FROM DUAL"
        ' This call sends MAIN 1 SUB 401 to 9999. It is reached only after the first statement
        ' reported True, so on success both halves of MAIN 1 have gone through.
        blnRtn = FncSQL_write_Exec(Sql)
        ' A False here stops the method before any MAIN 3 row is built. The MAIN 1 rows from the
        ' first statement remain however FncSQL_write_Exec left them, because this method does not
        ' remove them.
        If Not blnRtn Then Return blnRtn
        ' A fresh string starts the third statement, which covers MAIN 3 SUB 0 to 305. As at the
        ' earlier reset, assigning instead of appending keeps the already-sent MAIN 1 text out of
        ' it.
        Sql = "INSERT ALL "

        ' Start of the MAIN 3 group. The column list is written compactly, but the columns and
        ' their order match the MAIN 1 clauses, so the VALUES follow the same 16-value layout.
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 0 is the header row of the MAIN 3 group. It has the same NM and NM3 as the MAIN 1
        ' header, but NM2 is filled in here.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','0','＠POSアクション','RisingPos','Val1「1」使用「9」未使用','9.00','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' Every clause from here to the end of the method writes '3' as MAIN. MAIN 3 rows are
        ' therefore never mixed with MAIN 1 rows in one statement, and a failure in either MAIN 3
        ' statement cannot affect how the MAIN 1 statements were applied.
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' In MAIN 3, NM2 and NM3 are empty for every row except the header. Oracle stores an empty
        ' string literal as NULL, so a NOT NULL constraint on any column given '' would fail the
        ' whole statement.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','1','商品','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 1 and 2 are '9.00', as in MAIN 1. In this group, 26 of the 110 rows carry '9.00',
        ' and they are the same SUB codes that carry it in MAIN 1. All 27 codes found only in MAIN
        ' 3 are '0.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','2','商品分類','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' From SUB 3 through 13 this group lists the same codes, in the same order and with the
        ' same names and settings, as MAIN 1. Rows from the two groups can be compared one to one
        ' up to that point.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','3','クリア','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','4','直前訂正','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','5','指定訂正','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','6','単品値引','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','7','単品割引','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','8','明細返品','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','9','個数','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','10','金額','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','11','ラベル','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','12','売価変更','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','13','個数(先)','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','15','登録','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 16, 17 and 18 exist only in MAIN 3. MAIN 1 has no rows between 15 and 101.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','16','売価変更(税込⇒税抜)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 16 and 17 share the 売価変更 prefix with SUB 12 but are separate rows with their own
        ' codes. All three are '0.00', so a lookup by name alone would find three rows.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','17','売価変更(税抜⇒税込)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','18','スキャン訂正','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' MAIN 3 rejoins the codes shared with MAIN 1 at 101, after its own 16 to 18.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','101','桁解除','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','102','リピート','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','103','部門変更','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','104','部門＃','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','105','取引中止','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','106','行ﾘﾋﾟｰﾄ','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 110 and 111 have empty NM2 here, while MAIN 1 carries a note on both. NM and VALUE1
        ' match across the two groups.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','110','価格照会','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','111','ﾚｼｰﾄONOFF','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 112 exists only in MAIN 3.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','112','明細行価格照会','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 201 is '9.00' in both groups, and neither group inserts anything between 201 and
        ' 211.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','201','セット値割引','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' From 211 to 223 this group matches MAIN 1 in SUB, NM and VALUE1. The one difference is
        ' NM2, which is empty here instead of 新設.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','211','単品値引(値引)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','212','単品値引(値引後)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','221','プリセット単品割引１','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','222','プリセット単品割引２','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','223','プリセット単品割引３','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 224 to 230 exist only in MAIN 3. MAIN 1 goes from 223 to 241.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','224','一括値引(値引)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 224 to 230 form seven consecutive codes, all '0.00', which together account for
        ' seven of the 61 clauses in this statement.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','225','一括値引(値引後)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','226','一括割引','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' The preset names in 227 to 229 use half-width katakana and an ASCII digit, while the
        ' preset names at 221 to 223 and 251 to 253 end in full-width digits. Each form is stored
        ' exactly as typed.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','227','一括割引(ﾌﾟﾘｾｯﾄ1)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','228','一括割引(ﾌﾟﾘｾｯﾄ2)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','229','一括割引(ﾌﾟﾘｾｯﾄ3)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','230','セット値引','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 241 here has no NM2 note, unlike in MAIN 1. Its name matches SUB 262, but the two
        ' remain separate rows: 241 is '0.00' and 262 is '9.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','241','小計値引','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 251 to 253 match MAIN 1 apart from NM2. SUB 254, inserted only in this group,
        ' follows them.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','251','プリセット小計割引１','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','252','プリセット小計割引２','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','253','プリセット小計割引３','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 254 exists only in MAIN 3.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','254','税額値引','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','261','小計','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','262','小計値引','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','263','小計割引','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','264','小計端数値引','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 266 follows 264 directly in this group, because 265 is inserted only in MAIN 1.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','266','免税小計','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 267, 268 and 270 exist only in MAIN 3. SUB 269 is in both groups.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','267','免税一般解除機能','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','268','免税消耗解除機能','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','269','免税印刷機能','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','270','免税登録機能','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 271 is named 売掛入金小計 here and 売掛金入力 in MAIN 1. Keep the two rows in step only where
        ' both groups are meant to agree.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','271','売掛入金小計','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 272 and 280 exist only in MAIN 3.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','272','クレジット小計','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 280 is the last code below 300 in this group. After it, the 300 block starts at 301,
        ' as in MAIN 1.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','280','取消呼出機能','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' From 301 to 305, both groups hold the same four codes, 301, 303, 304 and 305, with the
        ' same names and VALUE1 settings.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','301','テンダー','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','303','小計％引','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','304','小計端数値引','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','305','ﾃﾝﾀﾞｰｸﾘｱ','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' The third statement closes after 61 INTO clauses, which is 61 × 16 = 976 target columns,
        ' 23 under the 999 ceiling. Only one more 16-value row fits here: 62 × 16 = 992, while 63
        ' × 16 = 1008 would exceed the limit. Any larger addition below SUB 401 for MAIN 3 cannot
        ' go into this statement.
        Sql = Sql & " SELECT * FROM DUAL"
        ' This call sends MAIN 3 SUB 0 to 305. It is reached only after both MAIN 1 statements
        ' reported True.
        blnRtn = FncSQL_write_Exec(Sql)
        ' A False here leaves every MAIN 1 row in place and stops before MAIN 3 SUB 401 and above
        ' is built, so MAIN 3 can end up holding only its lower half.
        If Not blnRtn Then Return blnRtn
        ' The fourth and last statement holds MAIN 3 SUB 401 to 9999. It is built the same way as
        ' the other three, starting from a fresh string.
        Sql = "INSERT ALL "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 401 to 411 match MAIN 1 in NM and VALUE1. NM2 is empty throughout, including 407,
        ' 410 and 411, which carry notes in MAIN 1.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','401','販売員','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','402','担当者','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','403','接客担当者','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','404','客層','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','405','顧客','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','406','客数','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','407','ポイント加減算','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','410','買上履歴','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','411','会員検索','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 412 to 416 exist only in MAIN 3.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','412','会員情報表示','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','413','顧客自動採番','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','414','商品検索','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' 会員ｺｰﾄﾞ切替 and 会員ｺｰﾄﾞ切替(ﾎﾟｲﾝﾄ) use half-width katakana and are separate rows, 415 and 416.
        ' Both sit in the run 412 to 416, which exists only in this group, and all five codes in
        ' that run are '0.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','415','会員ｺｰﾄﾞ切替','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','416','会員ｺｰﾄﾞ切替(ﾎﾟｲﾝﾄ)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 500 exists only in MAIN 3.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','500','一括返品','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' From 501 to 507 this group runs in step with MAIN 1, with the same names and settings.
        ' The extra MAIN 3 codes in the 500 block come before and after that run.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','501','一括取消','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','502','返品取引','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','503','両替','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','504','取引種別','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','505','レジ入金','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','506','レジ出金','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','507','レシート再発行','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 508 and 509 exist only in MAIN 3.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','508','レジ入金入力','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','509','レジ出金入力','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' After 508 and 509, which are only in MAIN 3, the codes from 510 to 532 match MAIN 1 by
        ' SUB, NM and VALUE1. NM2 is left empty.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','510','領収証(合計)','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','511','保留登録','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','512','保留呼出','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','513','保留削除','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' ISBNコード and 書籍Cコード match the MAIN 1 rows at 520 and 521, but without NM2 notes.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','520','ISBNコード','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','521','書籍Cコード','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','530','入金開始','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','531','釣銭回収','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','532','釣銭補充','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 540 and 541 exist only in MAIN 3.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','540','タッチパネル一覧','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 541 closes this group's 500 block, and the next code is 701. Neither group uses any
        ' code in the 600 range.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','541','請求書発行','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','701','前受登録','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','702','前受検索','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','901','ﾌｧｲﾅﾗｲｽﾞ','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','905','確認応答等','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','1001','領収証要求','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 1001 to 1101 follow the MAIN 1 pattern: 1001, 1002 and 1101 are '9.00', and 1003 is
        ' '0.00'.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','1002','受付票要求','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','1003','置数','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','1101','保留','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','1271','売掛入金','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 8001 has the same NM and VALUE1 as in MAIN 1 but no NM2 note.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','8001','テンキー','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','9000','ﾌｧﾝｸｼｮﾝ','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 9000, 9001 and 9003 end with '9.00', as in MAIN 1, and 9999 after them is '0.00' in
        ' both groups.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','9001','ﾓｰﾄﾞ','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','9003','ﾕｰｻﾞｰﾒﾝﾃﾅﾝｽ','','','9.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' The fourth statement ends with 49 INTO clauses, which is 49 × 16 = 784 target columns.
        ' That leaves room for 13 more rows under 999: 62 × 16 = 992. Its 49 rows plus the 61 of
        ' the third statement make up the 110 MAIN 3 rows.
        Sql = Sql & " INTO POSACTION (KAISYA, MAIN, SUB, NM, NM2, NM3, VALUE1, VALUE2, VALUE3, KANA, SETDATE, HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID) "
        ' SUB 9999 is the last INTO clause. Any new row must go before the SELECT below.
        Sql = Sql & " VALUES ('" & gintIni会社 & "','3','9999','終了','','','0.00 ','0.00','0.00','','0','0','0','0','0','TABLEUP' ) "
        ' INSERT ALL needs a subquery, and each INTO clause inserts once per row that subquery
        ' returns. DUAL returns exactly one row, so each clause inserts one row. A source with no
        ' rows would insert nothing, and one with several rows would repeat every insert.
        Sql = Sql & " SELECT * FROM DUAL"

        ' The last statement goes to the database in one call. There is no Try block here, so an
        ' exception from FncSQL_write_Exec reaches the caller. Because Oracle applies each
        ' statement as a whole, a failure leaves none of that statement's rows behind.
        blnRtn = FncSQL_write_Exec(Sql)

        ' The result from FncSQL_write_Exec is returned unchanged.
        Return blnRtn

    End Function

End Class
