' Holds the program-wide state that every form reads and writes. This includes helper objects for
' database work, password entry and staff data, one Oracle connection and command shared by all
' callers, and colours and captions for each processing mode. It also holds values taken from the
' INI settings and a fixed array of update descriptors. Because they are Public members of a
' Module, any form can use them without qualification, and a change made by one caller is seen by
' every later one. Nothing here opens the connection, and the transaction and reader start as
' Nothing.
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
Imports System.Diagnostics.FileVersionInfo
Imports System.Drawing


Module ModOracleTableUP_Main

#Region "共通クラス宣言"
    ''''''''''''''''''''''''''''''''''''''''''''''''''
    Public gobjCommDB As clsCommDB.mclsCommDB = New clsCommDB.mclsCommDB
    ''' <summary>
    ''' Password dialog that the settings form shows modally; the number it leaves in mintPassWord
    ''' is compared with gintIniSuperPassWord.
    ''' </summary>
    Public gobjPassWord As cls共通.mFrmPassWord = New cls共通.mFrmPassWord
    Public gobjTANTO As clsTANTO.mclsTANTO = New clsTANTO.mclsTANTO

    ''' <summary>
    ''' A single connection and command serve every caller; each user assigns CommandText and
    ''' Connection before executing, so the command always carries whatever the last caller set.
    ''' </summary>
    Public mcnnMate As OracleConnection = New OracleConnection
    Public mcmdMate As OracleCommand = New OracleCommand
    Public mtrnOracle As OracleTransaction
    ''' <summary>
    ''' Reader reused across queries; the SALE_CD probe closes it straight after ExecuteReader.
    ''' </summary>
    Public drdMate As OracleDataReader
    ''''''''''''''''''''''''''''''''''''''''''''''''''
#End Region

#Region "FORM制御用宣言"

#Region "FORMコントロールカラー・テーマカラー"
    ''' <summary>
    ''' Text colours per processing mode; the suffix pairs each with a background tint and a caption
    ''' below, e.g. 新規 is green text (40,255,40) on pale green (190,255,190) with the caption [ 新規処理
    ''' ].
    ''' </summary>
    Public gcolFフリー As System.Drawing.Color = System.Drawing.Color.Black
    Public gcolF新規 As System.Drawing.Color = System.Drawing.Color.FromArgb(40, 255, 40)
    Public gcolF変更 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 130, 0)
    Public gcolF削除 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 0, 130)
    Public gcolF印字 As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 130, 255)

    Public gcolBフリー As System.Drawing.Color = System.Drawing.Color.FromArgb(235, 235, 235)
    Public gcolB新規 As System.Drawing.Color = System.Drawing.Color.FromArgb(190, 255, 190)
    Public gcolB変更 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 190)
    Public gcolB削除 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 190, 255)
    Public gcolB印字 As System.Drawing.Color = System.Drawing.Color.FromArgb(190, 255, 255)

    ''' <summary>
    ''' The free mode has an empty caption, so no mode label appears for it.
    ''' </summary>
    Public gstrフリー処理 As String = ""
    Public gstr新規処理 As String = "[ 新規処理 ]"
    Public gstr変更処理 As String = "[ 変更処理 ]"
    Public gstr削除処理 As String = "[ 削除処理 ]"
    Public gstr印字処理 As String = "[ 出力処理 ]"

#End Region
    Public gintIni会社 As Integer       'FORM初期値
    Public gintIni店舗 As Integer       'FORM初期値
    Public gstrIni名称 As String        'FORM初期値
    Public gintIni端末 As Integer       'FORM初期値
    Public gstrIni端末名称 As String    'FORM初期値

    Public glngIni担当者 As Long       'FORM初期値
    Public gintInt複数起動 As Integer      'FORM初期値

#End Region
    Public gintIniメンテMode As Integer      'FORM初期値
    Public gstrName As String = "WELVOLOR_MATE"

#Region "INI情報共有宣言"
    Public gstrIniオラクル As String     'INT情報共有
    Public gstrIniCSV_READ_PATH As String     'INT情報共有
    Public gstrIniCSV_READ_PATHLast As String     'INT情報共有
    Public gintIniCSV_READ_Last As Integer     'INT情報共有
    Public gstrIniCSV_WRITE_PATH As String     'INT情報共有
    Public gstrIniCSV_WRITE_PATHLast As String     'INT情報共有
    Public gintIniCSV_WRITE_Last As Integer     'INT情報共有
    Public gstrIniEXCEL_PATH As String     'INT情報共有
    Public gstrIniPDF_PATH As String     'INT情報共有
    Public gstrIniLOG_PATH As String     'INT情報共有
    Public gstrIniLOG As String     'INT情報共有
    Public gintIni端末Level As Integer     'INT情報共有
    Public gintIni担当Level As Integer     'INT情報共有
    Public gblnIni実行chk As Boolean     'INT情報共有
    ''' <summary>
    ''' Compared with the number entered in the password dialog when the settings form is shown; a
    ''' mismatch closes that form.
    ''' </summary>
    Public gintIniSuperPassWord As Integer     'INT情報共有
    Public gintIniPrintNo As Integer     'INT情報共有
    Public gintIni検索 As Integer     'INT情報共有
    Public gintIni処理店舗 As Integer     'INT情報共有
#End Region

    Public gstrAPL_PATH As String
    Public gstrVER As String = ""
    ''' <summary>
    ''' Prefix of every log line written by the schema update steps.
    ''' </summary>
    Public gstrPGMID As String = "OracleTableUP"
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    '20191004 Alter HOLDTZM
    Public gblnPass1 As Boolean
    Public gblnPass2 As Boolean
    Public gblnPass3 As Boolean
    Public gblnPass4 As Boolean
    Public gblnPass5 As Boolean

    Public gblnSendFlagSet As Boolean


    'ARGUMENT 
    Public Structure UpData
        Public intFlag As Integer
        Public strTable As String
        Public strCULUNM As String
        Public strteigi As String
        Public strTeigiP As String
    End Structure

    ''' <summary>
    ''' VB array bounds are upper indexes, so (30) gives 31 elements, indices 0 through 30.
    ''' </summary>
    Public TableUpData(30) As UpData

End Module
