' Holds fixed Oracle column definitions as iterator sequences. Each entry is a column name, then
' padding, then an SQL type with an optional DEFAULT clause. Two sequences wrap the bare
' definition in ColumnAndAlterFunc. The tuple sequences pair the name in Item1 with the full
' definition in Item2, so the name can be read without parsing the text, while NM_AND_KMF pairs
' two short identifiers instead. Nothing runs until a sequence is enumerated, every call starts
' again from the first Yield, and entries come out in the order written.
Imports System.CodeDom
Imports cntFkeyPanel
Imports Oracle.DataAccess.Client
Partial Public Class mFrmOracleTableUP
    ''' <summary>
    ''' The padding between name and type is only whitespace and does not change the meaning to
    ''' Oracle. NUMBER(11,2) allows nine digits before the point and two after, up to 999999999.99,
    ''' while NUMBER(2,0) stops at 99.
    ''' </summary>
    Private Iterator Function ITEM_ADD_LOOP() As IEnumerable(Of mFrmOracleTableUP.ColumnAndAlterFunc)
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "TANI                     NUMBER(2,0) DEFAULT 0"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "TEIKA                    NUMBER(11,2) DEFAULT 0"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "HKUBN                    NUMBER(1,0) DEFAULT 0"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "TKUBN                    NUMBER(1,0) DEFAULT 0"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "TTIME                    NUMBER(2,0) DEFAULT 0"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "IRISUU                   NUMBER(11,2) DEFAULT 0"}
    End Function

    ''' <summary>
    ''' No entry here has a DEFAULT clause, and HKUBN, TKUBN and TTIME from ITEM_ADD_LOOP are
    ''' replaced by HAKOSUU, TANINM and OPEN1.
    ''' </summary>
    Private Iterator Function LINSHI_TABLE_ITEM_ADD_LOOP() As IEnumerable(Of mFrmOracleTableUP.ColumnAndAlterFunc)
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "TANI                     NUMBER(2,0)"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "TEIKA                    NUMBER(11,2)"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "HAKOSUU                   NUMBER(11,2)"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "TANINM                    VARCHAR2(10)"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "OPEN1                    VARCHAR2(10)"}
        Yield New ColumnAndAlterFunc() With {.ADD_COLUMN = "IRISUU                   NUMBER(11,2)"}

    End Function
    ''' <summary>
    ''' Item1 must equal the first word of Item2, since both describe the same column; a mismatch
    ''' would point the name and the definition at different columns. IRISUU comes first here,
    ''' unlike its place in ITEM_ADD_LOOP.
    ''' </summary>
    Private Iterator Function 受注TR_QF関連リスト() As IEnumerable(Of Tuple(Of String, String))

        yield  nEW tUPLE(Of String, String)(
            "IRISUU",
            "IRISUU                   NUMBER(11,2) DEFAULT 0"
    )
        Yield New Tuple(Of String, String)(
                "TANI",
                "TANI                     NUMBER(2,0)  DEFAULT 0"
            )
        Yield New Tuple(Of String, String)(
            "TEIKA",
            "TEIKA                    NUMBER(11,2) DEFAULT 0")
        Yield New Tuple(Of String, String)(
            "HKUBN",
            "HKUBN                    NUMBER(1,0)  DEFAULT 0")
        Yield New Tuple(Of String, String)(
            "TKUBN",
            "TKUBN                    NUMBER(1,0)  DEFAULT 0")
        Yield New Tuple(Of String, String)(
            "TTIME",
            "TTIME                    NUMBER(2,0)  DEFAULT 0")

    End Function

    ''' <summary>
    ''' NUMBER(8,0) for SIDENP holds whole numbers up to 99999999, and NUMBER(9,2) for SIKOSU allows
    ''' seven integer digits and two decimals.
    ''' </summary>
    Private Iterator Function 受注TR_QF関連リスト2() As IEnumerable(Of Tuple(Of String, String))

        Yield New Tuple(Of String, String)(
            "SIDENP",
            "SIDENP                 NUMBER(8,0) DEFAULT 0")

        Yield New Tuple(Of String, String)(
            "SIGYO",
            "SIGYO                   NUMBER(4,0) DEFAULT 0")

        Yield New Tuple(Of String, String)(
            "SIKOSU",
            "SIKOSU                 NUMBER(9,2) DEFAULT 0")

    End Function


    ''' <summary>
    ''' Only the first two entries set DEFAULT 0; HAKOSUU, TANINM and OPEN1 have no default, as in
    ''' LINSHI_TABLE_ITEM_ADD_LOOP.
    ''' </summary>
    Private Iterator Function 受注TR_QF関連リスト3() As IEnumerable(Of Tuple(Of String, String))
        Yield New Tuple(Of String, String)("JYTANTO",        "JYTANTO               NUMBER(13,0) DEFAULT 0")
        Yield New Tuple(Of String, String)("YSYODENP","YSYODENP             NUMBER(8,0) DEFAULT 0")
        Yield New Tuple(Of String, String)("HAKOSUU",        "HAKOSUU                   NUMBER(11,2)")
        Yield New Tuple(Of String, String)("TANINM",         "TANINM                    VARCHAR2(10)")
        Yield New Tuple(Of String, String)("OPEN1",          "OPEN1                    VARCHAR2(10)")
    End Function

    ''' <summary>
    ''' Same six names and types as LINSHI_TABLE_ITEM_ADD_LOOP, in a different order and paired with
    ''' their names; none has a default.
    ''' </summary>
    Private Iterator Function 売上明細TR_QF関連リスト() As IEnumerable(Of Tuple(Of String, String))

        Yield New Tuple(Of String, String)("IRISUU",
            "IRISUU                   NUMBER(11,2)")
        Yield New Tuple(Of String, String)(
            "TANI",
            "TANI                     NUMBER(2,0)")
        Yield New Tuple(Of String, String)("TEIKA",
            "TEIKA                    NUMBER(11,2)")
        Yield New Tuple(Of String, String)("HAKOSUU",
            "HAKOSUU                   NUMBER(11,2)")
        Yield New Tuple(Of String, String)("TANINM",
            "TANINM                    VARCHAR2(10)")
        Yield New Tuple(Of String, String)("OPEN1",
            "OPEN1                    VARCHAR2(10)")

    End Function
    ''' <summary>
    ''' Both VARCHAR2 defaults are a single space, giving those columns a non-null starting value,
    ''' while TORINM and the EDI_ text columns get none. NIBSEQ2 at NUMBER(18,0) takes integers of
    ''' up to eighteen digits.
    ''' </summary>
    Private Iterator Function JUTZT追加項目() As IEnumerable(Of Tuple(Of String, String))

        Yield New Tuple(Of String, String)(
            "BUNRUICD",
            "BUNRUICD                 VARCHAR2(10) DEFAULT ' '")
        Yield New Tuple(Of String, String)(
            "DENPKUBN",
            "DENPKUBN                 VARCHAR2(10) DEFAULT ' '")
        Yield New Tuple(Of String, String)("NIBSEQ1",
            "NIBSEQ1                   NUMBER(9,0)  DEFAULT 0")
        Yield New Tuple(Of String, String)("NIBSEQ2",
            "NIBSEQ2                   NUMBER(18,0) DEFAULT 0")
        Yield New Tuple(Of String, String)("TORINM",
            "TORINM                    VARCHAR2(50)")
        Yield New Tuple(Of String, String)("EDI_SYA",
            "EDI_SYA                    VARCHAR2(36)")
        Yield New Tuple(Of String, String)("EDI_TEN",
            "EDI_TEN                    VARCHAR2(36)")
        Yield New Tuple(Of String, String)("EDI_TORI_CD",
            "EDI_TORI_CD            NUMBER(6,0)  DEFAULT 0")

        Yield New Tuple(Of String, String)("EDI_KIKAKU",
            "EDI_KIKAKU              VARCHAR2(16)")
    End Function
    ''' <summary>
    ''' Neither item here is a definition. Each of the four first values appears twice, once with
    ''' each second value, giving eight pairs.
    ''' </summary>
    Private Iterator Function NM_AND_KMF() As IEnumerable(Of Tuple(Of String, String))
        Yield New Tuple(Of String, String)("KMF","NM")
        Yield New Tuple(Of String, String)("KMF","NM2")
        Yield New Tuple(Of String, String)("SKMF","NM")
        Yield New Tuple(Of String, String)("SKMF","NM2")
        Yield New Tuple(Of String, String)("JUTZT","NH_NM")
        Yield New Tuple(Of String, String)("JUTZT","IR_NM")
        Yield New Tuple(Of String, String)("IRKMF","NM")
        Yield New Tuple(Of String, String)("IRKMF","NM2")
    End Function
    ''' <summary>
    ''' A single entry; NUMBER(5,2) caps RITU at 999.99.
    ''' </summary>
    Private Iterator Function RITU_ADD_LOOP() As IEnumerable(Of Tuple(Of String, String))

        Yield New Tuple(Of String, String)( "RITU",
            "RITU                   NUMBER(5,2)")

    End Function
        ''' <summary>
        ''' This part holds the full definition string, so the column name has to be read from its
        ''' first word.
        ''' </summary>
        Partial Public Class ColumnAndAlterFunc
        ''' <summary>
        ''' A public, writable field with no checks, so reading the column name from it relies on
        ''' the string starting with that name.
        ''' </summary>
        Public ADD_COLUMN As String
    End Class

End Class
