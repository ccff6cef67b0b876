Imports System.IO
Imports Publics.Share.Util
Imports Publics.Share.WM.Util

''' <summary>New claim entry.</summary>
Public Class EditDataTests

    ''' <summary>A normal delivery: national health insurance, destination 2, born in Heisei.</summary>
    Friend Shared Sub FillNormal(ByVal form As frmEditData)
        ' The values set here reappear in the first expected file record; the birth date 4, 2, 5,
        ' 1 for instance becomes 4020501, the era digit then year, month and day padded to two
        ' digits.
        form.cmbTeisyutsusaki.SelectedValue = "2"
        form.txtHokenBango.Text = "138057"
        form.cmbSeidoKbn.SelectedValue = "2"
        form.cmbFamilyKbn.SelectedValue = "1"
        form.txtHiHokensyaKigo.Text = "ABC"
        form.txtHiHokensyaBango.Text = "1234"
        form.txtNinpuSimei.Text = "ヤマダ　ハナコ"
        form.cmbSeinenGengo.SelectedValue = "4"
        form.txtSeinenYear.Value = "2"
        form.txtSeinenMonth.Value = "5"
        form.txtSeinenDay.Value = "1"
        form.txtZaitaiShu.Value = "39"
        form.txtShusanDay.Value = "3"
        form.cmbSizanUm.SelectedValue = "1"
        form.cmbBunbenKbn.SelectedValue = "1"
        ' Both fills set the delivery kind and call BunbenKbnControl before any amount; the normal
        ' kind fills txtBunbenRyou, while FillAbnormal fills txtBunbenKaijoRyou, and in each
        ' record the unused one of the two stays empty.
        form.BunbenKbnControl()
        form.cmbSankaIryoSeido.SelectedValue = "1"
        form.txtNyuinNisu.Value = "5"
        form.txtNyuinRyou.Value = "100000"
        form.txtBunbenRyou.Value = "300000"
        form.txtSinseiKanriHoiku.Value = "50000"
        form.txtKensaYakzaiRyo.Value = "20000"
        form.txtSyochTeateRyou.Value = "10000"
        form.txtSankaIryoHosyo.Value = "12000"
        ' The charges sum to 100000 + 300000 + 50000 + 20000 + 10000 + 12000 = 492000 with no
        ' partial payment, so the total shown is 492,000 and the proxy amount equals it.
        form.txtDairiJyuriGaku.Value = "492000"
    End Sub

    ''' <summary>An abnormal delivery: employees' insurance, destination 1, born in Showa.</summary>
    Friend Shared Sub FillAbnormal(ByVal form As frmEditData)
        form.cmbTeisyutsusaki.SelectedValue = "1"
        form.txtHokenBango.Text = "06132013"
        form.cmbSeidoKbn.SelectedValue = "1"
        form.cmbFamilyKbn.SelectedValue = "2"
        form.txtHiHokensyaKigo.Text = "12"
        form.txtHiHokensyaBango.Text = "345"
        form.txtNinpuSimei.Text = "スズキ　ミチコ"
        form.cmbSeinenGengo.SelectedValue = "3"
        form.txtSeinenYear.Value = "60"
        form.txtSeinenMonth.Value = "4"
        form.txtSeinenDay.Value = "1"
        form.txtZaitaiShu.Value = "38"
        form.txtShusanDay.Value = "5"
        form.cmbSizanUm.SelectedValue = "1"
        form.cmbBunbenKbn.SelectedValue = "2"
        form.BunbenKbnControl()
        form.cmbSankaIryoSeido.SelectedValue = "1"
        form.txtNyuinNisu.Value = "8"
        form.txtNyuinRyou.Value = "200000"
        form.txtBunbenKaijoRyou.Value = "300000"
        form.txtSinseiKanriHoiku.Value = "50000"
        form.txtKensaYakzaiRyo.Value = "30000"
        form.txtSyochTeateRyou.Value = "20000"
        form.txtSankaIryoHosyo.Value = "12000"
        ' The expected total is 672000: the charges, 200000 + 300000 + 50000 + 30000 + 20000 +
        ' 12000 = 612000, plus the 60000 of txtIchibuFutanKin; the proxy amount 500000 stays below
        ' it.
        form.txtIchibuFutanKin.Value = "60000"
        form.txtDairiJyuriGaku.Value = "500000"
    End Sub

    ''' <summary>Opens the entry screen from the menu, fills it with the claim and confirms it.</summary>
    Friend Shared Sub Enter(ByVal menu As frmMenu, ByVal fill As Action(Of frmEditData))
        ' The hook runs on the entry dialog while it is open, so filling, confirming and closing
        ' all happen inside it; the dialog itself is set off from the menu's new-entry button.
        Ui.OnDialog = Sub(f)
                          fill(DirectCast(f, frmEditData))
                          DirectCast(f, frmEditData).btnUpdate.PerformClick()
                          f.Close()
                      End Sub
        Ui.Run(Sub() menu.btnNewEntry.PerformClick())
    End Sub

    <Fact>
    Public Sub TwoConfirmedClaimsAreAppendedToTheMonthsFile()
        ' The month's file is cleared first so that exactly the two records written here are read
        ' back.
        If Directory.Exists("rezept") Then Directory.Delete("rezept", True)
        Dim menu As frmMenu = StartTests.OpenMenu()
        Dim total As String = Nothing
        Enter(menu, Sub(f)
                        FillNormal(f)
                        total = f.txtGokeiFutan.Text
                    End Sub)
        Assert.Equal("492,000", total)
        ' A successful entry shows two boxes, the MWMA0004W confirmation and then the MWMA0008I
        ' completion, both quoting 登録.
        Assert.Equal({Message.GetMessage("MWMA0004W", {"登録"}).MsgVal, Message.GetMessage("MWMA0008I", {"登録"}).MsgVal}, Ui.Messages)
        Enter(menu, AddressOf FillAbnormal)
        ' The path comes back with backslashes; turning them into slashes lets the file open where
        ' the separator is a slash.
        Dim lines As String() = File.ReadAllLines(WMCommon.getRezeptFilePath().Replace("\", "/"), Common.ENCODING)
        Assert.Equal(2, lines.Length)
        ' Neither fill sets the delivery year or month, so the expected date is the month before
        ' CommInfo.SeikyuNenGetu in era code, followed by the two-digit day 03 or 05.
        Dim delivery As String = Common.GetWareki_CD(Date.ParseExact(CommInfo.SeikyuNenGetu & "01", "yyyyMMdd", Nothing).AddMonths(-1).ToString("yyyyMM"))
        ' The insurer number 138057 is padded with leading spaces to eight characters, while
        ' 06132013 already has eight.
        Assert.Equal("2,  138057," & Common.GetWareki_CD(CommInfo.SeikyuNenGetu) & ",1,,,2,1,ABC,1234,ヤマダ　ハナコ,4020501,39," & delivery & "03,1,1,5,1,100000,0,,300000,50000,20000,10000,12000,0,0,492000,492000,", lines(0))
        Assert.Equal("1,06132013," & Common.GetWareki_CD(CommInfo.SeikyuNenGetu) & ",2,,,1,2,12,345,スズキ　ミチコ,3600401,38," & delivery & "05,1,1,8,1,200000,0,300000,,50000,30000,20000,12000,0,60000,672000,500000,", lines(1))
        Ui.Run(Sub() menu.Close())
    End Sub

    <Theory>
    <InlineData("name", "MWMA0001E", "txtNinpuSimei")>
    <InlineData("insurer", "MWMA0007E", "txtHokenBango")>
    <InlineData("date", "MWMA0010E", "cmbShusanGengo")>
    <InlineData("proxy", "MWMA0220E", "txtDairiJyuriGaku")>
    Public Sub MistakesAreListedAndMarkedAndNothingIsWritten(ByVal mistake As String, ByVal messageId As String, ByVal field As String)
        If Directory.Exists("rezept") Then Directory.Delete("rezept", True)
        Dim menu As frmMenu = StartTests.OpenMenu()
        Dim shown As String = Nothing
        Dim marked As Color
        Ui.OnDialog = Sub(f)
                          Dim form As frmEditData = DirectCast(f, frmEditData)
                          FillAbnormal(form)
                          Select Case mistake
                              Case "name" : form.txtNinpuSimei.Text = ""
                              Case "insurer" : form.txtHokenBango.Text = "0613201A"
                              Case "date"
                                  ' February 31 does not exist; the error is expected on the era
                                  ' combo cmbShusanGengo rather than on the day box.
                                  form.txtShusanMonth.Value = "2"
                                  form.txtShusanDay.Value = "31"
                              ' The valid fill's 500000 passes, while 510000 is refused with
                              ' MWMA0220E.
                              Case "proxy" : form.txtDairiJyuriGaku.Value = "510000"
                          End Select
                          form.btnUpdate.PerformClick()
                          shown = form.rtbMessage.Text
                          marked = form.Controls.Find(field, True)(0).BackColor
                          f.Close()
                      End Sub
        Ui.Run(Sub() menu.btnNewEntry.PerformClick())
        ' A failed check stops before any message box, the confirmation included; the error
        ' appears only in rtbMessage, led by its ID and a full-width colon, and the field turns
        ' pink.
        Assert.Empty(Ui.Messages)
        Assert.StartsWith(messageId & "：", shown)
        Assert.Equal(Color.Pink, marked)
        Assert.False(Directory.Exists("rezept"))
        Ui.Run(Sub() menu.Close())
    End Sub

    <Fact>
    Public Sub CancelOnTheConfirmationWritesNothing()
        If Directory.Exists("rezept") Then Directory.Delete("rezept", True)
        Dim menu As frmMenu = StartTests.OpenMenu()
        ' Ui.Answer answers the MWMA0004W confirmation; with Cancel no completion message follows
        ' and no folder is made.
        Ui.Answer = DialogResult.Cancel
        Enter(menu, AddressOf FillNormal)
        Assert.Equal({Message.GetMessage("MWMA0004W", {"登録"}).MsgVal}, Ui.Messages)
        Assert.False(Directory.Exists("rezept"))
        Ui.Run(Sub() menu.Close())
    End Sub

End Class
