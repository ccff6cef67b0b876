' Stand-in for GrapeCity ActiveReports (a report engine that no registry serves here): the sections
' and controls of a section report. Only what the program calls.
Namespace SectionReportModel

    Public MustInherit Class Section
        Public Event Format(ByVal sender As Object, ByVal e As EventArgs)
        Public ReadOnly Controls As New List(Of ARControl)
        ''' <summary>Height in inches.</summary>
        Public Height As Single

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    ''' <summary>A control of a section; Left and Top in inches from the section's corner.</summary>
    Public MustInherit Class ARControl
        Public Left As Single
        Public Top As Single
        Public Text As String
    End Class

    Public Class TextBox
        Inherits ARControl
        Public DataField As String
    End Class

    Public Class Label
        Inherits ARControl
    End Class

    Public Class Line
        Inherits ARControl
    End Class

End Namespace
