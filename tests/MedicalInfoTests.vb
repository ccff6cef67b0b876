Imports System.IO
Imports Publics.Share.Util
Imports Publics.Share.WM.Util

''' <summary>Facility registration.</summary>
Public Class MedicalInfoTests

    Private Shared Sub Fill(ByVal form As frmMedicalInfo, ByVal fuken As String, ByVal code As String, ByVal kabetu As String, ByVal number As String, ByVal name As String)
        form.cmbFuken.SelectedValue = fuken
        form.txtKikanCD.Text = code
        form.cmbKabetu.SelectedValue = kabetu
        form.txtBunbenKikancd.Text = number
        form.txtKikanName.Text = name
    End Sub

    <Fact>
    Public Sub RegistrationOnFirstStartWritesTheFileAndEnablesTheMenu()
        Dim menu As frmMenu = StartTests.OpenMenu(False)
        Ui.OnDialog = Sub(f)
                          ' The values follow the saved line's order, prefecture, code, kabetu,
                          ' number and name, and come back in that order in the file and on
                          ' reopening.
                          Fill(DirectCast(f, frmMedicalInfo), "13", "1234567", "1", "0021312345", "テスト産院")
                          DirectCast(f, frmMedicalInfo).btnKakutei.PerformClick()
                      End Sub
        Ui.Run(Sub() menu.btnMedicalInfo.PerformClick())
        Assert.Equal({Message.GetMessage("MWMA0006I", {"医療機関等基本情報"}).MsgVal}, Ui.Messages)
        ' The saved file keeps the template's first line and holds a single data line after it.
        Assert.Equal({File.ReadAllLines("template/FWBA002.csv", Common.ENCODING)(0), "13,1234567,1,0021312345,テスト産院"},
                     File.ReadAllLines("medical/FWBA002.csv", Common.ENCODING))
        ' Saving must also enable the three menu buttons and set CommWMInfo.IryoKikanName.
        Assert.True(menu.btnNewEntry.Enabled AndAlso menu.btnSearch.Enabled AndAlso menu.btnMakeFile.Enabled)
        Assert.Equal("テスト産院", CommWMInfo.IryoKikanName)

        ' Opened again, the screen shows the saved values.
        Dim shown As String = Nothing
        Ui.OnDialog = Sub(f)
                          Dim info As frmMedicalInfo = DirectCast(f, frmMedicalInfo)
                          shown = String.Join(",", info.cmbFuken.SelectedValue, info.txtKikanCD.Text, info.cmbKabetu.SelectedValue, info.txtBunbenKikancd.Text, info.txtKikanName.Text)
                          info.btnBack.PerformClick()
                      End Sub
        Ui.Run(Sub() menu.btnMedicalInfo.PerformClick())
        Assert.Equal("13,1234567,1,0021312345,テスト産院", shown)
        Ui.Run(Sub() menu.Close())
    End Sub

    ''' <summary>
    ''' Each row breaks one rule of the valid entry 13, 1234567, 0021312345, テスト産院: empty name,
    ''' six-digit code, number changed in its second or third digit, and prefecture 14, no longer
    ''' matching the 13 held as the number's fourth and fifth digits.
    ''' </summary>
    <Theory>
    <InlineData("13", "1234567", "0021312345", "", "MWMA0001E", "txtKikanName")>
    <InlineData("13", "123456", "0021312345", "テスト産院", "MWMA0003E", "txtKikanCD")>
    <InlineData("13", "1234567", "0121312345", "テスト産院", "MWMA0301E", "txtBunbenKikancd")>
    <InlineData("13", "1234567", "0041312345", "テスト産院", "MWMA0302E", "txtBunbenKikancd")>
    <InlineData("14", "1234567", "0021312345", "テスト産院", "MWMA0303E", "txtBunbenKikancd")>
    Public Sub MistakesAreListedAndMarkedAndNothingIsSaved(ByVal fuken As String, ByVal code As String, ByVal number As String, ByVal name As String, ByVal messageId As String, ByVal field As String)
        Dim menu As frmMenu = StartTests.OpenMenu()
        ' The file's bytes are taken before the attempt so the check after it can demand no change
        ' at all.
        Dim saved As Byte() = File.ReadAllBytes("medical/FWBA002.csv")
        Dim shown As String = Nothing
        Dim marked As Color
        Ui.OnDialog = Sub(f)
                          Dim info As frmMedicalInfo = DirectCast(f, frmMedicalInfo)
                          Fill(info, fuken, code, "1", number, name)
                          info.btnKakutei.PerformClick()
                          shown = info.rtbMessage.Text
                          ' Controls(field) looks only at the direct children of gpbKihon, so each
                          ' named field must sit straight in that group box.
                          marked = info.gpbKihon.Controls(field).BackColor
                          info.btnBack.PerformClick()
                      End Sub
        Ui.Run(Sub() menu.btnMedicalInfo.PerformClick())
        Assert.StartsWith(messageId & "：", shown)
        Assert.Equal(Color.Pink, marked)
        Assert.Equal(saved, File.ReadAllBytes("medical/FWBA002.csv"))
        Ui.Run(Sub() menu.Close())
    End Sub

End Class
