' Loads one claim record held in drvRezeptData into the edit controls, checks the user's input,
' writes the edits back into that same row, and can append a new record to the claim file as one
' comma-joined line. The combo boxes are filled from code lists before the row is loaded, so that
' the stored codes find matching items. Enable-state rules, driven by the delivery category, the
' insurance-plan combo and institution info in CommWMInfo, switch fee boxes on and off. When the
' row is written back, those Enabled flags decide whether a disabled fee becomes DBNull, 0, or the
' typed value. Validation runs in two stages, and the clerical stage runs only after the format
' stage passes.
Imports Publics.Share.Util
Imports Publics.Share.Util.Common
Imports Publics.Share.Util.CommErr
Imports Publics.Share.WM.Util
Imports Publics.Share.WM.Util.WMCommon
Imports Publics.Share.Util.SeikyuDataCheckConstants

Partial Public Class frmEditData
    Inherits CommonForm


#Region "コンボ項目コントロール作成処理"
    ''' <summary>
    ''' Fills every combo from its code table and sets the default delivery year and month. Later
    ''' assignments of SelectedValue in SetRezeptDataToForm can only pick items that these lists
    ''' already hold.
    ''' </summary>
    Private Sub CreateConboBox()

        Dim methodName As String = "コンボ項目コントロール作成処理"
        Dim logParam As String() = {methodName}
        logs.DebugMsgLog("MWMA0001D", logParam, "")

        Dim codeList As List(Of codeProparties) = New List(Of codeProparties)

        '提出先コード
        setTEISYUTSUSAKIComboBox(Me.cmbTeisyutsusaki, RezeptDataSeikyuNengetu)

        '請求管理者関連
        '加入制度区分
        codeList = getCodeList("CWBA004", "1", "1")
        setComboBoxData(cmbSeidoKbn, codeList, True, "0")

        '本家族区分
        codeList = getCodeList("CWBA005", "1", "1")
        setComboBoxData(cmbFamilyKbn, codeList, True, "0")

        '分娩区分
        codeList = getCodeList("CWBA003", "1", "1")
        setComboBoxData(cmbBunbenKbn, codeList, True, "0")

        '産休取得関連 
        '死産有無
        codeList = getCodeList("CWBA006", "1", "1")
        setComboBoxData(cmbSizanUm, codeList, True, "0")

        '出産数量
        codeList = getCodeList("CWBA007", "1", "1")
        ' Unlike the neighbouring combos, the birth-count combo is filled with False and "1"
        ' instead of True and "0".
        setComboBoxData(cmbShussanVol, codeList, False, "1")

        '産科医療請求関連
        '産科医療制度加入区分
        codeList = getCodeList("CWBA008", "1", "1")
        setComboBoxData(cmbSankaIryoSeido, codeList, True, "0")

        '請求管理者関連
        '生年月日元号
        codeList = getCodeList2("CWBA001", "0", "2")
        ' Both era combos read code table CWBA001, but the birth-date era uses getCodeList2 with
        ' "0" while the delivery era uses getCodeList with "1", so the two lists can differ.
        setComboBoxData(cmbSeinenGengo, codeList, True, "0")
        '出産年月日元号
        codeList = getCodeList("CWBA001", "1", "2")
        setComboBoxData(cmbShusanGengo, codeList, True, "0")

        '出産年月（デフォルト値設定）
        '出産年月（請求年月の１か月前）

        setComboBoxKijyunGengoData(Me.cmbShusanGengo, False)
        ' The default delivery year and month is one month before the claim month, and it is set
        ' only when a claim month is present.
        If (isEmpty(RezeptDataSeikyuNengetu) = False) Then
            ' RezeptDataSeikyuNengetu must be a six-digit year and month, since CInt and the
            ' "0000/00'/01'" mask turn it into a date string. For example, 202401 becomes
            ' "2024/01/01", and AddMonths(-1) gives 2023-12-01, so the year rolls back as well.
            Dim dtmShusanNengetsu As Date = DateTime.Parse(Format(CInt(RezeptDataSeikyuNengetu), "0000/00'/01'")).AddMonths(-1)
            Dim strShussanNengetsu As String = Format(dtmShusanNengetsu, "yyyyMMdd")
            ' The yyyyMMdd string is converted to era code, year and month parts. Besides filling
            ' the text boxes, these parts are kept in dfltShussanNengetsu.
            Dim shussanNengetsu As Common.nengappi_status = GetWareki_CD_YM_Status(strShussanNengetsu)
            txtShusanYear.Text = DispRemoveZeroValue(shussanNengetsu.year)
            txtShusanMonth.Text = DispRemoveZeroValue(shussanNengetsu.month)
            Me.dfltShussanNengetsu.gengo = shussanNengetsu.gengo
            Me.dfltShussanNengetsu.year = shussanNengetsu.year
            Me.dfltShussanNengetsu.month = shussanNengetsu.month
        End If

        logs.DebugMsgLog("MWMA0002D", logParam, "")
    End Sub
#End Region

#Region "請求データ設定処理"
    ''' <summary>
    ''' Copies the current row into the controls. The error display is reset first so that marks
    ''' from an earlier InputCheck do not stay on the newly loaded data.
    ''' </summary>
    Public Sub SetRezeptDataToForm()
        Const methodName As String = "請求データ設定処理"

        Dim logParam As String() = {methodName}
        logs.DebugMsgLog("MWMA0001D", logParam, "")

        objCommErr = New CommErr
        objCommErr.resetErrorMsg(rtbMessage)
        objCommErr.resetError(Me)

        Dim seikyu_ym As String
        Dim dtmWork As Common.nengappi_status

        With Me.drvRezeptData
            ' SEIKYU_YM holds one era-code character, then two year digits, then two month digits.
            ' For a code followed by "0612", Val gives year 6 and month 12, which drops the
            ' leading zero.
            seikyu_ym = .Item("SEIKYU_YM")
            '請求年月
            lblSeikyuGengo.Text = GetJGengo(Mid(seikyu_ym, 1, 1)) '元号
            lblSeikyuNen.Text = Val(Mid(seikyu_ym, 2, 2)) '年月
            lblSeikyuTuki.Text = Val(Mid(seikyu_ym, 4, 2))

            '提出先コード
            cmbTeisyutsusaki.SelectedValue = .Item("TEISYUTSUSAKI_CD")

            '保険者番号(TRIM)
            txtHokenBango.Text = Trim(.Item("HOKENSHA_NO"))

            '分娩区分
            cmbBunbenKbn.SelectedValue = .Item("BUNBEN_KBN")

            '請求管理者関連
            '加入制度区分
            cmbSeidoKbn.SelectedValue = .Item("KANYUSEIDO_KBN")

            '本家族区分
            cmbFamilyKbn.SelectedValue = .Item("HON_KAZOK_KBN")

            '被保険者記号
            txtHiHokensyaKigo.Text = .Item("HIHOKENSYA_KIGO")


            '被保険者番号
            txtHiHokensyaBango.Text = .Item("HIHOKENSYA_BNGO")

            '請求者氏名
            txtNinpuSimei.Text = .Item("NINPU_SIMEI")

            '在胎週数日数
            txtZaitaiShu.Value = .Item("ZAITAI_SHUSU").ToString

            '生年月日
            dtmWork = SetWareki_CD_YMD_Status(.Item("SEINEN_YMD"))
            cmbSeinenGengo.SelectedValue = dtmWork.gengo
            txtSeinenYear.Text = DispRemoveZeroValue(dtmWork.year)
            txtSeinenMonth.Text = DispRemoveZeroValue(dtmWork.month)
            txtSeinenDay.Text = DispRemoveZeroValue(dtmWork.day)

            '出産年月日
            dtmWork = SetWareki_CD_YMD_Status(.Item("SHUSAN_YMD"))
            cmbShusanGengo.SelectedValue = dtmWork.gengo
            txtShusanYear.Text = DispRemoveZeroValue(dtmWork.year)
            txtShusanMonth.Text = DispRemoveZeroValue(dtmWork.month)
            txtShusanDay.Text = DispRemoveZeroValue(dtmWork.day)

            '死産有無
            cmbSizanUm.SelectedValue = .Item("SHIZAN_UM")

            '出産数量
            ' SHUSAN_SU is an Int32 column (empty when the file leaves it blank); the combo's values
            ' are text, and Mono matches them only as text.
            cmbShussanVol.SelectedValue = .Item("SHUSAN_SU").ToString

            '産科医療保証制度 
            '産科医療制度加入区分
            cmbSankaIryoSeido.SelectedValue = .Item("SANKAIRYO_BUNBENKBN")

            ' The inpatient-day count uses ToString, so DBNull shows as blank, whereas the fee
            ' columns below are guarded with IsDBNull.
            txtNyuinNisu.Value = .Item("NYUIN_NISU").ToString

            '備考
            If (Not IsDBNull(.Item("BIKO"))) Then
                txtBiko.Text = .Item("BIKO")
            End If

            '請求金額
            '入院料
            If (Not IsDBNull(.Item("NYUIN_RYO"))) Then
                txtNyuinRyou.Value = .Item("NYUIN_RYO")
            End If
            '室料差額
            If (Not IsDBNull(.Item("SITURYO_SAGAKU"))) Then
                txtSituryoSagaku.Value = .Item("SITURYO_SAGAKU")
            End If
            '分娩介助料
            If (Not IsDBNull(.Item("BUNBENKAIJO_RYO"))) Then
                txtBunbenKaijoRyou.Value = .Item("BUNBENKAIJO_RYO")
            End If
            '分娩料
            If (Not IsDBNull(.Item("BUNBEN_RYO"))) Then
                txtBunbenRyou.Value = .Item("BUNBEN_RYO")
            End If
            '新生児管理保育料
            If (Not IsDBNull(.Item("SINSEIJI_HOIKURYO"))) Then
                txtSinseiKanriHoiku.Value = .Item("SINSEIJI_HOIKURYO")
            End If
            '検査薬材料代
            If (Not IsDBNull(.Item("KENSAYAKUZAI_RYO"))) Then
                txtKensaYakzaiRyo.Value = .Item("KENSAYAKUZAI_RYO")
            End If
            '処置手当料
            If (Not IsDBNull(.Item("SYOCHITEATE_RYO"))) Then
                txtSyochTeateRyou.Value = .Item("SYOCHITEATE_RYO")
            End If
            '産科医療補償制度
            If (Not IsDBNull(.Item("SANKAIRYO_HOSYO"))) Then
                txtSankaIryoHosyo.Value = .Item("SANKAIRYO_HOSYO")
            End If
            'その他
            If (Not IsDBNull(.Item("SONOTA"))) Then
                txtSonota.Value = .Item("SONOTA")
            End If
            '一部負担金
            If (Not IsDBNull(.Item("ICHIBUFUTAN_KIN"))) Then
                txtIchibuFutanKin.Value = .Item("ICHIBUFUTAN_KIN")
            End If
            '代理受領額
            If (Not IsDBNull(.Item("DAIRI_UKETORIGAK"))) Then
                txtDairiJyuriGaku.Value = .Item("DAIRI_UKETORIGAK")
            End If
            '合計請求金額
            If (Not IsDBNull(.Item("NINPU_GOKEIKIN"))) Then
                txtGokeiFutan.Value = .Item("NINPU_GOKEIKIN")
            End If

        End With

        logs.DebugMsgLog("MWMA0002D", logParam, "")
    End Sub
#End Region

#Region "更新データメモリ更新処理"
    ''' <summary>
    ''' Writes the controls back into drvRezeptData, and stores each code column together with a
    ''' _DISP column filled by getCodeName. CInt on the date year, month and day texts throws when
    ''' any of them is blank or non-numeric, so those fields must hold numbers before this runs.
    ''' </summary>
    Public Sub SetFormToRezeptData()

        Const methodName As String = "更新データメモリ更新処理"
        Dim logParam As String() = {methodName}
        logs.DebugMsgLog("MWMA0001D", logParam, "")

        With Me.drvRezeptData
            '提出先コード
            .Item("TEISYUTSUSAKI_CD") = cmbTeisyutsusaki.SelectedValue
            .Item("TEISYUTSUSAKI_DISP") = getCodeName("CWBA009", cmbTeisyutsusaki.SelectedValue, "1", "1")

            '被保険者番号
            .Item("HOKENSHA_NO") = txtHokenBango.Text.PadLeft(8)

            '請求年月
            .Item("SEIKYU_YM") = Common.GetWareki_CD(RezeptDataSeikyuNengetu, 0)

            '分娩区分
            .Item("BUNBEN_KBN") = cmbBunbenKbn.SelectedValue
            .Item("BUNBEN_KBN_DISP") = getCodeName("CWBA003", cmbBunbenKbn.SelectedValue, "2", "1")

            '医療機関番号
            .Item("IRYOKIKAN_NO") = DBNull.Value
            '分娩管理番号
            .Item("BUNBENKANRI_NO") = DBNull.Value

            '加入制度区分
            .Item("KANYUSEIDO_KBN") = cmbSeidoKbn.SelectedValue
            .Item("KANYUSEIDO_KBN_DISP") = getCodeName("CWBA004", cmbSeidoKbn.SelectedValue, "1", "1")

            '本家族区分
            .Item("HON_KAZOK_KBN") = cmbFamilyKbn.SelectedValue
            .Item("HON_KAZOK_KBN_DISP") = getCodeName("CWBA005", cmbFamilyKbn.SelectedValue)

            '被保険者記号
            .Item("HIHOKENSYA_KIGO") = txtHiHokensyaKigo.Text

            '被保険者番号
            .Item("HIHOKENSYA_BNGO") = txtHiHokensyaBango.Text

            '請求者氏名
            .Item("NINPU_SIMEI") = txtNinpuSimei.Text

            '生年月日
            .Item("SEINEN_YMD") = cmbSeinenGengo.SelectedValue & Format(CInt(txtSeinenYear.Text), "00") & Format(CInt(txtSeinenMonth.Text), "00") & Format(CInt(txtSeinenDay.Text), "00")
            .Item("SEINEN_YMD_DISP") = Common.GetDISP_GYYMMDD(cmbSeinenGengo.SelectedValue & Format(CInt(txtSeinenYear.Text), "00") & Format(CInt(txtSeinenMonth.Text), "00") & Format(CInt(txtSeinenDay.Text), "00"))

            '在胎週数日数
            .Item("ZAITAI_SHUSU") = txtZaitaiShu.Text

            '出産年月日
            .Item("SHUSAN_YMD") = cmbShusanGengo.SelectedValue & Format(CInt(txtShusanYear.Text), "00") & Format(CInt(txtShusanMonth.Text), "00") & Format(CInt(txtShusanDay.Text), "00")
            .Item("SHUSAN_YMD_DISP") = Common.GetDISP_GYYMMDD(cmbShusanGengo.SelectedValue & Format(CInt(txtShusanYear.Text), "00") & Format(CInt(txtShusanMonth.Text), "00") & Format(CInt(txtShusanDay.Text), "00"))

            '死産有無
            .Item("SHIZAN_UM") = cmbSizanUm.SelectedValue
            .Item("SHIZAN_UM_DISP") = getCodeName("CWBA006", cmbSizanUm.SelectedValue, "1", "1")

            '出産数量
            .Item("SHUSAN_SU") = cmbShussanVol.SelectedValue


            '産科医療制度加入区分
            .Item("SANKAIRYO_BUNBENKBN") = cmbSankaIryoSeido.SelectedValue
            .Item("SANKAIRYO_BUNBENKBN_DISP") = getCodeName("CWBA008", cmbSankaIryoSeido.SelectedValue, "1", "1")

            '備考
            .Item("BIKO") = txtBiko.Text

            '入院日数
            .Item("NYUIN_NISU") = GetTxtNumericData(txtNyuinNisu)

            '請求金額
            '入院料
            .Item("NYUIN_RYO") = GetTxtNumericData(txtNyuinRyou)
            '室料差額
            .Item("SITURYO_SAGAKU") = GetTxtNumericData(txtSituryoSagaku)
            '分娩介助料
            If (txtBunbenKaijoRyou.Enabled = False) Then
                .Item("BUNBENKAIJO_RYO") = DBNull.Value
            Else
                .Item("BUNBENKAIJO_RYO") = GetTxtNumericData(txtBunbenKaijoRyou)
            End If
            '分娩料
            If (txtBunbenRyou.Enabled = False) Then
                .Item("BUNBEN_RYO") = DBNull.Value
            Else
                .Item("BUNBEN_RYO") = GetTxtNumericData(txtBunbenRyou)
            End If
            '新生児管理保育料
            .Item("SINSEIJI_HOIKURYO") = GetTxtNumericData(txtSinseiKanriHoiku)
            '検査薬材料代
            .Item("KENSAYAKUZAI_RYO") = GetTxtNumericData(txtKensaYakzaiRyo)
            '処置手当料
            .Item("SYOCHITEATE_RYO") = GetTxtNumericData(txtSyochTeateRyou)
            '産科医療補償制度
            If (txtSankaIryoHosyo.Enabled = False) Then
                .Item("SANKAIRYO_HOSYO") = 0
            Else
                .Item("SANKAIRYO_HOSYO") = GetTxtNumericData(txtSankaIryoHosyo)
            End If
            'その他
            .Item("SONOTA") = GetTxtNumericData(txtSonota)
            '一部負担金
            .Item("ICHIBUFUTAN_KIN") = GetTxtNumericData(txtIchibuFutanKin)
            '代理受領額
            .Item("DAIRI_UKETORIGAK") = GetTxtNumericData(txtDairiJyuriGaku)
            '合計請求金額
            .Item("NINPU_GOKEIKIN") = GetTxtNumericData(txtGokeiFutan)

        End With

        logs.DebugMsgLog("MWMA0002D", logParam, "")
    End Sub
