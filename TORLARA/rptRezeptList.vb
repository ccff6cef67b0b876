' Holds the layout state of a section report: page header, detail and page footer sections, plus
' the text boxes, labels and lines placed on them. It also keeps two public string constants and a
' private page-header flag. Construction runs the SectionReport base constructor first and then
' InitializeComponent. Dispose hands straight back to the base class. The section fields are
' private to the report, while every control is Friend WithEvents, so code in the same assembly
' can set control values and handle their events.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Pdf

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rptRezeptList
    Inherits GrapeCity.ActiveReports.SectionReport

    '=========================================================
    ' <A Name="Member"> メンバー
    '=========================================================

    Public Const Tilde As String = "～"                               ' 波ダッシュ
    ''' <summary>
    ''' Same compile-time copying as Tilde applies; being Public, it is reachable from outside the
    ''' report as rptRezeptList.blank.
    ''' </summary>
    Public Const blank As String = ""
    ''' <summary>
    ''' It starts False only when a new report object is built. A report instance reused for
    ''' another run keeps whatever value the previous run left here.
    ''' </summary>
    Private pageHeaderFlg As Boolean = False

    ''' <summary>
    ''' Visual Basic requires MyBase.New to be the first statement, so the SectionReport base is
    ''' fully constructed before InitializeComponent runs against it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passes the disposing flag through unchanged and adds no cleanup of its own, so whatever the
    ''' report holds is released only by SectionReport.Dispose.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    '=========================================================
    ' <A Name="Property"> プロパティ
    '=========================================================


    ''' <summary>タイトル</summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader

    ''' <summary>レコード定義</summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    ''' <summary>フッター</summary>
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    ''' <summary>
    ''' In Visual Basic, assigning a new object to a WithEvents field detaches the Handles-based
    ''' handlers from the old object and attaches them to the new one, so replacing a control this
    ''' way keeps its handlers working.
    ''' </summary>
    Friend WithEvents TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNyuinNisu As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line fields draw rules on the page and carry no data, unlike the TextBox fields, whose text
    ''' can be set at run time.
    ''' </summary>
    Friend WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Label fields show their own text and, like every control here, can be changed by other code
    ''' in the assembly because they are Friend.
    ''' </summary>
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtKensu As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtIryokikanCD As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBunbenKikanCD As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtSeidoKbn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBunbenKbn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label43 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line46 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line47 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line49 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label45 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTeisyutsusaki As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label46 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This is the last control field; each one declared here must match a control of the same name
    ''' and type that InitializeComponent creates, or it stays Nothing.
    ''' </summary>
    Friend WithEvents Label47 As GrapeCity.ActiveReports.SectionReportModel.Label

End Class
