Imports Publics.Share.Util

''' <summary>The rules the screens rest on: messages, code lists, eras, format and clerical checks.</summary>
Public Class RuleTests

    <Fact>
    Public Sub MessagesSubstituteTheirValuesAndCheckTheirCount()
        ' GetMessage fills the message's placeholders from the array in order, here the field name
        ' and the limit 8. Too few values, or an unknown id, make it throw a plain Exception.
        Assert.Equal("保険者番号は8文字以内で入力してください。", Message.GetMessage("MWMA0002E", {"保険者番号", "8"}).MsgVal)
        Assert.Throws(Of Exception)(Function() Message.GetMessage("MWMA0002E", {"保険者番号"}))
        Assert.Throws(Of Exception)(Function() Message.GetMessage("MWMA0999E"))
    End Sub

    <Fact>
    Public Sub CodeListsChooseTheirNameColumnAndHideRowsWithZeroInTheSortColumn()
        ' The third argument chooses the column read for each row: "2" gives the three era names
        ' of CWBA001, and "4" gives no rows for that list. The extra arguments of getCodeName
        ' choose in the same way, and an unknown code such as "9" yields an empty string.
        Assert.Equal({"昭和", "平成", "令和"}, Common.getCodeList2("CWBA001", "0", "2").Select(Function(c) c.codeName))
        Assert.Empty(Common.getCodeList("CWBA001", "0", "4"))
        Assert.Equal({"1", "2", "3", "4"}, Common.getCodeList("CWBA009", "0", "1").Select(Function(c) c.codeVlue))
        Assert.Equal("国保", Common.getCodeName("CWBA004", "2", "1", "1"))
        Assert.Equal("異常", Common.getCodeName("CWBA003", "2", "2", "1"))
        Assert.Equal("", Common.getCodeName("CWBA003", "9"))
    End Sub

    <Fact>
    Public Sub EraDatesConvertBothWays()
        ' An era code is one era digit followed by a two-digit year and the rest: 202612 becomes
        ' "5"+"08"+"12", and "3600401" becomes 19850401, with era 3 shown as 昭和. Two eras meet in
        ' January 1989, so the optional argument picks one: 0 gives year 01 of era 4, and 1 gives
        ' year 64 of era 3.
        Assert.Equal("50812", Common.GetWareki_CD("202612"))
        Assert.Equal("202612", Common.GetSeireki_YM("50812"))
        Assert.Equal("19850401", Common.GetSeireki_YMD("3600401"))
        Assert.Equal("40101", Common.GetWareki_CD("198901", 0))
        Assert.Equal("36401", Common.GetWareki_CD("198901", 1))
        Assert.Equal("昭和 60年 4月 1日", Common.GetDISP_GYYMMDD("3600401"))
        Assert.True(FormatCheckMod.isWaDate("19890107", "3"))
        Assert.False(FormatCheckMod.isWaDate("19890108", "3"))
        ' getAgeComeDate adds the years to the date: 19850401 plus 20 gives 20050401.
        Assert.Equal("20050401", Common.getAgeComeDate("19850401", "20"))
    End Sub

    <Fact>
    Public Sub TodaysDateIsReadTheSameInAnyCulture()
        ' The thread culture is switched to en-US to show that the system-date helpers do not
        ' depend on it, and Finally restores it even when an assertion fails.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Assert.Equal(Today.ToString("yyyyMMdd"), Common.GetSysYear() & Common.GetSysMonth() & Common.GetSysDay())
            Assert.Equal(Today.ToString("yyyyMMdd"), Common.GetSysDate_yyyyMMdd())
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub YearAndEraCombosListTheCurrentEraAndSelectTheGivenValue()
        ' Each combo gets its own BindingContext because a combo that belongs to no form has none,
        ' and a bound list sets no SelectedValue without one.
        Dim years As New ComboBox With {.BindingContext = New BindingContext()}
        Dim eras As New ComboBox With {.BindingContext = New BindingContext()}
        Common.setComboBoxKijyunNenData(years)
        Common.setComboBoxGengoData(eras, "5", "5", "5")
        ' The year combo is bound to a table, so its items are row views whose first column holds
        ' the year text.
        Assert.Contains(Common.getDefaultYear(), years.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r(0))))
        Assert.Equal("5", eras.SelectedValue)
    End Sub

    <Fact>
    Public Sub NumberBoxesFormatDigitsPastTheIntegerRangeOnLeave()
        ' OnLeave is protected, so reflection invokes it to raise Leave without moving focus.
        ' Eleven digits exceed the Int32 maximum of 2,147,483,647, and both box types must still
        ' group them by thousands.
        Dim leave As Reflection.MethodInfo = GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each box As TextBox In {New UserTextBox_NumOnly With {.Text = "12345678901"}, New UserTextBox_NumOnly_ForZero With {.Text = "12345678901"}}
            leave.Invoke(box, {EventArgs.Empty})
            Assert.Equal("12,345,678,901", box.Text)
        Next
    End Sub

    <Fact>
    Public Sub StatusBarShowsTheUserId()
        ' The bar belongs to no form, so Using disposes it.
        Using bar As New UserStatusBar With {.UserId = "U001"}
            Assert.Contains("U001", bar.Panels.Cast(Of StatusBarPanel)().Select(Function(p) p.Text))
        End Using
    End Sub

    ''' <summary>
    ''' Each row gives the checks as space-separated names, each followed by its arguments, then the
    ''' value, then the expected ids joined by commas (empty when every check passes). Only the
    ''' first broken check is reported, so "123456789" stops at the length check before the
    ''' half-width and number checks.
    ''' </summary>
    <Theory>
    <InlineData("isHissu", "", "MWMA0001E")>
    <InlineData("isHissu checkFixedLength 7", "123456", "MWMA0003E")>
    <InlineData("checkMinLength 8 isHankaku isNumber", "123456789", "MWMA0002E")>
    <InlineData("checkMinLength 8 isHankaku isNumber", "１２３", "MWMA0005E")>
    <InlineData("checkMinLength 8 isHankaku isNumber", "12a", "MWMA0007E")>
    <InlineData("checkMinLengthByte 60", "ああああああああああああああああああああああああああああああああ", "MWMA0029E")>
    <InlineData("AllZenkakuAllHankaku", "ABCア", "MWMA0028E")>
    <InlineData("isZenkakuKana", "山田", "MWMA0009E")>
    <InlineData("isHanKakuKanma", "a,b", "MWMA0013E")>
    <InlineData("isValueBetween 12 99", "5", "MWMA0015E")>
    <InlineData("isHissu checkFixedLength 7 isHankaku isNumber", "1234567", "")>
    Public Sub FormatChecksReportTheFirstRuleAFieldBreaks(ByVal checks As String, ByVal value As String, ByVal messageId As String)
        ' The error list starts empty, so the joined ids are only the ones this single field
        ' produced.
        Dim target As New FormatCheckMod.err_check_object With {.CheckId = "txt", .CheckName = "項目", .CheckValue = value}
        Dim errors As List(Of CommErr.err_object) = FormatCheckMod.formatCheck(New List(Of CommErr.err_object), checks.Split(" "c).ToList(), target)
        Assert.Equal(messageId, String.Join(",", errors.Select(Function(e) e.errMessageId)))
    End Sub

    ''' <summary>An abnormal delivery under employees' insurance, claimed in December 2026.</summary>
    Private Shared ReadOnly ValidClaim As String() = {"1", "06132013", "202612", "2", "", "", "1", "2", "12", "345", "スズキ　ミチコ", "19850401", "38",
        "20261105", "1", "1", "8", "1", "200000", "", "300000", "", "50000", "30000", "20000", "12000", "", "60000", "672000", "500000", ""}

    ''' <summary>
    ''' Each change is "index=value" applied over ValidClaim's values, so every row tests one
    ''' departure from a claim that passes. The last two rows put the limit of field 29 at exactly
    ''' 1000000 for those other values, with 1000001 raising MWMA0226E. A single change to field 12
    ''' can raise two errors.
    ''' </summary>
    <Theory>
    <InlineData("", "")>
    <InlineData("6=2 1=138057", "MWMA0234E")>
    <InlineData("1=1234567", "MWMA0203E")>
    <InlineData("13=20261205", "MWMA0212E")>
    <InlineData("29=510000", "MWMA0220E")>
    <InlineData("12=21", "MWMA0216E,MWMA0221E")>
    <InlineData("25=10000", "MWMA0228E")>
    <InlineData("15=2 25=24000 28=1100000 29=1000000", "")>
    <InlineData("15=2 25=24000 28=1100000 29=1000001", "MWMA0226E")>
    Public Sub ClericalChecksApplyTheRulesOfTheDeliveryPeriod(ByVal changes As String, ByVal messageIds As String)
        Dim claim As New SeikyuDataCheckConstants.SeikyuDataCheckObject
        ' ValidClaim holds 31 values, one for each index from 0 to 30; each field is read, given
        ' its value and assigned back through the indexer.
        For i As Integer = 0 To 30
            Dim item As FormatCheckMod.err_check_object = claim(i)
            item.CheckValue = ValidClaim(i)
            claim(i) = item
        Next
        ' RemoveEmptyEntries turns an empty change list into no changes; each part is split at "="
        ' into an index and a value.
        For Each change As String In changes.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim item As FormatCheckMod.err_check_object = claim(CInt(change.Split("="c)(0)))
            item.CheckValue = change.Split("="c)(1)
            claim(CInt(change.Split("="c)(0))) = item
        Next
        Dim errors As List(Of CommErr.err_object) = ClericalWorkCheckMod.clericalWorkCheck(New List(Of CommErr.err_object), claim)
        Assert.Equal(messageIds, String.Join(",", errors.Select(Function(e) e.errMessageId)))
    End Sub

    <Fact>
    Public Sub BlankAttachmentTypeIsReportedAsMissing()
        Dim blank As New FormatCheckMod.err_check_object With {.CheckId = "txt", .CheckName = "添付種類", .CheckValue = ""}
        ' sokanCheck04 gets a one-field list whose value is blank and must report exactly one
        ' error.
        Dim errors As List(Of CommErr.err_object) = ClericalWorkCheckMod.sokanCheck04(New List(Of CommErr.err_object), New List(Of FormatCheckMod.err_check_object) From {blank})
        Assert.Equal("MWMA0204E", errors.Single().errMessageId)
    End Sub

End Class
