Imports System.IO
Imports Publics.Share.Util
Imports Publics.Share.WM.Util

''' <summary>Search, correction and deletion.</summary>
Public Class SearchTests

    ''' <summary>Opens the menu and writes three claims into the file of the month it has chosen.</summary>
    Friend Shared Function OpenWithClaims() As frmMenu
        ' The claim month comes from the menu's era, year and month combos, joined into an era
        ' code and turned into yyyyMM. Each delivery date lies in the month before: for 202612,
        ' the era code of 202611, "50811", is followed by day 03, 05 or 07.
        Dim menu As frmMenu = StartTests.OpenMenu()
        Dim month As String = Common.GetSeireki_YM(menu.cmbSeikyuGengo.SelectedValue & menu.cmbSeikyuNen.SelectedValue & menu.cmbSeikyuTuki.SelectedValue)
        Dim ym As String = Common.GetWareki_CD(month)
        Dim delivery As String = Common.GetWareki_CD(Date.ParseExact(month & "01", "yyyyMMdd", Nothing).AddMonths(-1).ToString("yyyyMM"))
        ' Removing the folder leaves only this month's file, so a search of any other month finds
        ' none.
        If Directory.Exists("rezept") Then Directory.Delete("rezept", True)
        ' The program's path uses backslashes, which are turned into forward slashes for the file
        ' system these tests run on. The second line matches ValidClaim in RuleTests in most
        ' fields but carries era-coded dates, and two insurer numbers have leading spaces.
        Ui.WriteSjis(WMCommon.getRezeptFilePath(month).Replace("\", "/"),
                     "2,  138057," & ym & ",1,,,2,1,ABC,1234,ヤマダ　ハナコ,4020501,39," & delivery & "03,1,1,5,1,100000,0,,300000,50000,20000,10000,12000,0,0,492000,492000,",
                     "1,06132013," & ym & ",2,,,1,2,12,345,スズキ　ミチコ,3600401,38," & delivery & "05,1,1,8,1,200000,0,300000,,50000,30000,20000,12000,0,60000,672000,500000,",
                     "3,  139999," & ym & ",1,,,2,2,,77,タナカ　ユウコ,4080808,40," & delivery & "07,1,1,4,1,100000,0,,350000,40000,10000,0,12000,0,0,512000,500000,")
        Return menu
    End Function

    Private Shared Function Names(ByVal form As frmSearchData) As String
        ' Each row's name is cut to its first three characters, the part before the full-width
        ' space, and the rows are joined in grid order. DataBoundItem is a row view only while the
        ' grid is bound to a table.
        Return String.Join(" ", form.dgvKekka.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(DirectCast(r.DataBoundItem, DataRowView)("NINPU_SIMEI")).Substring(0, 3)))
    End Function

    ''' <summary>Runs the scenario on the search screen that the menu opens.</summary>
    Private Shared Sub OnSearchScreen(ByVal menu As frmMenu, ByVal scenario As Action(Of frmSearchData), Optional ByVal onEdit As Action(Of frmEditData) = Nothing)
        ' The menu opens the search screen as a modal form, and Ui hands it to this handler.
        ' Closing it after the scenario lets the menu's call return so that Run can finish. Every
        ' other modal form is taken to be the edit screen.
        Ui.OnDialog = Sub(f)
                          If TypeOf f Is frmSearchData Then
                              scenario(DirectCast(f, frmSearchData))
                              f.Close()
                          Else
                              onEdit(DirectCast(f, frmEditData))
                          End If
                      End Sub
        Ui.Run(Sub() menu.btnSearch.PerformClick())
    End Sub

    <Fact>
    Public Sub SearchListsTheMatchingClaimsOfTheMonth()
        Dim menu As frmMenu = OpenWithClaims()
        Dim found As New List(Of String)
        Dim shown As String = Nothing
        Dim marked As Color
        OnSearchScreen(menu, Sub(form)
                                 form.btnSearch.PerformClick()
                                 ' Each search is recorded as the listed names, plus the hit count
                                 ' where it matters.
                                 found.Add(Names(form) & "/" & form.lblHitKensu.Text)
                                 form.cmbBunbenKbn.SelectedValue = "2"
                                 form.btnSearch.PerformClick()
                                 found.Add(Names(form) & "/" & form.lblHitKensu.Text)
                                 form.cmbBunbenKbn.SelectedValue = ""
                                 form.cmbTeisyutsusaki.SelectedValue = "3"
                                 form.btnSearch.PerformClick()
                                 found.Add(Names(form))
                                 form.cmbTeisyutsusaki.SelectedValue = ""
                                 ' Only insurer number 138057 lies between 138000 and 139000,
                                 ' since 139999 is above the range. The file's leading spaces do
                                 ' not stop the match.
                                 form.txtHokenshaBangoFrom.Text = "138000"
                                 form.txtHokenshaBangoTo.Text = "139000"
                                 form.btnSearch.PerformClick()
                                 found.Add(Names(form))
                                 form.txtHokenshaBangoTo.Text = ""
                                 ' "6132013" matches no claim, not even the one stored as
                                 ' "06132013", so the grid is empty, the count is 0 and printing
                                 ' is disabled.
                                 form.txtHokenshaBangoFrom.Text = "6132013"
                                 form.btnSearch.PerformClick()
                                 found.Add(Names(form) & "/" & form.lblHitKensu.Text & "/" & form.btnPrint.Enabled)
                                 ' A letter in the number gives MWMA0007E, the id the number check
                                 ' gives in RuleTests, and the field turns pink.
                                 form.txtHokenshaBangoFrom.Text = "13800A"
                                 form.btnSearch.PerformClick()
                                 shown = form.rtbMessage.Text
                                 marked = form.txtHokenshaBangoFrom.BackColor
                             End Sub)
        Assert.Equal({"ヤマダ スズキ タナカ/3", "スズキ/1", "タナカ", "ヤマダ", "/0/False"}, found)
        Assert.StartsWith("MWMA0007E：", shown)
        Assert.Equal(Color.Pink, marked)
        Ui.Run(Sub() menu.Close())
    End Sub

    <Fact>
    Public Sub MonthWithoutFileSaysSoAndEmptiesTheGrid()
        Dim menu As frmMenu = OpenWithClaims()
        Dim shown As String = Nothing
        Dim rows As Integer
        OnSearchScreen(menu, Sub(form)
                                 form.btnSearch.PerformClick()
                                 ' Index 1 or 2, whichever is not selected, names a month with no
                                 ' file, since OpenWithClaims wrote only one.
                                 form.cmbSeikyuTuki.SelectedIndex = If(form.cmbSeikyuTuki.SelectedIndex = 1, 2, 1)
                                 form.btnSearch.PerformClick()
                                 shown = form.rtbMessage.Text
                                 rows = form.dgvKekka.Rows.Count
                             End Sub)
        Assert.StartsWith("MWMA0025E：", shown)
        Assert.Equal(0, rows)
        Ui.Run(Sub() menu.Close())
    End Sub

    <Fact>
    Public Sub BlankNumberFieldsLoadAndAFailedReadEmptiesTheGrid()
        Dim menu As frmMenu = OpenWithClaims()
        Dim shown As String = Nothing
        Dim rows As New List(Of Integer)
        Dim edited As String = Nothing
        OnSearchScreen(menu, Sub(form)
                                 form.btnSearch.PerformClick()
                                 ' The first line of this month's file is copied into the other
                                 ' month's file with field 12 blanked, and that month then loads
                                 ' it as one row.
                                 Dim fields As String() = FileLines()(0).Split(","c)
                                 Dim month As Integer = form.cmbSeikyuTuki.SelectedIndex
                                 form.cmbSeikyuTuki.SelectedIndex = If(month = 1, 2, 1)
                                 form.btnSearch.PerformClick()
                                 ' RezeptFilePath follows the month of the last search, so it is
                                 ' read only after the other month has been searched.
                                 Dim otherMonth As String = frmSearchData.RezeptFilePath.Replace("\", "/")
                                 fields(12) = ""
                                 Ui.WriteSjis(otherMonth, String.Join(",", fields))
                                 form.btnSearch.PerformClick()
                                 rows.Add(form.dgvKekka.Rows.Count)
                                 ' Opening the edit screen on the blank-field row yields "//2": no
                                 ' message, an empty field for the blanked value, and year 2 from
                                 ' the birth date 4020501.
                                 form.dgvKekka.Rows(0).Selected = True
                                 form.btnChange.PerformClick()
                                 form.cmbSeikyuTuki.SelectedIndex = month
                                 form.btnSearch.PerformClick()
                                 rows.Add(form.dgvKekka.Rows.Count)
                                 ' A non-numeric value in field 12 makes the read fail, which
                                 ' empties the grid and shows MWMA0104E.
                                 fields(12) = "39週"
                                 Ui.WriteSjis(otherMonth, String.Join(",", fields))
                                 form.cmbSeikyuTuki.SelectedIndex = If(month = 1, 2, 1)
                                 form.btnSearch.PerformClick()
                                 rows.Add(form.dgvKekka.Rows.Count)
                                 shown = form.rtbMessage.Text
                             End Sub,
                             Sub(edit)
                                 edited = edit.rtbMessage.Text & "/" & edit.txtZaitaiShu.Text & "/" & edit.txtSeinenYear.Text
                                 edit.Close()
                             End Sub)
        Assert.Equal({1, 3, 0}, rows)
        Assert.Equal("//2", edited)
        Assert.StartsWith("MWMA0104E：", shown)
        Ui.Run(Sub() menu.Close())
    End Sub

    Private Shared Function FileLines() As String()
        ' Reads the file of the month last searched, in the program's own encoding.
        Return File.ReadAllLines(frmSearchData.RezeptFilePath.Replace("\", "/"), Common.ENCODING)
    End Function

    <Fact>
    Public Sub CorrectionRewritesTheFileAndDeletionInTheEditScreenRemovesTheClaim()
        Dim menu As frmMenu = OpenWithClaims()
        Dim before As String() = Nothing
        Dim afterChange As String() = Nothing
        Dim shownAfterChange As String = Nothing
        Dim deleting As Boolean = False
        Dim editErrors As String = ""
        OnSearchScreen(menu, Sub(form)
                                 form.btnSearch.PerformClick()
                                 before = FileLines()
                                 form.dgvKekka.ClearSelection()
                                 ' The grid lists claims in file order, so Rows(1) is the second
                                 ' line of the file, the one the update edits.
                                 form.dgvKekka.Rows(1).Selected = True
                                 form.btnChange.PerformClick()
                                 afterChange = FileLines()
                                 shownAfterChange = Names(form)
                                 ' The flag makes the edit handler delete instead of update when
                                 ' the edit screen opens the second time.
                                 deleting = True
                                 form.dgvKekka.ClearSelection()
                                 form.dgvKekka.Rows(0).Selected = True
                                 form.btnChange.PerformClick()
                             End Sub,
                             Sub(edit)
                                 If deleting Then
                                     edit.btnDelete.PerformClick()
                                 Else
                                     edit.txtNinpuSimei.Text = "スズキ　ミチヨ"
                                     edit.txtSonota.Value = "10000"
                                     edit.btnUpdate.PerformClick()
                                 End If
                                 editErrors &= edit.rtbMessage.Text
                                 ' Update or delete may already have closed the edit screen, so
                                 ' Close is called only while it is undisposed.
                                 If Not edit.IsDisposed Then edit.Close()
                             End Sub)
        Assert.Equal("", editErrors)
        ' Only the edited line changes: the name, the field after 12000 going from 0 to 10000, and
        ' the total rising by that same 10000, from 672000 to 682000.
        Assert.Equal({before(0), before(1).Replace("スズキ　ミチコ", "スズキ　ミチヨ").Replace(",12000,0,60000,672000,", ",12000,10000,60000,682000,"), before(2)}, afterChange)
        Assert.Equal("ヤマダ スズキ タナカ", shownAfterChange)
        ' Deleting the first row from the edit screen leaves the second and third lines of the
        ' corrected file.
        Assert.Equal({afterChange(1), afterChange(2)}, FileLines())
        Ui.Run(Sub() menu.Close())
    End Sub

    <Fact>
    Public Sub DeletingSelectedRowsRemovesThemFromFileAndGrid()
        Dim menu As frmMenu = OpenWithClaims()
        Dim before As String() = Nothing
        Dim shown As String = Nothing
        Dim rest As String = Nothing
        OnSearchScreen(menu, Sub(form)
                                 form.btnSearch.PerformClick()
                                 before = FileLines()
                                 form.dgvKekka.ClearSelection()
                                 ' Deleting with nothing selected writes MWMA0027E to the message
                                 ' area and opens no box. With rows 0 and 2 selected, a
                                 ' confirmation box appears, which Ui answers OK by default,
                                 ' followed by a completion box.
                                 form.btnDelete.PerformClick()
                                 shown = form.rtbMessage.Text
                                 form.dgvKekka.Rows(0).Selected = True
                                 form.dgvKekka.Rows(2).Selected = True
                                 form.btnDelete.PerformClick()
                                 rest = Names(form)
                             End Sub)
        Assert.StartsWith("MWMA0027E：", shown)
        ' Ui clears Messages at the start of each Run, so these are exactly the two boxes of the
        ' whole search-screen run.
        Assert.Equal({Message.GetMessage("MWMA0003W").MsgVal, Message.GetMessage("MWMA0008I", {"削除"}).MsgVal}, Ui.Messages)
        Assert.Equal("スズキ", rest)
        ' Only the middle line of the file remains.
        Assert.Equal({before(1)}, FileLines())
        Ui.Run(Sub() menu.Close())
    End Sub

End Class
