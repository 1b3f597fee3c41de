' Declares the state of one Windows Forms screen: its current processing mode, held as one of
' seven integer codes, control arrays of text boxes, labels and flags, XML serialization objects
' for a screen-definition file, cached department and lookup values, and numeric codes for
' function keys. The only behavior here is disposal, which releases the designer's component
' container before the base form tears itself down.
Imports System.Xml.Serialization
Imports clsCommDB.clsCommDB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmSK1230
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region " 定数宣言 "
    '画面処理区分項目　アクセス用
    Private mint処理区分 As Integer
    '   フリー                  '0
    Private Const フリー As Integer = 0
    '   新規
    Private Const 新規 As Integer = 1
    '   変更
    Private Const 変更 As Integer = 2
    '   削除
    Private Const 削除 As Integer = 3
    '   出力
    Private Const 出力 As Integer = 4
    '   印字
    Private Const 印字 As Integer = 5
    '   設定
    Private Const 設定 As Integer = 6


    '画面の項目内容    
    Private mintMax_項目 As Integer
    Private mudt項目Data() As mFrmSK1230.項目
    Public mbln有効() As Boolean

    'データテーブル
    Private mDBTable As System.Data.DataTable

    '************************************
    '*　Private mstr画面定義_File
    '*
    '*  機能:　画面の項目ファイル格納
    '*
    '************************************
    Private mstr画面定義_File As String
    ''' <summary>
    ''' A second screen-definition file path, kept apart from the plain one above and read alongside
    ''' the XmlSerializer field below.
    ''' </summary>
    Private mstrXml画面定義_File As String

    ''' <summary>
    ''' Dim at class level declares a Private field, so this encoding is visible only inside this
    ''' form.
    ''' </summary>
    Dim Shift_JIS As System.Text.Encoding

    ''' <summary>
    ''' Public, unlike most fields here, so code outside the form can read the deserialized screen
    ''' definition.
    ''' </summary>
    Public mXml画面定義 As mFrmSK1230.XmlData

    'XmlSerializerオブジェクト
    Dim serializer As XmlSerializer

#End Region

#Region " 項目クラス宣言 "

    'コントロール配列
    Private cntTextBox() As NnsTextBox.NnsTextBox
    Private cntTextBox2() As NnsTextBox.NnsTextBox
    Private cntlbl() As Label
    Private Fkey() As Boolean

    '************************************
    '*　画面閉じる処理フラグ
    '*
    '************************************
    Private mblnChk_Cancel As Boolean

    '************************************
    '*　画面ERR　エラーフラグ
    '*
    '************************************
    Private mblnERR_On As Boolean

    '************************************
    '*　ファンクションキー　チェックフラグ
    '*
    '************************************
    Private mblnFButton_On As Boolean

    '************************************
    '*　エラーコントロール保持
    '*
    '************************************
    Private mconCONTROL As Control

    '************************************
    '*　画面処理区分　ラベル保持
    '*
    '************************************
    Private mlbl処理区分 As Label

    Private mintMAKER As Integer
    Private mstrHINBAN As String
    Private mintLABEL As Integer
    Private mstrLABEL_NM As String

    '部門
    Public mintBUMON_CD As Integer
    Private mstrBUMON_NM As String
    Private mintBUMON_HINKUBN As Integer
    Private mintBUMON_BAK As Integer

    Private mintMain As Integer
    Private mlngSub As Long
    Private mintBoxNo As Integer

    Private mintOUTMAIN As Integer
    Private mintOUTSUB As Integer
    Private mstrOUTNM As String

#End Region

#Region "ファンクションキー"
    ''' <summary>
    ''' Const without an access modifier in a class is Private; these codes are distinct from the
    ''' processing-mode codes above, e.g. F新規 is 6 while 新規 is 1.
    ''' </summary>
    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const Fフリー As Integer = 5
    Const F新規 As Integer = 6
    Const F変更 As Integer = 7
    Const F削除 As Integer = 8
    Const F出力 As Integer = 9
    Const F検索 As Integer = 11
    Const F実行 As Integer = 12
    Const F担当 As Integer = 13
    Const F設定 As Integer = 17


#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer; components
        ' stays Nothing when the designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
