' Builds a claim data file for the destination chosen in the combo box, from a CSV of claim rows.
' On load and on each destination change, SummaryAction keeps the rows whose destination code
' matches, shows their count, birth count and proxy-receipt total, and prepares every output line
' in seikyuFileOutputDataList. The save button only writes those prepared lines to the chosen
' folder, so the list must be rebuilt, and first cleared, whenever the destination changes. The
' output order is one control record, one header record, the detail records, then one end record,
' each with its own sequence number. Each handler reports errors in rtbMessage and logs its start
' and end.
Imports Publics.Share.Util
Imports Publics.Share.WM.Util
Imports System.IO
Imports Publics.Share.Util.Common

Public Class frmMakeFile
    Private logs As LogComposer = New LogComposer
    Private commErr As CommErr = New CommErr
    ''' <summary>
    ''' Holds the raw CSV lines last read by getGoukei; it stays Nothing until a CSV file is found.
    ''' </summary>
    Private seikyuFileInputDataList As List(Of String)
    ''' <summary>
    ''' Lines the save button writes out. getGoukei, addControl, addHeader and addGoukei fill it,
    ''' and only the destination change handler replaces it, so Load depends on this initializer for
    ''' an empty list.
    ''' </summary>
    Private seikyuFileOutputDataList As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Form Loadイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMakeFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        logs.FuncId = "WMA400"
        Dim msgLogs() As String = {Me.Text}
        logs.MsgLog("MWMA0003I", msgLogs, "")
        Try
            ''枠色設定
            Me.WindowColorEdit()
            ''エラーメッセージ初期化
            Dim commErr As CommErr = New CommErr
            commErr.resetErrorMsg(Me.rtbMessage)

            ' 科別
            Me.lblKabetsu.Text = CommWMInfo.KabetsuName
            ' 医療機関ＣＤ、医療機関名
            Me.lblKikanCD.Text = CommWMInfo.IryoKikanCd
            Me.lblKikanName.Text = CommWMInfo.IryoKikanName

            '年月の指定
            Me.lblSeikyuNengetsu.Text = Common.GetWareki_JDISP_WIDE_S(CommInfo.SeikyuNenGetu) & "分"
            '提出先コンボのセット
            WMCommon.setTEISYUTSUSAKIComboBox(Me.cmbTeisyutsusaki, CommInfo.SeikyuNenGetu)

            ' Failures inside the summary, such as an unsupported destination or a non-numeric
            ' amount, land in the handlers below and appear in rtbMessage.
            SummaryAction()

        Catch ex As WMException
            ex.OutputErrInfo(Me.rtbMessage, True)
        Catch ex As Exception
            Dim newEx As New WMException(ex, "")
            newEx.OutputErrInfo(Me.rtbMessage, True)
        Finally
            logs.MsgLog("MWMA0004I", msgLogs, "")
        End Try
    End Sub

    ''' <summary>
    ''' 合計値設定処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SummaryAction()
        ' getGoukei also appends records to seikyuFileOutputDataList. Calling SummaryAction again
        ' without clearing that list would duplicate every record in the saved file.
        Dim total_seikyu_object As WMCommon.total_seikyu_object
        total_seikyu_object = getGoukei(WMCommon.getRezeptFilePath(""))

        ' 画面の件数
        Me.lblKensu.Text = Format(total_seikyu_object.totalKensu, "#,0.")
        ' 画面の出産数
        Me.lblSyusanSu.Text = Format(total_seikyu_object.totalSyusanSu, "#,0.")
        ' 画面の代理受取額合計
        Me.lblDairiUketoriTotal.Text = Format(total_seikyu_object.totalDairiUkeTotal, "#,0.")

        'ファイル名
        Me.txtFileName.Text = WMCommon.getSeikyuFileName(CStr(Me.cmbTeisyutsusaki.SelectedValue))

        'フォルダパス
        Me.txtFolderPath.Text = WMCommon.getSeikyuDataFileDirectory(CStr(Me.cmbTeisyutsusaki.SelectedValue), "")

        '件数チェック
        Me.dataCntCheck()
    End Sub

    ''' <summary>
    ''' 実行ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnHozon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHozon.Click
        ''エラーメッセージとエラー色初期化
        Me.commErr.resetErrorMsg(Me.rtbMessage)
        ' Clearing both the message text and the field highlighting means marks left by an earlier
        ' failed save do not carry over into this attempt.
        Me.commErr.resetError(Me)

        ''内部処理（実行ボタン）に入った事をログ出力
        Dim msgLogs() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnHozon.Text)}
        logs.MsgLog("MWMA0003I", msgLogs, "")

        ' Declared outside Try so that Finally can close a writer left open when an exception
        ' interrupts the write loop.
        Dim fs As StreamWriter = Nothing

        Try
            ''フォルダが選択されなかった場合
            If Me.txtFolderPath.Text = "" Then
                Dim errMsgs() As String = {"保存先フォルダ"}
                ' An empty folder is reported against the folder field. The Return still passes
                ' through Finally, so the completion log is written.
                Me.setErrInfo("MWMA0001E", errMsgs)
                Return
            End If
            Dim path As String = Me.txtFolderPath.Text
            Dim filepath As String = path & "\" & Me.txtFileName.Text

            '出力フォルダが存在しない場合、作成を試みる
            If Not makeDirectory(path) Then
                ' When makeDirectory reports failure, the ApplicationException handler below
                ' catches this and shows MWMA0114E with the save name.
                Throw New ApplicationException("請求データファイルフォルダ不在")
            End If

            ' Starts at OK so the file is written without a prompt when none exists yet; only an
            ' OK from the overwrite prompt lets the write go ahead.
            Dim ret As Integer = MsgBoxResult.Ok
            If Common.CheckFileExist(filepath) Then
                '存在チェック （存在する場合は、上書きしますか？ OK:1、 CANCEL:2）
                ret = Common.alertOkCancel("MWMA0006W", Nothing, MsgBoxStyle.DefaultButton2)
            End If
            If ret = MsgBoxResult.Ok Then
                ' False truncates any existing file instead of appending. Each line ends with CRLF
                ' and is encoded with Common.ENCODING.
                fs = New StreamWriter(filepath, False, Common.ENCODING) With {.NewLine = vbCrLf}
                Dim i As Integer
                ' Writes the lines exactly as getGoukei and its helpers prepared them. Nothing is
                ' recomputed here, so the file matches the totals on screen.
                For i = 0 To seikyuFileOutputDataList.Count - 1
                    fs.WriteLine(seikyuFileOutputDataList(i))
                Next
                fs.Flush()
                fs.Close()
                fs.Dispose()
                ' Clearing fs after closing keeps the Finally block from closing the writer a
                ' second time.
                fs = Nothing
                ' The success message names the file by the request era and month from
                ' getHozonFileName, not by the name on disk.
                Dim infoMsgs() As String = {getHozonFileName()}
                Common.alertMsg("MWMA0006I", infoMsgs)
            End If

        Catch ex As System.IO.IOException
            ' I/O failures while creating or writing the file get the same message as a folder
            ' that could not be made.
            Dim errSubs() As String = {getHozonFileName()}
            Dim newEx As New WMException("MWMA0114E", errSubs, ex, "")
            newEx.OutputErrInfo(Me.rtbMessage, True)
        Catch ex As ApplicationException
            Dim errSubs() As String = {getHozonFileName()}
            Dim newEx As New WMException("MWMA0114E", errSubs, ex, "")
            newEx.OutputErrInfo(Me.rtbMessage, True)
        Catch ex As WMException
            ex.OutputErrInfo(Me.rtbMessage, True)
        Catch ex As Exception
            Dim newEx As New WMException(ex, "")
            newEx.OutputErrInfo(Me.rtbMessage, True)
        Finally
            ' A live writer only reaches this point when an exception stopped the write before fs
            ' was cleared.
            If Not isEmpty(fs) Then
                fs.Close()
                fs.Dispose()
            End If

            ''完了ログ
            logs.MsgLog("MWMA0004I", msgLogs, "")

        End Try

    End Sub

    ''' <summary>
    ''' 参照ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        ''内部処理（参照ボタン）に入った事をログ出力
        Dim msgLogs() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnFolder.Text)}
        logs.MsgLog("MWMA0003I", msgLogs, "")

        Try
            Me.FolderDialog.Description = "フォルダを選択してください。"
            ' The path box changes only when the dialog returns OK. Cancelling keeps the folder
            ' given by getSeikyuDataFileDirectory or by an earlier choice.
            Dim ret As DialogResult = Me.FolderDialog.ShowDialog()
            If ret = Windows.Forms.DialogResult.OK Then
                Me.txtFolderPath.Text = Me.FolderDialog.SelectedPath

            End If

        Catch ex As WMException
            ex.OutputErrInfo(Me.rtbMessage, True)
        Catch ex As Exception
            Dim newEx As New WMException(ex, "")
            newEx.OutputErrInfo(Me.rtbMessage, True)
        Finally
            ''完了ログ
            logs.MsgLog("MWMA0004I", msgLogs, "")
        End Try
    End Sub

    ''' <summary>
    ''' 戻るボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Logs the move to the menu screen and the end of this screen before closing, since the
        ' form is disposed right afterwards.
        Dim msgLogs() As String = {logs.getMsgLogBtnName(Me.Text, btnBack.Text), My.Forms.frmMenu.Text}
        logs.MsgLog("MWMA0005I", msgLogs, "")

        msgLogs = {Me.Text}
        logs.MsgLog("MWMA0004I", msgLogs, "")

        Try
            ' 画面を閉じる
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            Dim newEx As New WMException(ex, "")
            newEx.OutputErrInfo(Me.rtbMessage, True)
        End Try
    End Sub


    ''' <summary>
    ''' 合計値取得処理
    ''' </summary>
    ''' <param name="filePath">CSVファイルパス</param>
    ''' <returns>左記をCSVファイルから取得した件数,出産数,代理受取額合計</returns>
    ''' <remarks></remarks>
    Private Function getGoukei(ByVal filePath As String) As WMCommon.total_seikyu_object

        '合計値算出ログ出力
        Dim logMsg As String = "請求データ合計値算出処理"
        Dim logMsgs() As String = {logMsg}
        logs.DebugMsgLog("MWMA0001D", logMsgs, "")

        ' If the CSV file is missing, this object is returned as newly built and nothing is added
        ' to the output list.
        Dim total_seikyu_object As WMCommon.total_seikyu_object = New WMCommon.total_seikyu_object
        If Common.CheckFileExist(filePath) Then

            ' 連番
            Dim renban As Long = 2
            '請求データ(CSV)読込
            seikyuFileInputDataList = Common.filereadLine(filePath)

            Dim i As Integer
            ' renban starts at 2 and is incremented before each detail is added. Details are
            ' therefore numbered from 3 upward, leaving 1 for the control record and 2 for the
            ' header.
            For i = 0 To seikyuFileInputDataList.Count - 1
                Dim dataStr As String = seikyuFileInputDataList(i)
                ' A plain comma split: every comma starts a new field.
                Dim dataArray() As String = dataStr.Split(","c)

                If Not isEmpty(dataArray) Then
                    '提出先コード
                    Dim teisyutsusakiCd As String

                    ' A row with too few fields for any of these positions throws here, and the
                    ' whole summary is abandoned to the caller's handler.
                    teisyutsusakiCd = dataArray(CInt(TEISYUTU_CD_POSITION))

                    '対象請求データの場合(TOP1～2桁目)
                    If cmbTeisyutsusaki.SelectedValue.Equals(teisyutsusakiCd) Then
                        ' Only rows whose destination code equals the combo's SelectedValue are
                        ' counted, summed and copied. All other rows are skipped.
                        total_seikyu_object.totalKensu += 1

                        Dim syusanSu As Double
                        'null以外なら
                        If isEmpty(dataArray(CInt(SYUSAN_SU_POSITION))) Then
                            syusanSu = 0
                        Else
                            ' A blank field counts as 0. A non-numeric value makes Double.Parse
                            ' throw.
                            syusanSu = Double.Parse(dataArray(CInt(SYUSAN_SU_POSITION)))
                        End If
                        total_seikyu_object.totalSyusanSu += syusanSu

                        Dim dairiUketori As Double
                        'null以外なら
                        If isEmpty(dataArray(CInt(DAIRIUKETORI_GAKU_POSITION))) Then
                            dairiUketori = 0
                        Else
                            dairiUketori = Double.Parse(dataArray(CInt(DAIRIUKETORI_GAKU_POSITION)))
                        End If
                        total_seikyu_object.totalDairiUkeTotal += dairiUketori

                        '連番を1つ増やす
                        renban += 1
                        ' データ作成
                        seikyuFileOutputDataList.Add(addMeisaiFile(seikyuFileInputDataList(i), renban))

                    End If
                End If
            Next
            '制御レコード出力
            renban = 1
            ' The control and header records are placed after the loop because they need the final
            ' totals. For example, two matching rows give control 1, header 2, details 3 and 4,
            ' and end 5.
            addControl(renban, total_seikyu_object)

            'ヘッダレコード出力
            renban = 2
            addHeader(renban, total_seikyu_object)

            'フッタレコード出力
            renban = CLng(total_seikyu_object.totalKensu + 3)
            ' totalKensu + 3 is one past the last detail number. With two details, that gives 5.
            addGoukei(renban, total_seikyu_object)
        End If

        '終了ログ出力
        logs.DebugMsgLog("MWMA0002D", logMsgs, "")

        Return total_seikyu_object
    End Function

    ''' <summary>
    ''' 明細レコード作成処理
    ''' </summary>
    ''' <param name="csvFile">1行分のＣＳＶデータ</param>
    ''' <param name="lngRecNo">シーケンス番号</param>
    ''' <remarks></remarks>
    Private Function addMeisaiFile(ByVal csvFile As String, ByVal lngRecNo As Long) As String
        ' Drops the first two characters of the CSV line and appends the rest after the record
        ' type, sequence number and detail exchange code. A line of two characters or fewer is
        ' appended whole.
        If Not isEmpty(csvFile) And csvFile.Length > 2 Then
            csvFile = csvFile.Substring(2, (csvFile.Length - 2))
        End If

        'データ作成
        Dim dataStr As String = RECORD_KBN_DATA & "," & lngRecNo & "," & _
                                 GetKoukanShikibetsuCdMeisai() & "," & _
                                 csvFile

        Return dataStr
    End Function

    ''' <summary>
    ''' 制御レコード作成処理
    ''' </summary>
    ''' <param name="lngRecNo">シーケンス番号</param>
    ''' <param name="totalObject">集合項目オブジェクト</param>
    ''' <remarks></remarks>
    Private Sub addControl(ByVal lngRecNo As Long, ByVal totalObject As WMCommon.total_seikyu_object)
        ' Fields in order: control type, destination, sequence number, a literal 0, totalKensu + 1
        ' (two details give 3), the prefecture, department and institution codes joined together,
        ' the birth facility number, the request year-month code, then a trailing comma.
        Dim dataStr As String

        Dim teisyutu As String = CStr(Me.cmbTeisyutsusaki.SelectedValue)
        ' A KIKIN25 destination is written as KIKIN in the control record, while the header and
        ' detail exchange codes still tell the 25 variants apart.
        If teisyutu = TEISYUTU_CD_KIKIN25 Then
            teisyutu = TEISYUTU_CD_KIKIN
        End If


        'ＣＳＶデータの変換処理
        dataStr = RECORD_KBN_CONTROL & "," & _
                    teisyutu & "," & _
                    lngRecNo & ",0," & _
                    CLng(totalObject.totalKensu + 1) & "," & _
                    CommWMInfo.TodofukenCd & CommWMInfo.KabetsuCd & CommWMInfo.IryoKikanCd & "," & _
                    CommWMInfo.BunbenKikanNo & "," & _
                    GetWareki_CD(CommInfo.SeikyuNenGetu, 0) & "," ' 請求月情報（システム日付またはユーザ設定の請求月日付の年月）
        ' Inserting at index 0 puts the control record first, whatever number of details is
        ' already in the list.
        seikyuFileOutputDataList.Insert(0, dataStr)

    End Sub

    ''' <summary>
    ''' ヘッダーレコード作成処理
    ''' </summary>
    ''' <param name="lngRecNo">シーケンス番号</param>
    ''' <param name="totalObject">集合項目オブジェクト</param>
    ''' <remarks></remarks>
    Private Sub addHeader(ByVal lngRecNo As Long, ByVal totalObject As WMCommon.total_seikyu_object)
        ' The header uses the same record type as the details but carries the request exchange
        ' code and the three totals. The Double totals are written by default string conversion,
        ' so 3 becomes "3".
        Dim dataStr As String = RECORD_KBN_DATA & "," & lngRecNo & "," & _
                                 GetKoukanShikibetsuCdSeikyu() & "," & _
                                 GetWareki_CD(CommInfo.SeikyuNenGetu, 0) & "," & _
                                 CommWMInfo.TodofukenCd & CommWMInfo.KabetsuCd & CommWMInfo.IryoKikanCd & "," & _
                                 CommWMInfo.BunbenKikanNo & "," & _
                                 totalObject.totalKensu & "," & _
                                 totalObject.totalSyusanSu & "," & _
                                 totalObject.totalDairiUkeTotal

        ' Index 1 assumes addControl has already taken index 0. Calling this first would push the
        ' header to the third line once the control record is inserted.
        seikyuFileOutputDataList.Insert(1, dataStr)
    End Sub

    ''' <summary>
    ''' フッターレコード作成処理
    ''' </summary>
    ''' <param name="lngRecNo">シーケンス番号</param>
    ''' <param name="totalObject">集合項目オブジェクト</param>
    ''' <remarks></remarks>
    Private Sub addGoukei(ByVal lngRecNo As Long, ByVal totalObject As WMCommon.total_seikyu_object)
        ' The end record holds only its type and sequence number. totalObject is not read.
        Dim dataStr As String = RECORD_KBN_END & "," & lngRecNo
        seikyuFileOutputDataList.Add(dataStr)

    End Sub

    ''' <summary>
    ''' データ件数チェック処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dataCntCheck()
        Dim logMsg As String = "データ件数チェック"
        Dim logMsgs() As String = {logMsg}
        logs.DebugMsgLog("MWMA0003I", logMsgs, "")

        ' Works on the formatted count label, not on the totals object. When isEmptyAndZero
        ' accepts that text, both buttons are disabled and MWMA0102W is shown; otherwise both are
        ' enabled again, which matters after a destination change.
        If isEmptyAndZero(Me.lblKensu.Text) Then
            Me.btnHozon.Enabled = False
            Me.btnFolder.Enabled = False

            Dim checkObject As FormatCheckMod.err_check_object = New FormatCheckMod.err_check_object
            Dim errObj As CommErr.err_object = commErr.setErrorObject("MWMA0102W", checkObject, Nothing)
            commErr.setErrorMsg(errObj, Me.rtbMessage, False)
        Else
            Me.btnHozon.Enabled = True
            Me.btnFolder.Enabled = True

        End If
        logs.MsgLog("MWMA0004I", logMsgs, "")

    End Sub

    ''' <summary>
    ''' 保存ﾌｧｲﾙ名取得処理
    ''' </summary>
    ''' <returns>ファイル名</returns>
    ''' <remarks></remarks>
    Private Function getHozonFileName() As String
        ' Converts the request year-month into era, year and month for the name used in the save
        ' messages.
        Dim wareki As Common.nengappi_status = Common.GetWareki_CD_YM_Status(CommInfo.SeikyuNenGetu)

        Return ("請求データ（" & Common.GetJGengo(wareki.gengo) & wareki.year & "年" & wareki.month & "月分）")
    End Function

    ''' <summary>
    ''' エラー情報セット処理
    ''' </summary>
    ''' <param name="errMsgId">エラーメッセージID</param>
    ''' <param name="errMessageSubs">メッセージ配列</param>
    ''' <remarks></remarks>
    Private Sub setErrInfo(ByVal errMsgId As String, Optional ByVal errMessageSubs() As String = Nothing)
        Dim errObj As CommErr.err_object
        Dim checkObject As FormatCheckMod.err_check_object = New FormatCheckMod.err_check_object
        ' Pointing the error at the folder path field lets setError mark that field. The same
        ' error is then shown in a dialog and written to rtbMessage.
        checkObject.CheckId = Me.txtFolderPath.Name
        checkObject.CheckName = "保存フォルダ"
        checkObject.CheckValue = ""

        errObj = commErr.setErrorObject(errMsgId, checkObject, errMessageSubs)
        commErr.setError(errObj, Me)
        '要件一覧No.59対応
        commErr.alertErrorMsg(errObj, Nothing)
        commErr.setErrorMsg(errObj, Me.rtbMessage, False)
    End Sub

    ''' <summary>
    ''' 提出先コンボチェンジイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbTeisyutsusaki_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeisyutsusaki.SelectionChangeCommitted
        Try
            'ここを通過する時に前回のエラー状態をクリアする
            Dim commErr As CommErr = New CommErr
            commErr.resetErrorMsg(Me.rtbMessage)

            ' The list is replaced before SummaryAction because getGoukei appends to it. Without
            ' this, the previous destination's records would be saved as well.
            Me.seikyuFileOutputDataList = New List(Of String)
            SummaryAction()
        Catch ex As WMException
            ex.OutputErrInfo(Me.rtbMessage, True)
        Catch ex As Exception
            Dim newEx As New WMException(ex, "")
            newEx.OutputErrInfo(Me.rtbMessage, True)
        End Try
    End Sub

    ''' <summary>
    ''' 交換識別コード(請求データファイル)を返す
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetKoukanShikibetsuCdSeikyu()
        ' Returns code _1 for KIKIN and KOKUHO and _2 for the two 25 variants. Any other
        ' destination throws, which abandons the summary. With no return type declared, the result
        ' is an Object.
        Dim teisyutu As String = CStr(Me.cmbTeisyutsusaki.SelectedValue)
        If TEISYUTU_CD_KIKIN.Equals(teisyutu) OrElse TEISYUTU_CD_KOKUHO.Equals(teisyutu) Then
            Return DATA_RECODE_SEIKYU_KOKANSIKIBETU_BANGO_1
        End If
        If TEISYUTU_CD_KOKUHO25.Equals(teisyutu) OrElse TEISYUTU_CD_KIKIN25.Equals(teisyutu) Then
            Return DATA_RECODE_SEIKYU_KOKANSIKIBETU_BANGO_2
        End If
        Throw New Exception(Message.GetMessage("MWMA0102E", New String() {"請求データ"}).MsgVal)

    End Function

    ''' <summary>
    ''' 交換識別コード(明細データファイル)を返す
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetKoukanShikibetsuCdMeisai()
        ' Same destination mapping as GetKoukanShikibetsuCdSeikyu, but returning the detail
        ' exchange codes used by addMeisaiFile.
        Dim teisyutu As String = CStr(Me.cmbTeisyutsusaki.SelectedValue)
        If TEISYUTU_CD_KIKIN.Equals(teisyutu) Or TEISYUTU_CD_KOKUHO.Equals(teisyutu) Then
            Return DATA_RECODE_MEISAI_KOKANSIKIBETU_BANGO_1
        End If
        If TEISYUTU_CD_KOKUHO25.Equals(teisyutu) OrElse TEISYUTU_CD_KIKIN25.Equals(teisyutu) Then
            Return DATA_RECODE_MEISAI_KOKANSIKIBETU_BANGO_2
        End If
        Throw New Exception(Message.GetMessage("MWMA0102E", New String() {"請求データ"}).MsgVal)

    End Function

    ''' <summary>
    ''' 枠色設定メソッド
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WindowColorEdit()

        ' Colors change only when the color version is not the default one. Each color is looked
        ' up by name with Color.FromName, so the settings must hold color names.
        If Not CodeIdWMConstants.SYSTEM_COLOR_DEFAULT.Equals(CommWMInfo.ColorVersion) Then
            ' 「標準色」選択時以外の処理

            '-------------------------------------------------------
            ' 基準色の変更
            '-------------------------------------------------------
            ''＜フォーム＞ -------------------------------------------------------
            Me.BackColor = Color.FromName(CommInfo.WindowBaseColor)

            ''＜グループボックス＞ -------------------------------------------------------
            ''グループボックス
            Me.GroupBox1.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.groupBox2.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.gpbMessage.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            ''リッチテキストボックス
            Me.rtbMessage.BackColor = Color.FromName(CommInfo.WindowBaseColor)

            ''ステータスバー
            Me.UserStatusBar1.BackGroundColor = Color.FromName(CommInfo.WindowBaseColor)

            '「ボタン_文字色」の設定 -------------------------------------------------------
            Me.btnHozon.ForeColor = Color.FromName(CommInfo.ButtonFontColor)
            Me.btnFolder.ForeColor = Color.FromName(CommInfo.ButtonFontColor)
            Me.btnBack.ForeColor = Color.FromName(CommInfo.ButtonFontColor)

            '「ボタン_背景色」の設定 -------------------------------------------------------
            Me.btnHozon.BackColor = Color.FromName(CommInfo.ButtonBackColor)
            Me.btnFolder.BackColor = Color.FromName(CommInfo.ButtonBackColor)
            Me.btnBack.BackColor = Color.FromName(CommInfo.ButtonBackColor)

            '-------------------------------------------------------
            ' 付加色の変更
            '-------------------------------------------------------
            ''＜グループボックス＞ -------------------------------------------------------

            ''グループボックス_文字色の設定
            Me.GroupBox1.ForeColor = Color.FromName(CommInfo.WindowGroupTitleFontColor)
            Me.groupBox2.ForeColor = Color.FromName(CommInfo.WindowGroupTitleFontColor)
            Me.gpbMessage.ForeColor = Color.FromName(CommInfo.WindowGroupTitleFontColor)

            ''ラベル_文字色の設定
            Me.Label12.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label3.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label10.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label2.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label5.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label14.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label1.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label11.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.Label4.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)

        End If

    End Sub

End Class
