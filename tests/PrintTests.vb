Imports System.IO
Imports Publics.Share.Util

''' <summary>Printing the search result to PDF through the report and the engine's stand-in.</summary>
Public Class PrintTests

    ''' <summary>
    ''' Runs pdftotext on the report with -layout, which keeps each table row on one text line, and
    ''' with "-" as the output, so the text arrives on standard output. Reading to the end before
    ''' WaitForExit lets the process finish writing instead of blocking on a full pipe.
    ''' </summary>
    Private Shared Function PdfText() As String
        Dim info As New ProcessStartInfo("pdftotext", "-layout report/LWBA001.pdf -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using p As Process = Process.Start(info)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' One space wherever the layout leaves a gap, full-width spaces included.
            Return Text.RegularExpressions.Regex.Replace(output, "[ \u3000]+", " ")
        End Using
    End Function

    <Fact>
    Public Sub PrintWritesTheListedClaimsWithTheHeader()
        Dim menu As frmMenu = SearchTests.OpenWithClaims()
        Dim texts As New List(Of String)
        Dim messages As New List(Of String)
        ' Both prints happen inside one search dialog, and each PDF is read back at once, because
        ' the second print writes to the same path as the first.
        Ui.OnDialog = Sub(f)
                          Dim form As frmSearchData = DirectCast(f, frmSearchData)
                          form.cmbBunbenKbn.SelectedValue = "1"
                          form.btnSearch.PerformClick()
                          form.btnPrint.PerformClick()
                          messages.Add(form.rtbMessage.Text)
                          texts.Add(PdfText())
                          form.cmbBunbenKbn.SelectedValue = ""
                          form.txtHokenshaBangoFrom.Text = "100000"
                          form.txtHokenshaBangoTo.Text = "99999999"
                          form.btnSearch.PerformClick()
                          form.btnPrint.PerformClick()
                          messages.Add(form.rtbMessage.Text)
                          texts.Add(PdfText())
                          f.Close()
                      End Sub
        Ui.Run(Sub() menu.btnSearch.PerformClick())
        ' The PDF is handed to its association (xdg-open under Mono) without an error message.
        Assert.Equal({"", ""}, messages)
        ' Splitting into lines lets the Single checks require a name and its amounts to sit on the
        ' same report row.
        Dim lines As String() = texts(0).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Double spaces in the expected date strings are reduced to one, the same folding PdfText
        ' applies to the extracted text.
        Assert.Contains(Common.GetWareki_JDISP_YMD_S(Now.ToString("yyyyMMdd")).Replace("  ", " "), texts(0))
        Assert.Contains(Common.GetDISP_GYYMM(Common.GetWareki_CD(CommInfo.SeikyuNenGetu)).Replace("  ", " "), texts(0))
        Assert.Contains("テスト産院", texts(0))
        Assert.Contains("1311234567", texts(0))
        Assert.Contains("0021312345", texts(0))
        Assert.Contains("正常分娩", texts(0))
        ' With no insurer range entered, no range mark is printed; the second report shows the
        ' mark between the two bounds.
        Assert.DoesNotContain("～", texts(0))
        Assert.Single(lines, Function(l) l.Contains("ヤマダ ハナコ") AndAlso l.Contains("138057") AndAlso l.Contains("492000"))
        Assert.Single(lines, Function(l) l.Contains("タナカ ユウコ") AndAlso l.Contains("139999"))
        ' Delivery kind "1" leaves out the one claim that a kind "2" search finds on its own in
        ' SearchTests.
        Assert.DoesNotContain("スズキ", texts(0))
        ' The second print replaces the file: all three claims, both insurer bounds with the mark between them.
        Assert.Contains("スズキ ミチコ", texts(1))
        Assert.Contains("100000 ～ 99999999", texts(1))
        Ui.Run(Sub() menu.Close())
    End Sub

End Class
