Imports System.Xml.Serialization             'XML Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region " 定数定義 "
    '処理区分用
    Private mint処理区分 As Integer

    ''' <summary>
    ''' Process-mode codes. The values are not contiguous: 4 has no constant. Don't loop over 0 to 6
    ''' assuming each number is a valid mode, and don't give a new mode a value that is already
    ''' taken.
    ''' </summary>
    Private Const フリー As Integer = 0
    ''' <summary>
    ''' 新規 is 1 here but F新規 is 6. Mode codes and function-key numbers are separate scales, so never
    ''' pass one where the other is expected.
    ''' </summary>
    Private Const 新規 As Integer = 1
    Private Const 変更 As Integer = 2
    Private Const 削除 As Integer = 3
    ''' <summary>
    ''' 印字 is 5, the same number as Fフリー. Mixing the two scales would compile and run without any
    ''' error.
    ''' </summary>
    Private Const 印字 As Integer = 5
    Private Const 設定 As Integer = 6

    '項目定義用

    'チェックボックス用

    '項目数

    'XML読込、書込用
    ''' <summary>
    ''' Like the other path field above it, this is Nothing until set. Any file open or serializer
    ''' call using it must come after the assignment.
    ''' </summary>
    Private mstrXml画面定義_File As String

    'XMLの内容を格納する変数

    'アセンブリオブジェクトを生成する条件を指定するオブジェクト

#End Region

#Region " ユーザー定数定義 "
    'TextBox配列定義

    'Fkey有効 true 無効FALSE

    '客注品キャンセル処理用
    Private mblnChk_Cancel As Boolean

    'ERR処理用変数（ｵﾝﾗｲﾝ赤伝表裏印字用）
    Private mblnERR_On As Boolean

    'ファンクションボタン用
    Private mblnFButton_On As Boolean
    ''' <summary>
    ''' An Integer field defaults to 0 until it is set. Code that reads it must treat 0 as possibly
    ''' "not yet assigned."
    ''' </summary>
    Private mintBumon As Integer

    '-------------------------------------------------------------------------------------------------
    'cntFKeyPanel定数
    '-------------------------------------------------------------------------------------------------
    Private Const F終了 As Integer = 1
    ''' <summary>
    ''' Function-key numbers for cntFkeyPanel. They skip 2, 4, 10 and 14 to 16, so a loop over a
    ''' contiguous range would hit keys that have no constant here.
    ''' </summary>
    Private Const F中止 As Integer = 3
    Private Const Fフリー As Integer = 5
    Private Const F新規 As Integer = 6
    Private Const F変更 As Integer = 7
    Private Const F削除 As Integer = 8

    ''' <summary>
    ''' 9 starts a second group of keys, separated from the mode keys above only by a blank line.
    ''' The numbering is still one shared sequence, so a new key must not reuse any value in either
    ''' group.
    ''' </summary>
    Private Const F出力 As Integer = 9
    Private Const F検索 As Integer = 11
    Private Const F実行 As Integer = 12
    Private Const F担当 As Integer = 13
    ''' <summary>
    ''' Numbers run up to 17, past the twelve keyboard function keys. Keep these values in step with
    ''' how cntFkeyPanel numbers its buttons, not with F1 to F12.
    ''' </summary>
    Private Const F設定 As Integer = 17

#End Region

#Region " SQL定数定義 "

    '項目定義検索用

    'テーブル存在確認用

    'シーケンス存在確認用

    '文字数検索用

#End Region

End Class