#End Region

#Region "テキストボックスの数値を取得する処理"
    ''' <summary>
    ''' For an empty Value this returns DBNull; otherwise it returns the Value text unchanged.
    ''' </summary>
    Public Function GetTxtNumericData(ByVal objTxtBox As UserTextBox_NumOnly) As Object
        Dim value As Object = ""

        If objTxtBox.Value = "" Then
            value = DBNull.Value
        Else
            value = objTxtBox.Value
        End If

        Return value
    End Function

    ''' <summary>
    ''' This overload differs only for blank input, where it returns the number 0 instead of DBNull.
    ''' </summary>
    Public Function GetTxtNumericData(ByVal objTxtBox As UserTextBox_NumOnly_ForZero) As Object
        Dim value As Object = ""

        If objTxtBox.Value = "" Then
            value = 0
        Else
            value = objTxtBox.Value
        End If

        Return value
    End Function
#End Region

#Region "新規データ書込み処理"
    ''' <summary>
    ''' Joins the first row of dt into one comma-separated line and appends it to the claim data
    ''' file, creating the output folder when needed. It returns False when WriteAdd reports
    ''' failure, and any exception is shown and rethrown.
    ''' </summary>
    Public Function OutputNewDataToCsv(ByVal dt As DataTable) As Boolean
        Try
            Dim methodName As String = "新規データ書込み処理"
            Dim logParam As String() = {methodName}
            logs.DebugMsgLog("MWMA0001D", logParam, "")

            Dim outputString As String = ""
            ' isContinuous stays True only when the claim file already exists. For a new file it
            ' is False on every WriteAdd call below.
            Dim isContinuous As Boolean = True

            ' Fields 0 to 30 give 31 columns, so dt needs at least one row and 31 columns. Field
            ' text is joined as-is, with no quoting, so a comma inside a value adds an extra
            ' field.
            For count As Integer = 0 To 30

                If count = 0 Then
                    outputString += dt.Rows(0)(count).ToString
                Else
                    outputString = outputString & "," & dt.Rows(0)(count).ToString
                End If
            Next

            Dim strFileDirectory As String = getRezeptFileDirectory("")
            '請求ファイル出力フォルダが存在しない場合、フォルダを作成する
            If CheckDirectoryExist(strFileDirectory) = False Then
                '作成に失敗する場合異常として処理する
                If makeDirectory(strFileDirectory) = False Then
                    Throw New Exception(strFileDirectory & ":フォルダの作成に失敗しました。")
                End If
            End If
            ' The file path is kept in RezeptFilePath as well as being used here.
            RezeptFilePath = strFileDirectory & "\" & getRezeptFileName("") '請求データファイル
            If CheckFileExist(RezeptFilePath) = False Then
                isContinuous = False
                logs.DebugLog("InputData：" & outputString)
                '新規ファイル登録
                If (WriteAdd(RezeptFilePath, outputString, isContinuous, ENCODING, "") = False) Then
                    '異常終了
                    logs.DebugMsgLog("MWMA0002D", logParam, "")
                    Return False
                End If
            End If

            If (WriteAdd(RezeptFilePath, outputString, isContinuous, ENCODING, "") = False) Then
                '異常終了
                logs.DebugMsgLog("MWMA0002D", logParam, "")
                Return False
            End If

            logs.DebugMsgLog("MWMA0002D", logParam, "")
            Return True
        Catch ex As Exception
            ' Every exception, including the folder-creation failure thrown above, is wrapped in a
            ' WMException, written to rtbMessage, and rethrown. Callers therefore see either a
            ' False return or a WMException.
            Dim wmexp As WMException = New WMException(ex, "")
            wmexp.OutputErrInfo(rtbMessage, True)
            Throw wmexp
        End Try
    End Function
#End Region

#Region "入力項目チェック処理"
    ''' <summary>
    ''' Returns True only when both check stages produce no errors. Otherwise the errors are written
    ''' to rtbMessage and marked on the form's controls.
    ''' </summary>
    Public Function InputCheck() As Boolean
        Const methodName As String = " 入力項目チェック処理"

        Dim logParam As String() = {methodName}
        logs.DebugMsgLog("MWMA0001D", logParam, "")

        Dim errList As List(Of CommErr.err_object) = New List(Of CommErr.err_object)

        objCommErr = New CommErr

        ' The form's current values are captured once, and both check stages read this same
        ' snapshot.
        Dim seikyuData As SeikyuDataCheckObject = objCommErr.getSeikyuDataCheckObject(Me)

        'フォーマットチェック
        errList = formatCheck(errList, seikyuData)

        ' The clerical check runs only when the format check found nothing, so the user sees
        ' format errors first.
        If (errList.Count = 0) Then
            '事務チェック
            errList = clericalWorkCheck(errList, seikyuData)
            If (errList.Count = 0) Then
                logs.DebugMsgLog("MWMA0002D", logParam, "")
                Return True
            End If
        End If

        objCommErr.setErrorMsg(errList, rtbMessage)
        objCommErr.setError(errList, Me)

        logs.DebugMsgLog("MWMA0002D", logParam, "")
        Return False

    End Function
#End Region

#Region "分娩区分による請求関連入力項目の制御処理"
    ''' <summary>
    ''' All three fee boxes are enabled first, so that switching away from a category restores the
    ''' boxes it had disabled. Any category other than normal or abnormal leaves all three enabled.
    ''' </summary>
    Public Sub BunbenKbnControl()
        Const methodName As String = "分娩区分による請求関連入力項目の制御処理"

        Dim logParam As String() = {methodName}
        logs.DebugMsgLog("MWMA0001D", logParam, "")

        'すべての分娩関連項目を活性にする
        txtBunbenKaijoRyou.Enabled = True
        txtBunbenRyou.Enabled = True
        txtIchibuFutanKin.Enabled = True

        If (cmbBunbenKbn.SelectedValue = BUNBEN_KBN_NORMAL) Then
            '分娩区分：1(正常分娩)　-> 分娩介助料、一部負担金　非活性
            txtBunbenKaijoRyou.Value = ""
            txtBunbenKaijoRyou.Enabled = False
            txtIchibuFutanKin.Value = ""
            txtIchibuFutanKin.Enabled = False

        ElseIf (cmbBunbenKbn.SelectedValue = BUNBEN_KBN_UNNORMAL) Then
            '分娩区分：2(異常分娩)　-> 分娩料　非活性
            txtBunbenRyou.Value = ""
            txtBunbenRyou.Enabled = False
        End If

        logs.DebugMsgLog("MWMA0002D", logParam, "")
    End Sub
#End Region

#Region "産科医療制度加入区分による請求関連入力項目の制御処理"
    ''' <summary>
    ''' Acts only when the delivery-institution number is empty. In that case the insurance-plan
    ''' combo is reloaded with the not-covered code and locked. Otherwise the combo is not touched.
    ''' </summary>
    Public Sub SankaIryoSeidoControl()
        Dim codeList As List(Of codeProparties)

        '分娩機関番号が空の場合、産科医療制度加入区分を「非加入」、非活性で設定する
        If (CommWMInfo.BunbenKikanNo = "") Then
            codeList = getCodeList("CWBA008", "1", "1")
            setComboBoxData(cmbSankaIryoSeido, codeList, True, SANKAIRYO_BUNBENKBN_NOTTAISYO)
            cmbSankaIryoSeido.Enabled = False
        End If
    End Sub
#End Region

#Region "分娩区分によるコントロール制御"
    Public Sub BunbenkubunControl()
        Dim codeList As List(Of codeProparties)

        '施設区分が「その他」の場合、分娩区分を「正常分娩」、非活性で設定する
        If (CommWMInfo.KabetsuCd = "0") Then
            codeList = getCodeList("CWBA003", "1", "1")
            setComboBoxData(cmbBunbenKbn, codeList, True, BUNBEN_KBN_NORMAL)
            cmbBunbenKbn.Enabled = False
        End If
    End Sub
#End Region

#Region "産科医療制度加入区分による産科医療補償制度の入力項目制御"

    ''' <summary>
    ''' SelectedIndexChanged also fires when code changes the selection, for example through
    ''' SelectedValue in SetRezeptDataToForm, so the compensation-fee box follows loaded data as
    ''' well as user choices.
    ''' </summary>
    Private Sub cmbSankaIryoSeido_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSankaIryoSeido.SelectedIndexChanged
        SankaIryoHosyoAmtControl()
    End Sub

    Private Sub SankaIryoHosyoAmtControl()
        '産科医療制度が「非加入」の場合は「産科医療制度」を非活性にし0をセットする
        If (SANKAIRYO_BUNBENKBN_NOTTAISYO.Equals(cmbSankaIryoSeido.SelectedValue)) Then
            txtSankaIryoHosyo.Enabled = False
            ' Text is set here, while other code sets Value. Either way, SetFormToRezeptData
            ' stores 0 for this box while it is disabled.
            txtSankaIryoHosyo.Text = "0"
        Else
            '産科医療制度が「非加入」ではない場合は活性する
            txtSankaIryoHosyo.Enabled = True
        End If
    End Sub

#End Region

End Class
