' Declares the fields and constants of a partial form class that derives from CommonForm. It holds
' the designer controls, public fields a caller sets before showing the form, and logging and
' error objects. It also pairs title and button-label constants for a new-entry mode and a
' correction mode. The constructor builds the controls, and Dispose releases the component
' container before the base form.
Imports Publics.Share.Util
Imports Publics.Share.WM.Util
Imports Publics.Share.Util.Common
Imports System.Diagnostics


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditData
    Inherits Publics.Share.Util.CommonForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTeisyutuSaki As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Six numeric-only text boxes hold the year, month and day parts of two dates, one set of
    ''' three per name prefix.
    ''' </summary>
    Friend WithEvents txtShusanYear As Publics.Share.Util.UserTextBox_NumOnly
    Friend WithEvents txtSeinenYear As Publics.Share.Util.UserTextBox_NumOnly
    Friend WithEvents txtSeinenDay As Publics.Share.Util.UserTextBox_NumOnly
    Friend WithEvents txtSeinenMonth As Publics.Share.Util.UserTextBox_NumOnly
    Friend WithEvents txtShusanMonth As Publics.Share.Util.UserTextBox_NumOnly
    Friend WithEvents txtShusanDay As Publics.Share.Util.UserTextBox_NumOnly

    '帳票データを共有する
    Public drvRezeptData As DataRowView
    ''' <summary>
    ''' These are public, so the caller assigns the row view and file path directly, and nothing in
    ''' this class checks them for Nothing.
    ''' </summary>
    Public RezeptFilePath As String

    Public RezeptDataSeikyuNengetu As String
    Public dfltShussanNengetsu As Common.nengappi_status

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'ログ処理
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    'ログ変数
    ' 
    Public logs As New LogComposer
    ''' <summary>
    ''' Field initializers run before the constructor, so each form instance has its own log
    ''' composer and error object.
    ''' </summary>
    Public objCommErr As New CommErr

    Public ErrMsgSeikyuNenGetu As String
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '定数設定
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' フォーム種類
    '
    Public Shared EditData_FormType As Integer

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '定数設定
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' 画面タイトル
    '
    Public Const FORMNAME_NEW = "出産育児一時金請求書データ作成業務 - 新規登録"
    ''' <summary>
    ''' Each title has a matching button label below. EditData_FormType is Shared, so one value
    ''' applies to all instances, and setting it affects every open form.
    ''' </summary>
    Public Const FORMNAME_EDIT = "出産育児一時金請求書データ作成業務 - 訂正"

    '
    ' コントロール名
    '
    Public Const CONTROL_NAME_NEW = "登録"
    Public Const CONTROL_NAME_EDIT = "修正"

    '
    ' テーブル定数
    '
    Private Const NEW_DATA_TABLE_NAME = "REZEPT_NEW_DATA_TABLE"

    '出産回数
    Private Const DEFAULT_SHUSAN_COUNT As String = "1"

    '提出先
    Private Const DEFAULT_TEISYUTU_CD As String = "2"

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container stays Nothing when no components were added, so it is checked first.
            ' The Finally block still disposes the base form if this call throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
