' Stand-in for GrapeCity ActiveReports (a report engine that no registry serves here): the section
' report, the document it renders into and the FetchData arguments. Only what the program calls.
Imports System.Data
Imports Layout = GrapeCity.ActiveReports.Document.SectionDocument

Public Class SectionReport

    Public Event FetchData(ByVal sender As Object, ByVal eArgs As Document.Section.FetchEventArgs)
    Public Event DataSourceChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private m_dataSource As Object

    ''' <summary>PageHeader, Detail and PageFooter, added by the report's InitializeComponent.</summary>
    Public ReadOnly Sections As New List(Of SectionReportModel.Section)
    Public DataMember As String
    Public Document As Document.SectionDocument

    Public Property DataSource() As Object
        Get
            Return m_dataSource
        End Get
        Set(ByVal value As Object)
            m_dataSource = value
            RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Lays the report out on A4 landscape pages: each page gets the page header, as many detail
    ''' rows as fit (one per row of the DataView, its text boxes filled from their DataField) and the
    ''' page footer. Each section raises Format before its text is taken.
    ''' </summary>
    Public Sub Run()
        Document = New Document.SectionDocument()
        Dim header As SectionReportModel.Section = Sections.Find(Function(s) TypeOf s Is SectionReportModel.PageHeader)
        Dim detail As SectionReportModel.Section = Sections.Find(Function(s) TypeOf s Is SectionReportModel.Detail)
        Dim footer As SectionReportModel.Section = Sections.Find(Function(s) TypeOf s Is SectionReportModel.PageFooter)
        Dim rows As DataView = CType(m_dataSource, DataView)
        Dim index As Integer = 0
        Do
            Dim page As New List(Of Document.TextItem)
            Dim top As Single = Layout.Margin
            Dim footerTop As Single = Layout.PageHeight - Layout.Margin - footer.Height
            top = Print(header, page, top)
            While index < rows.Count AndAlso top + detail.Height <= footerTop
                RaiseEvent FetchData(Me, New Document.Section.FetchEventArgs())
                For Each box As SectionReportModel.TextBox In detail.Controls.OfType(Of SectionReportModel.TextBox)()
                    If Not String.IsNullOrEmpty(box.DataField) Then
                        box.Text = Convert.ToString(rows(index)(box.DataField))
                    End If
                Next
                top = Print(detail, page, top)
                index += 1
            End While
            Print(footer, page, footerTop)
            Document.Pages.Add(page)
        Loop While index < rows.Count
    End Sub

    Private Function Print(ByVal section As SectionReportModel.Section, ByVal page As List(Of Document.TextItem), ByVal top As Single) As Single
        section.OnFormat()
        For Each control As SectionReportModel.ARControl In section.Controls
            If Not String.IsNullOrEmpty(control.Text) Then
                page.Add(New Document.TextItem With {.Left = Layout.Margin + control.Left, .Top = top + control.Top, .Text = control.Text})
            End If
        Next
        Return top + section.Height
    End Function

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    End Sub

End Class

Namespace Document

    ''' <summary>The rendered report: the text of each page at its place, in inches.</summary>
    Public Class SectionDocument
        Public Const PageWidth As Single = 11.69F
        Public Const PageHeight As Single = 8.27F
        Public Const Margin As Single = 0.4F
        Public ReadOnly Pages As New List(Of List(Of TextItem))
    End Class

    Public Class TextItem
        Public Left As Single
        Public Top As Single
        Public Text As String
    End Class

    Namespace Section
        Public Class FetchEventArgs
            Inherits EventArgs
        End Class
    End Namespace

End Namespace
