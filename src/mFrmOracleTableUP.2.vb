' Declares the state of a Windows form: fixed-size arrays for item data, flags, names and text
' boxes, an XmlSerializer and XmlData object for an XML screen definition, and format strings that
' query Oracle's USER_ data dictionary views for tables, sequences and column lengths. Main runs
' the form until it closes, and Dispose releases designer components before the base form.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    Private mudt項目Data(50) As 項目
    Public mbln有効(50) As Boolean

    Private mintMax_項目 As Integer = 25
    ''' <summary>
    ''' Field initializers run in declaration order, so the bound is already 25 here, giving 26
    ''' names indexed 0 to 25; declared above mintMax_項目 it would get a single element.
    ''' </summary>
    Public mudtItemNM(mintMax_項目) As String

    Private mstr画面定義_File As String = "\INI\OracleTableUP_部門ﾏｽﾀﾒﾝﾃ.xml"
    Private Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    Public mXml画面定義 As New XmlData

    ''' <summary>
    ''' Built once per form and typed to XmlData, so it can read and write mXml画面定義.
    ''' </summary>
    Private serializer As New System.Xml.Serialization.XmlSerializer(GetType(XmlData))       '----シリアライザオブジェクトの作成

    ''テキストボックスコントール
    Private cntTextBox(mintMax_項目) As TextBox

    Private Fkey(24) As Boolean

    Private mconCONTROL As Control = New Control
    Private mlbl処理区分 As Label = New Label

    ''' <summary>
    ''' Placeholders sit inside quoted literals; the catalog stores unquoted names in uppercase.
    ''' </summary>
    Public ReadOnly USER_TAB_COLUMNS_NUMBER_LENGTH_SQL As String = "SELECT DATA_PRECISION AS LENG FROM USER_TAB_COLUMNS WHERE TABLE_NAME='{0}' AND COLUMN_NAME='{1}'"
    Public ReadOnly USER_TAB_COLUMNS_SQL As String = "SELECT * FROM USER_TAB_COLUMNS WHERE TABLE_NAME='{0}' AND COLUMN_NAME='{1}'"
    Public ReadOnly USER_TABLES_SQL As String = "SELECT * FROM USER_TABLES WHERE TABLE_NAME='{0}'"
    Public ReadOnly USER_SEQUENCES_SQL As String = "SELECT * FROM USER_SEQUENCES WHERE SEQUENCE_NAME='{0}'"
    ''' <summary>
    ''' NVL turns the null length of non-character columns into 0, so a number always comes back.
    ''' </summary>
    Public ReadOnly USER_TAB_COLUMNS_CHAR_LENGTH_SQL As String = "SELECT NVL(CHAR_COL_DECL_LENGTH, 0) AS LENGTH FROM USER_TAB_COLUMNS WHERE TABLE_NAME='{0}' AND COLUMN_NAME='{1}'"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment.
    ''' </summary>
    <STAThread>
    Public Shared Sub Main()
        Application.Run(New mFrmOracleTableUP())
    End Sub

    <DebuggerNonUserCode>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer created nothing needing disposal.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
