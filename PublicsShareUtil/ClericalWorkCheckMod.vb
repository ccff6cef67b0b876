' Runs a fixed sequence of cross-field checks over one claim record and collects every failure as
' an error entry. clericalWorkCheck first reads the ExtPrm settings to pick four amounts (Kakekin,
' KakekinSoryo, Ichijikin, Zaitaiweek) for the record's date in field 13. It then either runs the
' older check sequence itself or hands off to clericalWorkCheck_Var1 when field 2 is at or after
' DATA_CHECK_YYYYMM_2017. Each sokanCheck function takes the running error list and a positional
' list of fields, reads those fields by index, appends zero or more entries built by the shared
' commErrObj, and returns the same list, so callers must add fields in the exact order each check
' expects. Most checks turn an exception inside their Try block into their own error entry;
' sokanCheck04 and sokanCheck23_24 have no Try, and sokanCheck27_28_29 rethrows, so failures there
' reach the caller.
Imports System.Data.OracleClient
Imports System.Configuration

Public Module ClericalWorkCheckMod

    ''' <summary>
    ''' One CommErr instance shared by every check in the module; each error entry is built by its
    ''' setErrorObjects from a message code, the field that owns the error, the message arguments
    ''' and the list of involved field ids.
    ''' </summary>
    Private commErrObj As New CommErr

    '''=========================================================================
    ''' <summary>
    ''' 事務チェック処理
    ''' </summary>
    ''' <returns></returns>
    '''=========================================================================
    Public Function clericalWorkCheck(ByVal errObjectList As List(Of CommErr.err_object), _
                                        ByVal seikyuData As SeikyuDataCheckConstants.SeikyuDataCheckObject) _
     As List(Of CommErr.err_object)

        ' Reused scratch list. Before each check it is cleared and refilled in the order the
        ' called function reads its items by index, so reordering an Add changes which field each
        ' check tests.
        Dim checkObjectList As List(Of FormatCheckMod.err_check_object) = New List(Of FormatCheckMod.err_check_object)

        'DBから取得した値を取得
        Dim targetObj As SeikyuDataCheckConstants.SeikyuDataCheckObject = seikyuData

        ' These four amounts stay 0 when no ExtPrm setting covers the record's date. Then
        ' sokanCheck16 only fails on negative day values, sokanCheck22 flags any positive
        ' quantity, and sokanCheck27_28_29 can hit a Mod by zero.
        Dim Kakekin As Integer
        Dim KakekinSoryo As Integer
        Dim Ichijikin As Integer
        Dim Zaitaiweek As Integer

        '請求年月が設定期間内にある設定値から
        '初検加算額、初検加算(送迎)額、一時支給額、在宅支給週間を取得する
        Dim consumptionTaxInfo() As String
        ' Scans ExtPrm001, ExtPrm002 and so on up to CommInfo.ExtPrmCount, with the key number
        ' padded to three digits by the D3 format. It stops at the first entry whose range
        ' contains field 13, so earlier entries win when ranges overlap.
        For i = 1 To CommInfo.ExtPrmCount
            ' Each setting read is copied into the shared CommInfo.ExtPrmXXX array on every call;
            ' entries after the first match are not refreshed by this call. A missing key yields
            ' Nothing, and the Split that follows then throws.
            CommInfo.ExtPrmXXX(i) = ConfigurationManager.AppSettings("ExtPrm" & i.ToString("D3"))
            ' Each setting is a comma list: from value, to value, then Kakekin, KakekinSoryo,
            ' Ichijikin and Zaitaiweek in positions 2 to 5. A list with fewer parts makes the
            ' indexing throw.
            consumptionTaxInfo = CommInfo.ExtPrmXXX(i).Split(",")
            '請求年月
            If targetObj(13).CheckValue >= consumptionTaxInfo(0) _
            AndAlso targetObj(13).CheckValue <= consumptionTaxInfo(1) Then
                ' The range test compares strings, so it orders correctly only when field 13 and
                ' both bounds have the same number of digits; e.g. "20200115" lies between
                ' "20191001" and "20231231". The matched parts are converted to Integer
                ' implicitly, and non-numeric text throws.
                Kakekin = consumptionTaxInfo(2)
                KakekinSoryo = consumptionTaxInfo(3)
                Ichijikin = consumptionTaxInfo(4)
                Zaitaiweek = consumptionTaxInfo(5)
                ' Leaving the loop keeps the first matching range; without it a later overlapping
                ' entry would overwrite the four amounts.
                Exit For
            End If
        Next i

        '■共通処理 ----------------------------------------------------------------------------------------------
        '審査年月
        If CInt(seikyuData(2).CheckValue) < CInt(DATA_CHECK_YYYYMM_2017) Then
            '-----------------施術日数　文法チェック-----------------
            '添付種類（５）
            '施術年月
            checkObjectList.Clear()
            ' On the older path field 1 is the value whose length is parsed and field 6 the flag
            ' that sokanCheck01_02_03 compares against it.
            checkObjectList.Add(targetObj(1))
            checkObjectList.Add(targetObj(6))
            errObjectList = SokanCheck01_02_03(errObjectList, checkObjectList)

            '必須チェック
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(1))
            ' sokanCheck04 reads only item 0, the same field 1 just parsed, and rejects it when it
            ' reads as zero.
            errObjectList = SokanCheck04(errObjectList, checkObjectList)

            '-----------------患者情報文法チェック-----------------
            '交付年月日、患者負担額
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(6))
            checkObjectList.Add(targetObj(3))
            checkObjectList.Add(targetObj(30))
            checkObjectList.Add(targetObj(0))
            ' sokanCheck05 reads four fields by position (6, 3, 30, 0) and runs only on this older
            ' path.
            errObjectList = SokanCheck05(errObjectList, checkObjectList)

            '精神科継続療養
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(3))
            checkObjectList.Add(targetObj(0))
            ' sokanCheck06 also runs only here; the newer sequence has no equivalent call.
            errObjectList = SokanCheck06(errObjectList, checkObjectList)

            'コルセット
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(6))
            checkObjectList.Add(targetObj(0))
            ' Field 6 is item 0 and field 0 item 1; the newer path calls sokanCheck07_1 with the
            ' same pair.
            errObjectList = SokanCheck07(errObjectList, checkObjectList)

            '初検年月日（和暦のYY）、施術月
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(8))
            checkObjectList.Add(targetObj(9))
            errObjectList = SokanCheck08(errObjectList, checkObjectList)

            '初検年月日
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(13))
            errObjectList = SokanCheck09(errObjectList, checkObjectList)

            '初検日
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(0))
            checkObjectList.Add(targetObj(13))
            checkObjectList.Add(targetObj(2))
            ' Field 13 is the full day value and field 2 the year-month that sokanCheck10 extends
            ' with "25".
            errObjectList = SokanCheck10(errObjectList, checkObjectList)

            '初検区分
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(0))
            checkObjectList.Add(targetObj(3))
            checkObjectList.Add(targetObj(13))
            checkObjectList.Add(targetObj(2))
            ' Four fields in sokanCheck11's order: 0 is the code, 3 the flag, 13 the day value, 2
            ' the year-month extended with "10".
            errObjectList = SokanCheck11(errObjectList, checkObjectList)

            '施術年月
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(3))
            checkObjectList.Add(targetObj(13))
            checkObjectList.Add(targetObj(2))
            ' sokanCheck12 cuts the first six characters of field 13 and compares them with field
            ' 2.
            errObjectList = SokanCheck12(errObjectList, checkObjectList)

            '施術区分
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(0))
            checkObjectList.Add(targetObj(3))
            errObjectList = SokanCheck13(errObjectList, checkObjectList)

            '施術日数毎実日数（施術日数）
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(14))
            checkObjectList.Add(targetObj(15))
            errObjectList = SokanCheck14(errObjectList, checkObjectList)

            '施術日数毎実日数（合計日数）
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(17))
            checkObjectList.Add(targetObj(15))
            errObjectList = SokanCheck15(errObjectList, checkObjectList)

            '施術月日
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(17))
            checkObjectList.Add(targetObj(12))
            ' Zaitaiweek is passed so sokanCheck16 can compare the day value against it and show
            ' it as the message argument.
            errObjectList = SokanCheck16(errObjectList, checkObjectList, Zaitaiweek)

            '通勤患者
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(3))
            checkObjectList.Add(targetObj(20))
            errObjectList = SokanCheck17(errObjectList, checkObjectList)

            '算定できなかった理由
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(3))
            checkObjectList.Add(targetObj(21))
            errObjectList = SokanCheck18(errObjectList, checkObjectList)

            '-----------------初検料関連チェック-----------------
            '初検年月日（初検料）、施術月（初検料）
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(28))
            checkObjectList.Add(targetObj(29))
            ' Field 28 is compared numerically with field 29 by sokanCheck19.
            errObjectList = SokanCheck19(errObjectList, checkObjectList)

            '-----------------在宅総括表の場合。初検料の計算-----------------
            '初検料　施術年月日、、※初検料が請求されている場合、施術年月日と初検料項目の「開始日」を比較する
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(15))
            checkObjectList.Add(targetObj(12))
            checkObjectList.Add(targetObj(29))
            ' Both Kakekin and Ichijikin are passed because the allowed amount depends on whether
            ' field 12 reaches Zaitaiweek.
            errObjectList = SokanCheck20_21(errObjectList, checkObjectList, Kakekin, Ichijikin, Zaitaiweek)

            '初検料　初検料区分が２（２回目）の場合、数量が一時支給額を超える場合はエラーとする
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(15))
            checkObjectList.Add(targetObj(17))
            checkObjectList.Add(targetObj(29))
            errObjectList = SokanCheck22(errObjectList, checkObjectList, Ichijikin)

            '-----------------施術回数による加算額計算チェック-----------------
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(17))
            checkObjectList.Add(targetObj(25))
            checkObjectList.Add(targetObj(15))
            checkObjectList.Add(targetObj(28))
            checkObjectList.Add(targetObj(29))
            ' Five fields in the order sokanCheck23_24 indexes them. Field 17 is item 0 here, but
            ' item 1 in sokanCheck22, sokanCheck25 and sokanCheck26.
            errObjectList = SokanCheck23_24(errObjectList, checkObjectList, Kakekin, Ichijikin)

            '-----------------施術毎の加算額計算-----------------
            checkObjectList.Clear()
            checkObjectList.Add(targetObj(15))
            checkObjectList.Add(targetObj(17))
            checkObjectList.Add(targetObj(29))
            errObjectList = SokanCheck25(errObjectList, checkObjectList, Ichijikin)

            checkObjectList.Clear()
            checkObjectList.Add(targetObj(15))
            checkObjectList.Add(targetObj(17))
            checkObjectList.Add(targetObj(29))
            ' Same three fields as sokanCheck25, but sokanCheck26 tests field 17 for "1" and uses
            ' Kakekin + Ichijikin per unit.
            errObjectList = SokanCheck26(errObjectList, checkObjectList, Kakekin, Ichijikin)

        Else
            ' Records whose field 2 is at or after DATA_CHECK_YYYYMM_2017 go to the newer
            ' sequence. The amounts already picked from ExtPrm are handed over, so
            ' clericalWorkCheck_Var1 does no configuration lookup itself. A non-numeric field 2
            ' makes the CInt branch test throw before either sequence runs.
            errObjectList = clericalWorkCheck_Var1(errObjectList, seikyuData, Kakekin, KakekinSoryo, Ichijikin, Zaitaiweek)

        End If

        ' The same list object that was passed in, with every check's entries appended in call
        ' order.
        Return errObjectList

    End Function

    ''' <summary>
    ''' Newer check sequence. Compared with the older path it drops sokanCheck05 and sokanCheck06,
    ''' and it swaps in sokanCheck07_1, 10_1, 11_1 and 13_1, which match more codes. It also adds
    ''' sokanCheck27_28_29, 30 and 31 at the end. Callers that invoke it directly must supply the
    ''' four amounts themselves.
    ''' </summary>
    Public Function clericalWorkCheck_Var1(ByVal errObjectList As List(Of CommErr.err_object), _
                                       ByVal seikyuData As SeikyuDataCheckConstants.SeikyuDataCheckObject, _
                                       ByVal Kakekin As Integer, _
                                       ByVal KakekinSoryo As Integer, _
                                       ByVal Ichijikin As Integer, _
                                       ByVal Zaitaiweek As Integer) _
    As List(Of CommErr.err_object)

        ' Cleared before each check for the same positional reason as in clericalWorkCheck.
        Dim checkObjectList As List(Of FormatCheckMod.err_check_object) = New List(Of FormatCheckMod.err_check_object)

        'DBから取得した値を取得
        Dim targetObj As SeikyuDataCheckConstants.SeikyuDataCheckObject = seikyuData

        '■共通処理 ----------------------------------------------------------------------------------------------
        '-----------------施術日数　文法チェック-----------------
        '添付種類（５）
        '施術年月
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(1))
        checkObjectList.Add(targetObj(6))
        errObjectList = SokanCheck01_02_03(errObjectList, checkObjectList)

        '必須チェック
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(1))
        errObjectList = SokanCheck04(errObjectList, checkObjectList)

        'コルセット
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(6))
        checkObjectList.Add(targetObj(0))
        ' sokanCheck07_1 reports MWMA0234E instead of MWMA0207E and also fails when field 0 is
        ' "4".
        errObjectList = SokanCheck07_1(errObjectList, checkObjectList)

        '初検年月日（和暦のYY）、施術月
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(8))
        checkObjectList.Add(targetObj(9))
        errObjectList = SokanCheck08(errObjectList, checkObjectList)

        '初検年月日
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(13))
        errObjectList = SokanCheck09(errObjectList, checkObjectList)

        '初検日
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(0))
        checkObjectList.Add(targetObj(13))
        checkObjectList.Add(targetObj(2))
        ' sokanCheck10_1 accepts code "3" or "4" in field 0 and reports MWMA0231E.
        errObjectList = SokanCheck10_1(errObjectList, checkObjectList)

        '初検区分
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(0))
        checkObjectList.Add(targetObj(3))
        checkObjectList.Add(targetObj(13))
        checkObjectList.Add(targetObj(2))
        ' sokanCheck11_1 accepts code "1" or "2" in field 0 and reports MWMA0232E.
        errObjectList = SokanCheck11_1(errObjectList, checkObjectList)

        '施術年月
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(3))
        checkObjectList.Add(targetObj(13))
        checkObjectList.Add(targetObj(2))
        errObjectList = SokanCheck12(errObjectList, checkObjectList)

        '施術区分
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(0))
        checkObjectList.Add(targetObj(3))
        ' sokanCheck13_1 accepts code "3" or "4" in field 0 and reports MWMA0233E.
        errObjectList = SokanCheck13_1(errObjectList, checkObjectList)

        '施術日数毎実日数（施術日数）
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(14))
        checkObjectList.Add(targetObj(15))
        errObjectList = SokanCheck14(errObjectList, checkObjectList)

        '施術日数毎実日数（合計日数）
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(17))
        checkObjectList.Add(targetObj(15))
        errObjectList = SokanCheck15(errObjectList, checkObjectList)

        '施術月日
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(17))
        checkObjectList.Add(targetObj(12))
        errObjectList = SokanCheck16(errObjectList, checkObjectList, Zaitaiweek)

        '通勤患者
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(3))
        checkObjectList.Add(targetObj(20))
        errObjectList = SokanCheck17(errObjectList, checkObjectList)

        '算定できなかった理由
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(3))
        checkObjectList.Add(targetObj(21))
        errObjectList = SokanCheck18(errObjectList, checkObjectList)

        '-----------------初検料関連チェック-----------------
        '初検年月日（初検料）、施術月（初検料）
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(28))
        checkObjectList.Add(targetObj(29))
        errObjectList = SokanCheck19(errObjectList, checkObjectList)

        '-----------------在宅総括表の場合。初検料の計算-----------------

        '初検料　施術年月日、、※初検料が請求されている場合、施術年月日と初検料項目の「開始日」を比較する
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(15))
        checkObjectList.Add(targetObj(12))
        checkObjectList.Add(targetObj(29))
        errObjectList = SokanCheck20_21(errObjectList, checkObjectList, Kakekin, Ichijikin, Zaitaiweek)

        '初検料　初検料区分が２（２回目）の場合、数量が一時支給額を超える場合はエラーとする
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(15))
        checkObjectList.Add(targetObj(17))
        checkObjectList.Add(targetObj(29))
        errObjectList = SokanCheck22(errObjectList, checkObjectList, Ichijikin)

        '-----------------施術回数による加算額計算チェック-----------------
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(17))
        checkObjectList.Add(targetObj(25))
        checkObjectList.Add(targetObj(15))
        checkObjectList.Add(targetObj(28))
        checkObjectList.Add(targetObj(29))
        errObjectList = SokanCheck23_24(errObjectList, checkObjectList, Kakekin, Ichijikin)

        '-----------------施術毎の加算額計算-----------------
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(15))
        checkObjectList.Add(targetObj(17))
        checkObjectList.Add(targetObj(29))
        errObjectList = SokanCheck25(errObjectList, checkObjectList, Ichijikin)

        checkObjectList.Clear()
        checkObjectList.Add(targetObj(15))
        checkObjectList.Add(targetObj(17))
        checkObjectList.Add(targetObj(29))
        errObjectList = SokanCheck26(errObjectList, checkObjectList, Kakekin, Ichijikin)

        '往療料
        checkObjectList.Clear()
        checkObjectList.Add(targetObj(25))
        checkObjectList.Add(targetObj(17))
        checkObjectList.Add(targetObj(15))
        ' Only this sequence checks field 25 against Kakekin and KakekinSoryo, with field 15 as
        ' the count. Exceptions raised there, including a non-numeric field 15, are not turned
        ' into entries and propagate out of this function.
        errObjectList = SokanCheck27_28_29(errObjectList, checkObjectList, Kakekin, KakekinSoryo)
        '-----------------施術期間の節上げチェック--------------------------------------------------------------------------------------

        checkObjectList.Clear()
        checkObjectList.Add(targetObj(6))
        checkObjectList.Add(targetObj(3))
        checkObjectList.Add(targetObj(0))
        ' sokanCheck30 and sokanCheck31 get the same three fields (6, 3, 0). They differ in the
        ' value of field 3 they react to ("1" or "2") and in the codes field 0 may then hold.
        errObjectList = SokanCheck30(errObjectList, checkObjectList)

        '---------------------------------------------------------------------------------------------------------------------------

        checkObjectList.Clear()
        checkObjectList.Add(targetObj(6))
        checkObjectList.Add(targetObj(3))
        checkObjectList.Add(targetObj(0))
        errObjectList = SokanCheck31(errObjectList, checkObjectList)

        ' Returns the caller's list with the newer sequence's entries appended in call order.
        Return errObjectList

    End Function

#Region "The method to each judgement"

#Region "相関チェック"

    '21-001 文法・必須チェック（添付種類（５）） チェック通過時：True エラー時：False
    '添付種類（確認項目「１」、「２」、「４」））
    '施術年月 「YYYYMM」 必須チェック エラーの場合　MWMA0203E 通過の場合MWMA0201E
    Public Function sokanCheck01_02_03(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Item 0 is the value whose length is parsed and item 1 the flag compared against the
        ' resulting prefix.
        Dim checkObject As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshuYys As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        ' At first only item 0's id is listed, so an MWMA0203E entry names just that field. Item
        ' 1's id is added only after the length test passes.
        errTargetNames.Add(checkObject.CheckId)

        Try

            '施術年月日チェック
            If Common.isEmpty(checkObject.CheckValue) = False Then
                'チェック対象値を分解
                Dim Part1 As String = ""
                ' The length picks the prefix looked up in HOKEN_NO_HOBETU. With 8 characters the
                ' first two are used, e.g. "12345678" gives "12"; 6 characters map to "00" and 4
                ' to "01". Any other length is rejected, and an empty value skips the whole check.
                If checkObject.CheckValue.Length = 8 Then
                    Part1 = checkObject.CheckValue.Substring(0, 2)
                ElseIf checkObject.CheckValue.Length = 6 Then
                    Part1 = "00"
                ElseIf checkObject.CheckValue.Length = 4 Then
                    Part1 = "01"
                Else
                    '施術年月日チェックエラーの場合
                    errObjectList.Add(commErrObj.setErrorObjects("MWMA0203E", checkObject, errmsgHenkan, errTargetNames))
                   ' Returning here skips the flag comparison, so a bad length yields only
                   ' MWMA0203E.
                   Return errObjectList
                End If
                errTargetNames.Add(checkObjectSesshuYys.CheckId)
                ' A prefix found in HOKEN_NO_HOBETU must not carry flag "1", and a prefix not
                ' found must not carry flag "2". Any other flag value passes in both cases.
                If HOKEN_NO_HOBETU.IndexOf(Part1) >= 0 Then
                    If checkObjectSesshuYys.CheckValue = "1" Then
                        '施術年月日チェックエラーの場合
                        errObjectList.Add(commErrObj.setErrorObjects("MWMA0201E", checkObject, errmsgHenkan, errTargetNames))
                    End If
                Else
                    If checkObjectSesshuYys.CheckValue = "2" Then
                        '施術年月日チェックエラーの場合
                        errObjectList.Add(commErrObj.setErrorObjects("MWMA0201E", checkObject, errmsgHenkan, errTargetNames))
                    End If
                End If
            End If

        Catch ex As Exception

            ' Any exception inside the Try is reported as MWMA0201E, with whichever ids were
            ' listed at that point.
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0201E", checkObject, errmsgHenkan, errTargetNames))

        End Try

        Return errObjectList
    End Function

    '21-002 文法・必須チェック（添付種類（５）） チェック通過時：True エラー時：False
    '添付種類 必須チェック エラーの場合：MWMA0204E
    Public Function sokanCheck04(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Val reads an empty or non-numeric value as 0, so it is reported as MWMA0204E too.
        Dim checkObject As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        ' Only item 0's id is listed, so the entry points solely at that field.
        errTargetNames.Add(checkObject.CheckId)

        If Val(checkObject.CheckValue) = 0 Then
            'エラーメッセージ挿入用配列（項目数分作成)
            Dim errmsgHenkan() As String = {}
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0204E", checkObject, errmsgHenkan, errTargetNames))
        End If

        Return errObjectList
    End Function

    '21-003 文法・必須チェック（添付種類（５）） チェック通過時：True エラー時：False
    '添付種類(項目「５」の時)、交付年月日、 患者負担額(確認項目「１」) 初検年月日 必須チェック
    'エラーの場合：MWMA0205E
    Public Function sokanCheck05(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Items by position: 0 is the flag that must be "1", 1 the flag that must be "2", 2 the
        ' value that must be present, and 3 the flag whose "1" exempts the record.
        Dim checkObjectTempufukaiFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshuYys As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectKoufuYyyy As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        Dim checkObjectJekikoufuFlg As FormatCheckMod.err_check_object = checkObjectList.Item(3)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectTempufukaiFlg.CheckId)
        errTargetNames.Add(checkObjectSesshuYys.CheckId)
        errTargetNames.Add(checkObjectKoufuYyyy.CheckId)
        errTargetNames.Add(checkObjectJekikoufuFlg.CheckId)

        ' All four conditions must hold for MWMA0205E. For example, values "1", "2", empty and "0"
        ' fail, while the same with item 3 = "1" pass. The entry lists all four ids.
        Try

            'エラー判定
            If checkObjectTempufukaiFlg.CheckValue = "1" _
                    And checkObjectSesshuYys.CheckValue = "2" _
                    And Common.isEmpty(checkObjectKoufuYyyy.CheckValue) _
                    And checkObjectJekikoufuFlg.CheckValue <> "1" Then
                '交付年月日チェックエラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0205E", checkObjectTempufukaiFlg, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            '交付年月日チェックエラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0205E", checkObjectTempufukaiFlg, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-004 文法・必須チェック（患者情報文法チェック-） チェック通過時：True エラー時：False
    '精神科継続療養　添付種類（確認項目「５」の時）、続紙等（確認項目「１」）エラーの場合　MWMA0206E
    Public Function sokanCheck06(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' MWMA0206E is raised only when both items equal "1"; any other pairing, including empty
        ' values, passes.
        Dim checkObjectJekikoufuFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectKoufuTenkaiFlg As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectJekikoufuFlg.CheckId)
        errTargetNames.Add(checkObjectKoufuTenkaiFlg.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            '精神科継続
            If checkObjectJekikoufuFlg.CheckValue = "1" _
                    And checkObjectKoufuTenkaiFlg.CheckValue = "1" Then
                '精神科継続療養チェックエラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0206E", checkObjectJekikoufuFlg, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            '精神科継続療養チェックエラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0206E", checkObjectJekikoufuFlg, errmsgHenkan, errTargetNames))
        End Try

        Return errObjectList
    End Function

    '21-005 文法・必須チェック（患者情報文法チェック-） チェック通過時：True エラー時：False
    Public Function sokanCheck07(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Item 0 must be "2" and item 1 "1" for MWMA0207E; every other combination passes.
        Dim checkObjectKoufuTenkaiFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectCorsetFlg As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectKoufuTenkaiFlg.CheckId)
        errTargetNames.Add(checkObjectCorsetFlg.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            'コルセット
            If checkObjectKoufuTenkaiFlg.CheckValue = "2" _
                    And checkObjectCorsetFlg.CheckValue = "1" Then
                'コルセットチェックエラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0207E", checkObjectKoufuTenkaiFlg, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'コルセットチェックエラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0207E", checkObjectKoufuTenkaiFlg, errmsgHenkan, errTargetNames))
        End Try

        Return errObjectList
    End Function

    '21-005 文法・必須チェック（患者情報文法チェック-） チェック通過時：True エラー時：False
    Public Function sokanCheck07_1(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectKoufuTenkaiFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectCorsetFlg As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectKoufuTenkaiFlg.CheckId)
        errTargetNames.Add(checkObjectCorsetFlg.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        ' Same test as sokanCheck07, except that item 1 may be "1" or "4", and the code is
        ' MWMA0234E.
        Try
            'コルセット
            If checkObjectKoufuTenkaiFlg.CheckValue = "2" _
                    And (checkObjectCorsetFlg.CheckValue = "1" Or checkObjectCorsetFlg.CheckValue = "4") Then
                'コルセットチェックエラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0234E", checkObjectKoufuTenkaiFlg, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'コルセットチェックエラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0234E", checkObjectKoufuTenkaiFlg, errmsgHenkan, errTargetNames))
        End Try

        Return errObjectList
    End Function

    '21-006 文法・必須チェック（初検年月日文法チェック-） チェック通過時：True エラー時：False
    '初検年月日（和暦のYY）、施術月 文字数文法
    'エラーの場合MWMA0208E

    Public Function sokanCheck08(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Only the combined length of the two values is tested, not their content.
        Dim checkObjectSokanYy As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshuMm As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSokanYy.CheckId)
        errTargetNames.Add(checkObjectSesshuMm.CheckId)

        Try

            ' Len returns 0 for Nothing, so a missing value counts as zero length. For example,
            ' lengths 12 and 8 give 20 and fail, while 10 and 9 give 19 and pass.
            Dim kensu As Long = Len(checkObjectSokanYy.CheckValue) + Len(checkObjectSesshuMm.CheckValue)

            If kensu >= 20 Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0208E", checkObjectSokanYy, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0208E", checkObjectSokanYy, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-007 文法・必須チェック（初検年月日文法チェック-） チェック通過時：True エラー時：False
    '初検年月日 範囲文法
    'エラーの場合MWMA0209E
    Public Function sokanCheck09(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSokanYyyy As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSokanYyyy.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' The value must parse as an Integer and be at least 20091001, so it is read as a
            ' YYYYMMDD number. Empty or non-numeric text makes CInt throw, which the Catch also
            ' reports as MWMA0209E.
            If CInt(checkObjectSokanYyyy.CheckValue) < 20091001 Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0209E", checkObjectSokanYyyy, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0209E", checkObjectSokanYyyy, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-008 文法・必須チェック（初検日文法チェック-） チェック通過時：True エラー時：False
    '初検日（確認項目「３」の時） 施術年月日 範囲文法
    'エラーの場合MWMA0210E

    Public Function sokanCheck10(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Item 1 is a full day value and item 2 a year-month. Item 2's id is not added to the
        ' target list, so the entry names only items 0 and 1.
        Dim checkObjectSokanoptFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSokanDd As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectSesshuYyyy As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSokanoptFlg.CheckId)
        errTargetNames.Add(checkObjectSokanDd.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Appending "25" turns e.g. "202304" into 20230425, so with item 0 = "3" a day of
            ' 20230426 fails. And does not short-circuit, so both CInt calls run even when item 0
            ' is not "3". Non-numeric values then reach the Catch and add MWMA0210E whatever the
            ' flag is.
            If checkObjectSokanoptFlg.CheckValue = "3" And _
            CInt(checkObjectSokanDd.CheckValue) > CInt(checkObjectSesshuYyyy.CheckValue & "25") Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0210E", checkObjectSokanoptFlg, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0210E", checkObjectSokanoptFlg, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-008 文法・必須チェック（初検日文法チェック-） チェック通過時：True エラー時：False
    '初検日（確認項目「3」、「4」の時） 施術年月日 範囲文法
    'エラーの場合MWMA0231E

    Public Function sokanCheck10_1(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSokanoptFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSokanDd As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectSesshuYyyy As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSokanoptFlg.CheckId)
        errTargetNames.Add(checkObjectSokanDd.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Like sokanCheck10 with item 0 allowed to be "3" or "4", reported as MWMA0231E. Both
            ' CInt calls are evaluated here as well.
            If (checkObjectSokanoptFlg.CheckValue = "3" Or checkObjectSokanoptFlg.CheckValue = "4") And _
            CInt(checkObjectSokanDd.CheckValue) > CInt(checkObjectSesshuYyyy.CheckValue & "25") Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0231E", checkObjectSokanoptFlg, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0231E", checkObjectSokanoptFlg, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-009 文法・必須チェック（初検区分文法チェック-） チェック通過時：True エラー時：False
    '初検区分（確認項目「２」、「１」の時） 初検年月日 範囲文法
    'エラーの場合MWMA0211E

    Public Function sokanCheck11(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Items: 0 the code, 1 the flag, 2 the full day value, 3 the year-month. Only the first
        ' three ids are listed in the entry.
        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSokanoptFlg As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectSokanDd As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        Dim checkObjectSesshuYyyy As FormatCheckMod.err_check_object = checkObjectList.Item(3)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectSokanoptFlg.CheckId)
        errTargetNames.Add(checkObjectSokanDd.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Appending "10" caps the day at the 10th of item 3's month. With item 3 = "202304"
            ' the bound is 20230410, so item 2 = 20230411 fails when item 0 is "2" and item 1 is
            ' "1". Non-numeric values throw and are reported through the Catch.
            If checkObjectSesshuKbn.CheckValue = "2" And _
            checkObjectSokanoptFlg.CheckValue = "1" And _
            CInt(checkObjectSokanDd.CheckValue) > CInt(checkObjectSesshuYyyy.CheckValue & "10") Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0211E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0211E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-009 文法・必須チェック（初検区分文法チェック-） チェック通過時：True エラー時：False
    '初検区分（確認項目「２」、「１」の時） 初検年月日 範囲文法
    'エラーの場合MWMA0232E

    Public Function sokanCheck11_1(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSokanoptFlg As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectSokanDd As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        Dim checkObjectSesshuYyyy As FormatCheckMod.err_check_object = checkObjectList.Item(3)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectSokanoptFlg.CheckId)
        errTargetNames.Add(checkObjectSokanDd.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Widens sokanCheck11 to item 0 = "1" or "2" and reports MWMA0232E.
            If (checkObjectSesshuKbn.CheckValue = "1" Or checkObjectSesshuKbn.CheckValue = "2") And _
            checkObjectSokanoptFlg.CheckValue = "1" And _
            CInt(checkObjectSokanDd.CheckValue) > CInt(checkObjectSesshuYyyy.CheckValue & "10") Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0232E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0232E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-010 文法・必須チェック（初検区分文法チェック-） チェック通過時：True エラー時：False
    '初検区分（確認項目「２」の時） 施術年月 範囲文法

    'エラーの場合MWMA0212E
    Public Function sokanCheck12(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Item 1 holds a value of at least six characters whose leading year-month is compared
        ' with item 2.
        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshuYys As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectSesshuYyyyMm As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectSesshuYys.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' The first six characters of item 1 must be earlier than item 2. For example,
            ' "20230415" gives 202304, which equals "202304" and so fails. A value shorter than
            ' six characters makes Substring throw, which is reported as MWMA0212E through the
            ' Catch even when item 0 is not "2".
            If checkObjectSesshuKbn.CheckValue = "2" And _
            CInt(checkObjectSesshuYys.CheckValue.Substring(0, 6)) >= CInt(checkObjectSesshuYyyyMm.CheckValue) Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0212E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0212E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-011 文法・必須チェック（施術年月文法チェック-） チェック通過時：True エラー時：False
    '施術区分（確認項目「３」の時）、施術年月が２個目ではない場合
    '施術年月 初回年月 存在文法

    'エラーの場合MWMA0213E
    Public Function sokanCheck13(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSokanoptFlg As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectSokanoptFlg.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' A pure code test: item 0 = "3" together with item 1 = "2" is rejected.
            If checkObjectSesshuKbn.CheckValue = "3" And _
            checkObjectSokanoptFlg.CheckValue = "2" Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0213E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0213E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-011 文法・必須チェック（施術年月文法チェック-） チェック通過時：True エラー時：False
    '施術区分（確認項目「３」、「４」の時）、施術年月が２個目ではない場合
    '施術年月 初回年月 存在文法

    'エラーの場合MWMA0233E
    Public Function sokanCheck13_1(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSokanoptFlg As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectSokanoptFlg.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Widens sokanCheck13 to item 0 = "3" or "4" and reports MWMA0233E.
            If (checkObjectSesshuKbn.CheckValue = "3" Or checkObjectSesshuKbn.CheckValue = "4") And _
            checkObjectSokanoptFlg.CheckValue = "2" Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0233E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0233E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-012 文法・必須チェック（施術日数毎実日数文法チェック-） チェック通過時：True エラー時：False
    '施術日数毎実日数（施術日数）、２以上
    'エラーの場合MWMA0214E
    Public Function sokanCheck14(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshumaeNissu As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectSesshumaeNissu.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Val reads empty or non-numeric text as 0, so with item 0 = "3" a blank day count
            ' fails; "2" and above pass.
            If checkObjectSesshuKbn.CheckValue = "3" And _
            Val(checkObjectSesshumaeNissu.CheckValue) < 2 Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0214E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0214E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-013 文法・必須チェック（施術日数毎実日数文法チェック-） チェック通過時：True エラー時：False
    '施術日数毎実日数（合計日数）、２以上
    'エラーの場合MWMA0215E
    Public Function sokanCheck15(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectgoukeiNissu As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectgoukeiNissu.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Same rule as sokanCheck14 applied to the total in item 1, reported as MWMA0215E; Val
            ' turns a blank total into 0, which fails.
            If checkObjectSesshuKbn.CheckValue = "3" And _
            Val(checkObjectgoukeiNissu.CheckValue) < 2 Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0215E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0215E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-014 文法・必須チェック（施術月日文法チェック-） チェック通過時：True エラー時：False
    '施術月日（確認項目「１」の時）、在宅支給週間より小さい場合
    'エラーの場合MWMA0216E
    Public Function sokanCheck16(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object), _
                        ByVal intZaitaiweek As Integer) _
         As List(Of CommErr.err_object)

        ' Zaitaiweek becomes the single message argument, converted to text.
        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshuTsukihi As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {intZaitaiweek}

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectSesshuTsukihi.CheckId)

        ' With item 0 = "1", item 1 must reach Zaitaiweek; e.g. with Zaitaiweek 4 a value of "3"
        ' fails and "4" passes. When no ExtPrm range matched, Zaitaiweek is 0 and only negative
        ' values fail.
        Try
            '施術区分処理
            If checkObjectSesshuKbn.CheckValue = "1" And _
            Val(checkObjectSesshuTsukihi.CheckValue) < intZaitaiweek Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0216E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))

            End If
        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0216E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try

        Return errObjectList
    End Function

    '21-015 文法・必須チェック （通勤患者文法チェック） チェック通過時：True エラー時：False
    '　「通勤患者」 施術区分（確認項目「２」の時）、通勤患者必須 必須チェック
    'エラーの場合MWMA0217E
    Public Function sokanCheck17(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectTsuukinnissuu As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectTsuukinnissuu.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Common.isEmpty decides whether item 1 is blank; whatever it counts as empty fails
            ' when item 0 is "2".
            If checkObjectSesshuKbn.CheckValue = "2" And _
                    Common.isEmpty(checkObjectTsuukinnissuu.CheckValue) Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0217E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If
        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0217E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try

        Return errObjectList
    End Function

    '21-016 文法・必須チェック（通勤患者文法チェック-） チェック通過時：True エラー時：False
    '施術区分（確認項目「１」の時）、算定できなかった理由 存在チェック
    'エラーの場合MWMA0218E
    Public Function sokanCheck18(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSesshuKbn As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectRiyuuNaishou As FormatCheckMod.err_check_object = checkObjectList.Item(1)

        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSesshuKbn.CheckId)
        errTargetNames.Add(checkObjectRiyuuNaishou.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Common.isEmpty is given the object itself here, not its value. When it reports
            ' empty, CheckValue is set to "0", which the next test treats as filled.
            If Common.isEmpty(checkObjectRiyuuNaishou) Then
                checkObjectRiyuuNaishou.CheckValue = "0"
            End If
            ' With item 0 = "1", a reason value that Common.isEmpty counts as empty is rejected.
            If checkObjectSesshuKbn.CheckValue = "1" And _
                    Common.isEmpty(checkObjectRiyuuNaishou.CheckValue) Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0218E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
            End If
        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0218E", checkObjectSesshuKbn, errmsgHenkan, errTargetNames))
        End Try

        Return errObjectList
    End Function

    '21-019 文法・必須チェック（施術年月文法チェック-） チェック通過時：True エラー時：False
    '初検年月日（初検料）、施術月（初検料）
    'エラーの場合MWMA0219E
    Public Function sokanCheck19(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        Dim checkObjectSejinkan As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshuMm As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSejinkan.CheckId)
        errTargetNames.Add(checkObjectSesshuMm.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Same object-level emptiness test as sokanCheck18: an empty object gets CheckValue
            ' "0", so Val then reads it as 0.
            If Common.isEmpty(checkObjectSejinkan) Then
                checkObjectSejinkan.CheckValue = "0"
            End If

            ' Both values go through Val, so "3" against "5" fails while "05" against "5" passes;
            ' non-numeric text counts as 0.
            If Val(checkObjectSejinkan.CheckValue) < Val(checkObjectSesshuMm.CheckValue) Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0219E", checkObjectSejinkan, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0219E", checkObjectSejinkan, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-021 文法・必須チェック（初検料文法チェック-） チェック通過時：True エラー時：False
    '初検料（確認項目「１」の時） 在宅支給週間による上限額チェック（数量チェック）
    '※初検料が請求されている場合、施術年月日と初検料項目の「開始日」を比較する
    'エラーの場合MWMA0220E、MWMA0221E
    Public Function sokanCheck20_21(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object), _
                        ByVal intKakekin As Integer, _
                        ByVal intIchijikin As Integer, _
                        ByVal intZaitaiweek As Integer) _
         As List(Of CommErr.err_object)

        ' Items: 0 the flag that must read as 1, 1 the day value compared with Zaitaiweek, 2 the
        ' claimed amount.
        Dim checkObjectSinsaIraiFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSesshuTsukihi As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectSejinkan As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSinsaIraiFlg.CheckId)
        errTargetNames.Add(checkObjectSesshuTsukihi.CheckId)
        errTargetNames.Add(checkObjectSejinkan.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {intZaitaiweek, intIchijikin + intKakekin}
        ' Two argument sets are built: the first carries the combined limit for MWMA0220E, the
        ' second only Ichijikin for MWMA0221E, and both also carry Zaitaiweek.
        Dim errmsgHenkan2() As String = {intZaitaiweek, intIchijikin}

        ' Any exception in the Try is reported as MWMA0220E with the combined-limit arguments,
        ' whichever branch was running.
        Try
            '初検料フラグ＝「1」の場合
            If Val(checkObjectSinsaIraiFlg.CheckValue) = 1 Then
                '施術年月日≧在宅週間の場合
                If Val(checkObjectSesshuTsukihi.CheckValue) >= intZaitaiweek Then
                    ' E.g. with Zaitaiweek 4, Kakekin 500 and Ichijikin 1000, a day value of 4 or
                    ' more allows up to 1500, so 1600 fails with MWMA0220E.
                    If Val(checkObjectSejinkan.CheckValue) > intKakekin + intIchijikin Then
                        'エラーの場合
                        errObjectList.Add(commErrObj.setErrorObjects("MWMA0220E", checkObjectSinsaIraiFlg, errmsgHenkan, errTargetNames))
                    End If
                Else
                    ' Below Zaitaiweek only Ichijikin is allowed; with the same figures a day
                    ' value of 3 allows 1000, so 1100 fails with MWMA0221E.
                    If Val(checkObjectSejinkan.CheckValue) > intIchijikin Then
                        'エラーの場合
                        errObjectList.Add(commErrObj.setErrorObjects("MWMA0221E", checkObjectSinsaIraiFlg, errmsgHenkan2, errTargetNames))
                    End If
                End If
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0220E", checkObjectSinsaIraiFlg, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-022 文法・必須チェック（初検料文法チェック-） チェック通過時：True エラー時：False
    '初検料（確認項目「１」の時）、初検料区分が２（２回目）の時、数量が一時支給額を超える場合はエラー
    'エラーの場合MWMA0222E 
    Public Function sokanCheck22(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object), _
                        ByVal intIchijikin As Integer) _
         As List(Of CommErr.err_object)

        ' Items: 0 the flag read with Val, 1 the code that must be exactly "2", 2 the quantity
        ' limited by Ichijikin.
        Dim checkObjectSinsaIraiFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectShodoKubun As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectKakekinsuuryou As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSinsaIraiFlg.CheckId)
        errTargetNames.Add(checkObjectShodoKubun.CheckId)
        errTargetNames.Add(checkObjectKakekinsuuryou.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {intIchijikin}

        Try
            ' All three must hold: item 0 numerically 1, item 1 exactly "2", and item 2 above
            ' Ichijikin. For example, Ichijikin 1000 and quantity 1200 fail; with Ichijikin 0 any
            ' positive quantity fails.
            If Val(checkObjectSinsaIraiFlg.CheckValue) = 1 And _
            checkObjectShodoKubun.CheckValue = "2" And _
            Val(checkObjectKakekinsuuryou.CheckValue) > intIchijikin Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0222E", checkObjectSinsaIraiFlg, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0222E", checkObjectSinsaIraiFlg, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-023 文法・必須チェック（初検料文法チェック-） チェック通過時：True エラー時：False
    '初検料（確認項目「１」）、、※初検料が請求されている場合、施術年月日と初検料項目の「開始日」を比較する
    'エラーの場合MWMA0223E 


    '21-024 文法・必須チェック（初検料文法チェック-） チェック通過時：True エラー時：False
    '上記以外の場合、初検料単価が施術回数*一時支給額より少ない場合
    'エラーの場合MWMA0224E 
    Public Function sokanCheck23_24(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object), _
                        ByVal intKakekin As Integer, _
                        ByVal intIchijikin As Integer) _
         As List(Of CommErr.err_object)

        ' Items: 0 the flag, 1 the amount tested against Kakekin times the count, 2 the count, 3
        ' the quantity, 4 the claimed amount.
        Dim checkObjectSinsaIraiFlg As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectKakekinnasi As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectKakekinsuu As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        Dim checkObjectKakekinsuuryou As FormatCheckMod.err_check_object = checkObjectList.Item(3)
        Dim checkObjectSejinkan As FormatCheckMod.err_check_object = checkObjectList.Item(4)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSinsaIraiFlg.CheckId)
        errTargetNames.Add(checkObjectKakekinnasi.CheckId)
        errTargetNames.Add(checkObjectKakekinsuu.CheckId)
        errTargetNames.Add(checkObjectKakekinsuuryou.CheckId)
        errTargetNames.Add(checkObjectSejinkan.CheckId)

        ' Blank values in items 1 and 3 are rewritten to "0" on the field objects before the
        ' comparisons, so the conversions below see digits. The count in item 2 gets no such
        ' default.
        If Common.isEmpty(checkObjectKakekinnasi.CheckValue) Then
            checkObjectKakekinnasi.CheckValue = "0"
        End If

        If Common.isEmpty(checkObjectKakekinsuuryou.CheckValue) Then
            checkObjectKakekinsuuryou.CheckValue = "0"
        End If
        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {intIchijikin + intKakekin}
        ' The first argument set carries the combined per-unit limit for MWMA0223E, the second
        ' only Ichijikin for MWMA0224E.
        Dim errmsgHenkan2() As String = {intIchijikin}
        ' These tests compare text with numbers, so the text is converted to a number, and
        ' non-numeric text throws. Because there is no Try, such an exception leaves this
        ' function. The count is used without Val in the inner products, so item 2 must hold
        ' numeric text.
        If checkObjectSinsaIraiFlg.CheckValue = 1 And _
        checkObjectKakekinnasi.CheckValue >= intKakekin * Val(checkObjectKakekinsuu.CheckValue) Then
            ' E.g. Kakekin 500, Ichijikin 1000 and count 2: a quantity of 3000 reaches
            ' (500+1000)×2 = 3000, so an amount of 2500 fails with MWMA0223E while 3000 passes. If
            ' the quantity is below 3000 nothing is reported, and the ElseIf is not tried.
            If checkObjectKakekinsuuryou.CheckValue >= (intKakekin + intIchijikin) * (checkObjectKakekinsuu.CheckValue) Then
                If Val(checkObjectSejinkan.CheckValue) < (intKakekin + intIchijikin) * (checkObjectKakekinsuu.CheckValue) Then
                    'エラーの場合
                    errObjectList.Add(commErrObj.setErrorObjects("MWMA0223E", checkObjectSinsaIraiFlg, errmsgHenkan, errTargetNames))
                End If
            End If
        ElseIf checkObjectKakekinsuuryou.CheckValue >= intIchijikin * Val(checkObjectKakekinsuu.CheckValue) Then
            ' Reached when item 0 is not 1 or item 1 is below Kakekin times the count. With
            ' Ichijikin 1000 and count 2, a quantity of 2000 or more requires an amount of at
            ' least 2000; otherwise MWMA0224E is raised.
            If Val(checkObjectSejinkan.CheckValue) < intIchijikin * (checkObjectKakekinsuu.CheckValue) Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0224E", checkObjectSinsaIraiFlg, errmsgHenkan2, errTargetNames))
            End If
        End If
        Return errObjectList
    End Function

    '21-027 文法・必須チェック（初検料文法チェック-） チェック通過時：True エラー時：False
    '施術毎の加算額計算
    'エラーの場合MWMA0225E
    Public Function sokanCheck25(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object), _
                        ByVal intIchijikin As Integer) _
         As List(Of CommErr.err_object)

        ' Items: 0 the count, 1 the code that must be "2", 2 the quantity limited by Ichijikin
        ' times the count.
        Dim checkObjectKakekinsuu As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectKakekinniyoru As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectKakekinsuuryou As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectKakekinsuu.CheckId)
        errTargetNames.Add(checkObjectKakekinniyoru.CheckId)
        errTargetNames.Add(checkObjectKakekinsuuryou.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {intIchijikin}

        Try
            Dim intSejinkanSoryou1 As Long
            ' The allowed total is Ichijikin times the count, e.g. 1000 × 3 = 3000. With count 3
            ' and item 1 = "2", a quantity of 3500 fails, while a count below 2 is never checked.
            intSejinkanSoryou1 = CLng(intIchijikin * Val(checkObjectKakekinsuu.CheckValue))
            '条件チェック
            If Val(checkObjectKakekinsuu.CheckValue) >= 2 And _
            checkObjectKakekinniyoru.CheckValue = "2" And _
            Val(checkObjectKakekinsuuryou.CheckValue) > intSejinkanSoryou1 Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0225E", checkObjectKakekinsuu, errmsgHenkan, errTargetNames))
            End If

        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0225E", checkObjectKakekinsuu, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-028 文法・必須チェック（初検料文法チェック-） チェック通過時：True エラー時：False
    '施術毎の加算額計算
    'エラーの場合MWMA0226E
    Public Function sokanCheck26(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object), _
                        ByVal intKakekin As Integer, _
                        ByVal intIchijikin As Integer) _
         As List(Of CommErr.err_object)

        ' Same item layout as sokanCheck25, with item 1 tested for "1".
        Dim checkObjectKakekinsuu As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectKakekinniyoru As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectKakekinsuuryou As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectKakekinsuu.CheckId)
        errTargetNames.Add(checkObjectKakekinniyoru.CheckId)
        errTargetNames.Add(checkObjectKakekinsuuryou.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {intIchijikin + intKakekin}

        Try
            Dim intSejinkanSoryou2 As Long
            ' Per unit the limit is Kakekin + Ichijikin: e.g. (500+1000) × 2 = 3000, so with count
            ' 2 and item 1 = "1" a quantity of 3100 fails with MWMA0226E.
            intSejinkanSoryou2 = CLng((intKakekin + intIchijikin) * Val(checkObjectKakekinsuu.CheckValue))
            '条件チェック
            If Val(checkObjectKakekinsuu.CheckValue) >= 2 And _
            checkObjectKakekinniyoru.CheckValue = "1" And _
            Val(checkObjectKakekinsuuryou.CheckValue) > intSejinkanSoryou2 Then
                'エラーの場合
                errObjectList.Add(commErrObj.setErrorObjects("MWMA0226E", checkObjectKakekinsuu, errmsgHenkan, errTargetNames))
            End If
        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0226E", checkObjectKakekinsuu, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-031 初検料  往療料 チェック通過時：True エラー時：False
    'エラーの場合MWMA0227E、MWMA0228E、MWMA0229E
    '初検料が初検加算額・初検加算(送迎)額と数量に合わない場合
    Public Function sokanCheck27_28_29(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object), _
                        ByVal intKakekin As Integer, _
                        ByVal intKakekinSoryo As Integer) _
         As List(Of CommErr.err_object)

        Dim intSejinkan As Integer
        Dim intSoryou As Integer

        Dim checkObjectSejinkan As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkobjectKakekinsooryou As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectFutanryo As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        ' Item 2 is converted before the Try, so empty or non-numeric text throws straight to the
        ' caller. Its id joins the target list only when MWMA0228E or MWMA0229E is raised.
        intSoryou = CInt(checkObjectFutanryo.CheckValue)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectSejinkan.CheckId)
        errTargetNames.Add(checkobjectKakekinsooryou.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try

            ' A blank amount counts as 0, which then fails with MWMA0227E when item 1 is "1" or
            ' "3".
            If Common.isEmpty(checkObjectSejinkan.CheckValue) Then
                intSejinkan = 0
            Else
                intSejinkan = CInt(checkObjectSejinkan.CheckValue)
            End If

            ' Only codes "1" and "3" in item 1 are checked; any other value passes without an
            ' entry.
            If checkobjectKakekinsooryou.CheckValue = "1" Or checkobjectKakekinsooryou.CheckValue = "3" Then

                If intSejinkan = 0 Then
                    errObjectList.Add(commErrObj.setErrorObjects("MWMA0227E", checkObjectSejinkan, errmsgHenkan, errTargetNames))
                Else
                    If checkobjectKakekinsooryou.CheckValue = "1" Then
                        ' Code "1" needs an exact product. With Kakekin 500, KakekinSoryo 700 and
                        ' count 3, only 1500 or 2100 pass, and 1600 fails with MWMA0228E.
                        If intSejinkan = intKakekin * intSoryou Or _
                        intSejinkan = intKakekinSoryo * intSoryou Then
                            ' GoTo NoError jumps to the label at the end of the Try block, so
                            ' nothing is added.
                            GoTo NoError
                        Else
                            ' The message gets both rates as arguments, in place of the empty
                            ' array declared above.
                            errmsgHenkan = {intKakekin, intKakekinSoryo}
                            errTargetNames.Add(checkObjectFutanryo.CheckId)
                            errObjectList.Add(commErrObj.setErrorObjects("MWMA0228E", checkObjectSejinkan, errmsgHenkan, errTargetNames))
                        End If
                    ElseIf checkobjectKakekinsooryou.CheckValue = "3" Then
                        ' And binds tighter than Or, so this reads as (amount ≤ Kakekin × (count −
                        ' 1) and a multiple of Kakekin) or the same test with KakekinSoryo. For
                        ' example, with Kakekin 500 and count 3, 1000 passes, while 1250 and 1500
                        ' fail unless the KakekinSoryo side holds. Every operand is evaluated, so
                        ' a zero rate makes Mod throw.
                        If intSejinkan <= intKakekin * (intSoryou - 1) And _
                        intSejinkan Mod intKakekin = 0 Or _
                        intSejinkan <= intKakekinSoryo * (intSoryou - 1) And _
                        intSejinkan Mod intKakekinSoryo = 0 Then
                            GoTo NoError
                        Else
                            ' The argument array lists each rate twice, matching the four
                            ' arguments this message takes.
                            errmsgHenkan = {intKakekin, intKakekinSoryo, intKakekin, intKakekinSoryo}
                            errTargetNames.Add(checkObjectFutanryo.CheckId)
                            errObjectList.Add(commErrObj.setErrorObjects("MWMA0229E", checkObjectSejinkan, errmsgHenkan, errTargetNames))
                        End If

                    End If

                End If

            End If
' Label targeted by both GoTo jumps. The Catch rethrows, so any exception here propagates instead
' of becoming an entry.
NoError:
        Catch ex As Exception
            Throw
        End Try
        Return errObjectList
    End Function

    '21-030 その他 チェック通過時：True エラー時：False
    '1項目目が「1」、2項目目が「1」の場合、3項目目が「1」「4」以外ならエラー
    'エラーの場合MWMA0230E
    Public Function sokanCheck30(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Items: 0 and 1 select the case, and 2 holds the code that must then be "1" or "4".
        Dim checkObjectAnnma As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSeitai As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectFunekiwari As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectAnnma.CheckId)
        errTargetNames.Add(checkObjectSeitai.CheckId)
        errTargetNames.Add(checkObjectFunekiwari.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Fires only when items 0 and 1 are both "1". Item 2 must then be "1" or "4", and the
            ' empty Then branch is the passing case.
            If checkObjectAnnma.CheckValue = "1" And _
            checkObjectSeitai.CheckValue = "1" Then
                If checkObjectFunekiwari.CheckValue = "1" Or checkObjectFunekiwari.CheckValue = "4" Then
                Else
                    'エラーの場合
                    errObjectList.Add(commErrObj.setErrorObjects("MWMA0230E", checkObjectAnnma, errmsgHenkan, errTargetNames))
                End If
            End If
        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0230E", checkObjectAnnma, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

    '21-030 その他 チェック通過時：True エラー時：False
    '1項目目が「1」、2項目目が「2」の場合、3項目目が「1」以外ならエラー
    'エラーの場合MWMA0235E
    Public Function sokanCheck31(ByVal errObjectList As List(Of CommErr.err_object), _
                        ByVal checkObjectList As List(Of FormatCheckMod.err_check_object)) _
         As List(Of CommErr.err_object)

        ' Same three-field layout as sokanCheck30.
        Dim checkObjectAnnma As FormatCheckMod.err_check_object = checkObjectList.Item(0)
        Dim checkObjectSeitai As FormatCheckMod.err_check_object = checkObjectList.Item(1)
        Dim checkObjectFunekiwari As FormatCheckMod.err_check_object = checkObjectList.Item(2)
        'エラー対象カラム名リスト（項目数分作成)
        Dim errTargetNames As New List(Of String)
        errTargetNames.Add(checkObjectAnnma.CheckId)
        errTargetNames.Add(checkObjectSeitai.CheckId)
        errTargetNames.Add(checkObjectFunekiwari.CheckId)

        'エラーメッセージ挿入用配列（項目数分作成)
        Dim errmsgHenkan() As String = {}

        Try
            ' Same pattern for item 1 = "2", where only "1" in item 2 passes and the entry code is
            ' MWMA0235E.
            If checkObjectAnnma.CheckValue = "1" And _
            checkObjectSeitai.CheckValue = "2" Then
                If checkObjectFunekiwari.CheckValue = "1" Then
                Else
                    'エラーの場合
                    errObjectList.Add(commErrObj.setErrorObjects("MWMA0235E", checkObjectAnnma, errmsgHenkan, errTargetNames))
                End If
            End If
        Catch ex As Exception
            'エラーの場合
            errObjectList.Add(commErrObj.setErrorObjects("MWMA0230E", checkObjectAnnma, errmsgHenkan, errTargetNames))
        End Try
        Return errObjectList
    End Function

#End Region

#End Region

End Module
