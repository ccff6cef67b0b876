Imports System.IO
Imports Publics.Share.Util
Imports Publics.Share.WM.Util

''' <summary>The claim data file (.UKE) of a month.</summary>
Public Class MakeFileTests

    Private Shared Sub Choose(ByVal form As frmMakeFile, ByVal destination As String)
        form.cmbTeisyutsusaki.SelectedValue = destination
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted in WinForms, so
        ' the protected OnSelectionChangeCommitted is invoked through reflection to run the form's
        ' handler as a user's pick would.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.cmbTeisyutsusaki, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SaveWritesTheRecordsOfTheChosenDestination()
        Dim menu As frmMenu = SearchTests.OpenWithClaims()
        Dim month As String = Common.GetSeireki_YM(menu.cmbSeikyuGengo.SelectedValue & menu.cmbSeikyuNen.SelectedValue & menu.cmbSeikyuTuki.SelectedValue)
        Dim rezept As String = WMCommon.getRezeptFilePath(month).Replace("\", "/")
        Dim claims As List(Of String) = File.ReadAllLines(rezept, Common.ENCODING).ToList()
        ' The added copy of the first claim differs in name, one count field and the amounts;
        ' destination 2 then has two claims, whose counts 1 + 2 give 3 and whose amounts 492000 +
        ' 1000000 give 1,492,000.
        claims.Add(claims(0).Replace("ヤマダ　ハナコ", "サトウ　アイ").Replace(",1,1,5,1,", ",1,2,5,1,").Replace(",492000,492000,", ",1000000,1000000,"))
        Ui.WriteSjis(rezept, claims.ToArray())
        If Directory.Exists("seikyu") Then Directory.Delete("seikyu", True)
        Dim shown As New List(Of String)
        Dim saved As String() = Nothing
        Dim savedText As String = Nothing
        Dim messages As New List(Of String)
        Ui.OnDialog = Sub(f)
                          Dim form As frmMakeFile = DirectCast(f, frmMakeFile)
                          shown.Add(String.Join("/", form.lblKensu.Text, form.lblSyusanSu.Text, form.lblDairiUketoriTotal.Text, form.txtFolderPath.Text, form.txtFileName.Text))
                          form.btnHozon.PerformClick()
                          saved = File.ReadAllLines("seikyu/" & month & "kokuho/11234567.UKE", Common.ENCODING)
                          savedText = File.ReadAllText("seikyu/" & month & "kokuho/11234567.UKE", Common.ENCODING)
                          Choose(form, "3")
                          shown.Add(String.Join("/", form.lblKensu.Text, form.lblSyusanSu.Text, form.lblDairiUketoriTotal.Text, form.txtFolderPath.Text, form.txtFileName.Text))
                          form.btnHozon.PerformClick()
                          Choose(form, "4")
                          ' At first no claim has destination 4, so the count is 0, saving is
                          ' disabled and rtbMessage shows MWMA0102W.
                          shown.Add(form.lblKensu.Text & "/" & form.btnHozon.Enabled & "/" & form.rtbMessage.Text)
                          ' A claim for destination 4 is written as destination 1 in the control record.
                          Ui.WriteSjis(rezept, claims.Concat({"4" & claims(1).Substring(1)}).ToArray())
                          ' The form sees the claim added to the file just before, so choosing a
                          ' destination reads the month's file afresh.
                          Choose(form, "4")
                          form.btnHozon.PerformClick()
                          f.Close()
                      End Sub
        Ui.Run(Sub() menu.btnMakeFile.PerformClick())
        Dim ym As String = Common.GetWareki_CD(month)
        ' The test joins folder and file name with a slash; the folder itself is shown with a
        ' backslash, seikyu\ then the month and a destination suffix.
        Assert.Equal({"2/3/1,492,000/seikyu\" & month & "kokuho/11234567.UKE",
                      "1/1/500,000/seikyu\" & month & "kokuho25/31234567.UKE",
                      "0/False/MWMA0102W：" & Message.GetMessage("MWMA0102W").MsgVal}, shown)
        ' Records after the first carry their position: summary 2, claims 3 and 4, footer 3,5; the
        ' header's fifth field, 3, counts summary and claims, and the summary ends with the claim
        ' count 2, the count sum 3 and the amount 1492000.
        Assert.Equal({"1,2,1,0,3,1311234567,0021312345," & ym & ",",
                      "2,2,7111," & ym & ",1311234567,0021312345,2,3,1492000",
                      "2,3,7121," & claims(0).Substring(2),
                      "2,4,7121," & claims(3).Substring(2),
                      "3,5"}, saved)
        ' Every record ends with CR LF, the footer included, on any platform.
        Assert.Equal(String.Join(vbCrLf, saved) & vbCrLf, savedText)
        ' A single claim with count 1 gives the summary tail 1,1,500000 for both destination 3 and
        ' the rewritten destination 4, whose header names it as 1.
        Dim head As String = "," & ym & ",1311234567,0021312345,1,"
        Assert.Equal({"1,3,1,0,2,1311234567,0021312345," & ym & ",", "2,2,7112" & head & "1,500000", "2,3,7122," & claims(2).Substring(2), "3,4"},
                     File.ReadAllLines("seikyu/" & month & "kokuho25/31234567.UKE", Common.ENCODING))
        Assert.Equal({"1,1,1,0,2,1311234567,0021312345," & ym & ",", "2,2,7112" & head & "1,500000", "2,3,7122," & claims(1).Substring(2), "3,4"},
                     File.ReadAllLines("seikyu/" & month & "kikin25/31234567.UKE", Common.ENCODING))
        ' One completion message per save, three in all; ym is the era digit followed by two-digit
        ' year and month, which the message quotes as 令和 year 年 month 月.
        Assert.Equal(Enumerable.Repeat(Message.GetMessage("MWMA0006I", {"請求データ（令和" & ym.Substring(1, 2) & "年" & ym.Substring(3, 2) & "月分）"}).MsgVal, 3), Ui.Messages)
        Ui.Run(Sub() menu.Close())
    End Sub

    <Fact>
    Public Sub OverwriteAsksFirstAndTheFolderCanBeChosen()
        Dim menu As frmMenu = SearchTests.OpenWithClaims()
        Dim folder As String = Path.GetFullPath("seikyu-chosen")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        ' A file already in the chosen folder makes saving ask MWMA0006W before overwriting;
        ' answering Cancel leaves the old content.
        File.WriteAllText(Path.Combine(folder, "11234567.UKE"), "before")
        Dim afterCancel As String = Nothing
        Dim emptied As Color
        Ui.Answer = DialogResult.Cancel
        Ui.OnDialog = Sub(f)
                          If TypeOf f Is frmMakeFile Then
                              Dim form As frmMakeFile = DirectCast(f, frmMakeFile)
                              form.FolderDialog.SelectedPath = folder
                              form.btnFolder.PerformClick()
                              form.btnHozon.PerformClick()
                              afterCancel = File.ReadAllText(Path.Combine(folder, "11234567.UKE"))
                              form.txtFolderPath.Text = ""
                              ' With the folder box emptied, saving stops with MWMA0001E naming
                              ' 保存先フォルダ as a message box, marks the box pink and asks nothing
                              ' about overwriting.
                              form.btnHozon.PerformClick()
                              emptied = form.txtFolderPath.BackColor
                              f.Close()
                          Else
                              ' Any form other than frmMakeFile reaching the hook is simply given
                              ' OK.
                              f.DialogResult = DialogResult.OK
                          End If
                      End Sub
        Ui.Run(Sub() menu.btnMakeFile.PerformClick())
        Assert.Equal("before", afterCancel)
        Assert.Equal({Message.GetMessage("MWMA0006W").MsgVal, Message.GetMessage("MWMA0001E", {"保存先フォルダ"}).MsgVal}, Ui.Messages)
        Assert.Equal(Color.Pink, emptied)
        Ui.Run(Sub() menu.Close())
    End Sub

End Class
