' Event handlers for a data-entry form that either adds one new record or edits or deletes a
' record chosen on frmSearchData, with EditData_FormType deciding the mode. Load sets captions,
' the log function id and labels, then either clears the form or copies the selected row into it.
' In edit mode drvRezeptData is a view onto a row of frmSearchData's shared table, so update and
' delete change that table and then pass the whole table to frmSearchData.OutPutEditDataToCsv. Add
' mode instead builds a new one-row table on frmSearchData, writes it with OutputNewDataToCsv and
' then discards it. The logs object created in Load is used by every other handler, and
' FormClosing sets the mode back to add when the form closes.
Option Explicit On

Imports Publics.Share
Imports Publics.Share.Util
Imports Publics.Share.Util.Common
Imports Publics.Share.Util.CommErr
Imports Publics.Share.Util.FormatCheckMod
Imports Publics.Share.WM
Imports Publics.Share.WM.Util

Partial Public Class frmEditData
    Inherits Publics.Share.Util.CommonForm

#Region "Properties"
#End Region

#Region "Event"
    '==============================================================================
    '   機能：フォームロードイベント
    '==============================================================================
    Private Sub frm_EditData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Message arguments for the screen-start log, filled with the form caption once the mode
        ' has set it.
        Dim args() As String
        Dim strFuncId As String
        ' Add mode hides delete and takes the year-month from CommInfo.SeikyuNenGetu; edit mode
        ' shows delete and sets the year-month later from the selected row.
        If (EditData_FormType = EditFormType.s_add) Then
            Me.Text = FORMNAME_NEW
            btnUpdate.Text = CONTROL_NAME_NEW
            btnDelete.Visible = False
            ' strFuncId tags every log line this form writes: WMA100 for add and WMA300 for edit,
            ' matching the case comments below.
            strFuncId = "WMA100"
            Me.RezeptDataSeikyuNengetu = CommInfo.SeikyuNenGetu
        Else
            Me.Text = FORMNAME_EDIT
            btnUpdate.Text = CONTROL_NAME_EDIT
            btnDelete.Visible = True
            strFuncId = "WMA300"
        End If
        'ｳｨﾝﾄﾞｳのｶﾗｰ設定
        WindowColorEdit()
        'ログ呼び出し
        logs = New LogComposer
        ' logs is created here, before the Try, because FormClosing and the button handlers call
        ' logs.MsgLog without checking it first.
        logs.FuncId = strFuncId
        args = New String() {Me.Text}
        logs.MsgLog("MWMA0003I", args)

        Try
            ' The label shows the name that getCodeName returns for code list "CWBA002" and the
            ' current KabetsuCd.
            lblKabetu.Text = getCodeName("CWBA002", CommWMInfo.KabetsuCd)
            lblKikanCD.Text = CommWMInfo.IryoKikanCd
            lblKikanName.Text = CommWMInfo.IryoKikanName
            'ラベルに表示する請求年月。
            SetLabelNengetu(Me.RezeptDataSeikyuNengetu, Me.lblSeikyuGengo, Me.lblSeikyuNen, Me.lblSeikyuTuki)

            ' Combo boxes are built before the form is cleared or filled, in both modes.
            Select Case EditData_FormType
                Case EditFormType.s_add 'WMA100
                    CreateConboBox()
                    ClearForm()

                Case EditFormType.s_edit 'WMA300
                    ' The row is taken from frmSearchData's view at SelectedRowIndex. Because a
                    ' DataRowView refers to a row inside the table, later writes through
                    ' drvRezeptData change frmSearchData.DtRezeptData directly.
                    drvRezeptData = frmSearchData.DvRezeptData(frmSearchData.SelectedRowIndex)
                    ' SEIKYU_YM from the row is converted with GetSeireki_YM and replaces the
                    ' year-month that was taken from CommInfo in add mode.
                    Me.RezeptDataSeikyuNengetu = Common.GetSeireki_YM(drvRezeptData.Item("SEIKYU_YM"))
                    CreateConboBox()
                    SetRezeptDataToForm()
            End Select

            ' Message prefix used by update and delete errors, built from the label texts as they
            ' stand now; for example, labels reading G, 5 and 4 give "請求書データ(G5年4月分)".
            Me.ErrMsgSeikyuNenGetu = "請求書データ(" & Me.lblSeikyuGengo.Text & Me.lblSeikyuNen.Text & "年" & Me.lblSeikyuTuki.Text & "月分)"

            ' Enable states and colours are set only after the form holds its cleared or loaded
            ' values, so they match what is shown.
            WindowControl()
            'キーイベントをフォームで取得する
            Me.KeyPreview = True
            ' The handler is attached here instead of with a Handles clause, so it is added once
            ' per Load; KeyPreview lets the form see keys before the focused control does.
            AddHandler Me.KeyDown, AddressOf frmEditData_KeyDown
        Catch ex As WMException
            'ログ出力
            ex.OutputErrInfo(rtbMessage)
        Catch ex As Exception
            'ログ出力
            Dim wmex As New WMException(ex, "")
            ' For any exception other than WMException, clear, delete and update are all disabled
            ' so nothing can be saved from a partly loaded form; the WMException path leaves them
            ' enabled.
            wmex.OutputErrInfo(rtbMessage)
            Me.btnClear.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnUpdate.Enabled = False
        End Try

    End Sub

    ''' <summary>
    ''' Runs both BunbenkubunControl and BunbenKbnControl, then the SankaIryoSeido controls, with
    ''' ControlBackColor last; the clear and combo-change handlers also call ControlBackColor after
    ''' the enable control.
    ''' </summary>
    Private Sub WindowControl()
        '分娩区分による活性制御
        Me.BunbenkubunControl()
        Me.BunbenKbnControl()
        '産科医療制度による活性制御
        Me.SankaIryoSeidoControl()
        '産科医療保障の金額のnumericUpDown設定
        Me.SankaIryoHosyoAmtControl()
        '項目薄色制御
        Me.ControlBackColor()
    End Sub

    '==============================================================================
    '   機能：フォーム閉じる前イベント
    '==============================================================================
    Private Sub frmEditData_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '明細編集フォームタイプ
        EditData_FormType = EditFormType.s_add

        '終了メッセージ
        logs.MsgLog("MWMA0004I", New String() {Me.Text})
    End Sub

    '==============================================================================
    '   機能：戻るボタン押下
    '==============================================================================
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Each array holds the button name and the caption of the form being returned to, for the
        ' MWMA0005I log.
        Dim argsNew(), argsEdit() As String
        Try
            ' In add mode the return target logged is frmMenu, and frmSearchData's view, table and
            ' set are dropped. In edit mode frmSearchData is the target and its data is kept.
            Select Case EditData_FormType
                Case EditFormType.s_add 'WMA100
                    'ログ出力
                    argsNew = New String() {logs.getMsgLogBtnName(Me.Text, Me.btnBack.Text), frmMenu.Text}
                    logs.MsgLog("MWMA0005I", argsNew)
                    '一覧データをクリア
                    frmSearchData.DvRezeptData = Nothing
                    frmSearchData.DtRezeptData = Nothing
                    frmSearchData.DsRezeptData = Nothing
                Case EditFormType.s_edit 'WMA300
                    'ログ出力
                    argsEdit = New String() {logs.getMsgLogBtnName(Me.Text, Me.btnBack.Text), frmSearchData.Text}
                    logs.MsgLog("MWMA0005I", argsEdit)
            End Select
            '◇ｸﾗｽのｸﾘｱ
            Me.drvRezeptData = Nothing
            'フォームのクローズ
            Me.Close()
            'フォームの破棄
            Me.Dispose()
            'ガーベージコレクション
            System.GC.Collect()
        Catch ex As Exception
            'ログ出力
            Dim wmex As New WMException(ex, "")
            ' If Close or Dispose throws, the error goes to rtbMessage and the form may stay open.
            wmex.OutputErrInfo(rtbMessage)
        End Try
    End Sub

    '==============================================================================
    '   機能：更新ボタン押下
    '==============================================================================
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' Result of the OK/Cancel confirmation, compared with MsgBoxResult.Ok.
        Dim RetMess As Integer
        Dim LogArgs() As String


        ' The update button is disabled while the press is handled. Every path that ends normally,
        ' and both catch blocks, either turn it back on or close the form, except the missing-file
        ' exit.
        Try
            'カーソルを砂時計にする。
            Me.Cursor = Cursors.WaitCursor
            '編集ボタン押下不可
            Me.btnUpdate.Enabled = False

            'ログ出力
            LogArgs = New String() {logs.getMsgLogBtnName(Me.Text, Me.btnUpdate.Text)}
            ' LogArgs is reused for the start, cancel and end log lines of this press.
            logs.MsgLog("MWMA0003I", LogArgs)

            Dim err_data As err_check_object = Nothing
            Dim args() As String = New String() {Me.ErrMsgSeikyuNenGetu}

            '「エラーメッセージ」ラベル以外のエラー表示を一旦クリアする
            Me.objCommErr = New CommErr
            ' Errors from an earlier press are cleared before InputCheck runs, so only the new
            ' errors are shown.
            Dim errObj As CommErr.err_object = Nothing
            objCommErr.resetErrorMsg(rtbMessage)
            objCommErr.resetError(Me)

            ' When InputCheck returns False, nothing is saved and control drops to the common end
            ' block below.
            If InputCheck() = True Then
                'レセプトデータを読み込み、データ件数を返す
                If EditData_FormType = EditFormType.s_edit And CheckFileExist(Publics.Share.WM.Util.WMCommon.getRezeptFilePath(Me.RezeptDataSeikyuNengetu)) = False Then
                    logs.MsgLog("MWMA0105E", New String() {Me.ErrMsgSeikyuNenGetu})
                    errObj = objCommErr.setErrorObject("MWMA0107E", err_data, args)
                    objCommErr.setErrorMsg(errObj, rtbMessage, False)
                    logs.MsgLog("MWMA0004I", LogArgs)
                    Me.Cursor = Cursors.Default '砂時計をもとに戻す
                    btnDelete.Enabled = False
                    btnUpdate.Enabled = False
                    ' The early exit skips the common end block, so both update and delete stay
                    ' disabled and the end log is written only once, just above.
                    Exit Sub
                Else
                    Select Case EditData_FormType

                        Case EditFormType.s_add 'WMA100
                            RetMess = alertOkCancel("MWMA0004W", New String() {Me.btnUpdate.Text})
                            ' On OK, frmSearchData gets a new DataSet, a table named
                            ' NEW_DATA_TABLE_NAME with columns from CreateRezeptDataDT, and a
                            ' view. One row is added with AddNew and filled by
                            ' SetFormToRezeptData. EndEdit is needed because a row from
                            ' DataView.AddNew joins the table only when it is committed.
                            If RetMess = MsgBoxResult.Ok Then
                                '一覧データテーブルに既存データをセット
                                frmSearchData.DsRezeptData = New DataSet
                                '新規データテーブル作成
                                frmSearchData.DtRezeptData = frmSearchData.DsRezeptData.Tables.Add(NEW_DATA_TABLE_NAME)
                                '一覧データテーブル要素追加
                                Call frmSearchData.CreateRezeptDataDT(frmSearchData.DtRezeptData)
                                '一覧データビュー作成
                                frmSearchData.DvRezeptData = New DataView(frmSearchData.DtRezeptData)

                                'データビューを使ってデータテーブルに一意なレコードを挿入（新規データ作成）
                                drvRezeptData = frmSearchData.DvRezeptData.AddNew()

                                'データビューに値をセットする。
                                SetFormToRezeptData()
                                'データビュー更新(データバインド)
                                drvRezeptData.EndEdit()
                                '新規データテーブル
                                If OutputNewDataToCsv(frmSearchData.DtRezeptData) = False Then
                                    ' If the write fails, the entered values stay on the form so
                                    ' the user can retry after reading the error in rtbMessage.
                                    logs.MsgLog("MWMA0115E", New String() {Me.ErrMsgSeikyuNenGetu})
                                    errObj = objCommErr.setErrorObject("MWMA0102E", err_data, args)
                                    objCommErr.setErrorMsg(errObj, rtbMessage, False)
                                Else
                                    logs.MsgLog("MWMA0008I", New String() {btnUpdate.Text})
                                    errObj = objCommErr.setErrorObject("MWMA0008I", err_data, New String() {btnUpdate.Text})
                                    objCommErr.alertErrorMsg(errObj, Nothing)
                                    ' After a successful add the form is cleared for the next
                                    ' entry and the enable rules are run again for the empty
                                    ' values; ControlBackColor is not called on this path.
                                    ClearForm()
                                    BunbenKbnControl()
                                    SankaIryoSeidoControl()
                                End If
                                '一覧データクリア
                                drvRezeptData = Nothing
                                ' The one-row structures are dropped whatever the write result, so
                                ' frmSearchData holds no data after an add.
                                frmSearchData.DvRezeptData = Nothing
                                frmSearchData.DtRezeptData = Nothing
                                frmSearchData.DsRezeptData = Nothing
                            Else
                                ' Cancel logs MWMA0007I and falls through to the common end block,
                                ' which enables update again.
                                logs.MsgLog("MWMA0007I", LogArgs)
                            End If

                        Case EditFormType.s_edit 'WMA300
                            RetMess = alertOkCancel("MWMA0004W", New String() {Me.btnUpdate.Text})
                            If RetMess = MsgBoxResult.Ok Then
                                ' Writes the form values into drvRezeptData, and so into the
                                ' shared table, before the whole table is passed to
                                ' OutPutEditDataToCsv together with logs.
                                Call SetFormToRezeptData()
                                If frmSearchData.OutPutEditDataToCsv(frmSearchData.DtRezeptData, logs) = False Then
                                    ' On failure the error is shown in a message box, not
                                    ' rtbMessage, and frmSearchData's view and table references
                                    ' are dropped before the form closes.
                                    logs.MsgLog("MWMA0105E", New String() {Me.ErrMsgSeikyuNenGetu})
                                    errObj = objCommErr.setErrorObject("MWMA0108E", err_data, args)
                                    objCommErr.alertErrorMsg(errObj, Nothing)

                                    Me.Cursor = Cursors.Default '砂時計をもとに戻す
                                    btnUpdate.Enabled = True
                                    frmSearchData.DvRezeptData = Nothing
                                    frmSearchData.DtRezeptData = Nothing
                                    drvRezeptData = Nothing
                                Else
                                    '画面表示中dataRowViewの更新
                                    logs.MsgLog("MWMA0008I", New String() {btnUpdate.Text})
                                    errObj = objCommErr.setErrorObject("MWMA0008I", err_data, New String() {btnUpdate.Text})
                                    objCommErr.alertErrorMsg(errObj, Nothing)
                                    ' EndEdit on the displayed row view runs only after the table
                                    ' has been written without error.
                                    drvRezeptData.EndEdit()
                                End If
                                ' The form closes whether the write worked or not. Exit Sub skips
                                ' the common end block, so MWMA0004I is not logged twice.
                                logs.MsgLog("MWMA0004I", LogArgs)
                                '閉じる
                                Me.Close()
                                'フォームの破棄
                                Me.Dispose()
                                Exit Sub
                            Else
                                logs.MsgLog("MWMA0007I", LogArgs)
                            End If

                    End Select
                End If
            End If
            ' Common end for invalid input and for add-mode success, failure or cancel: end log,
            ' normal cursor, update enabled again.
            logs.MsgLog("MWMA0004I", LogArgs)
            Me.Cursor = Cursors.Default '砂時計をもとに戻す
            btnUpdate.Enabled = True

        Catch ex As WMException
            'ログ出力
            ex.OutputErrInfo(rtbMessage)
            ' Both catch paths restore the cursor and the update button so the form stays usable
            ' after an error.
            Me.Cursor = Cursors.Default
            btnUpdate.Enabled = True
        Catch ex As Exception
            'ログ出力
            Dim wmex As New WMException(ex, "")
            wmex.OutputErrInfo(rtbMessage)
            Me.Cursor = Cursors.Default
            btnUpdate.Enabled = True

        End Try
    End Sub
    '==============================================================================
    '   機能：削除ボタン押下
    '==============================================================================
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        '------------------------- 2010,03,23　ログ追加　start ---------------------------
        'ログ出力
        Dim LogArgs As String() = New String() {logs.getMsgLogBtnName(Me.Text, Me.btnDelete.Text)}
        ' The start log is written before the Try, and the Finally writes the end log on every
        ' path, including exceptions.
        logs.MsgLog("MWMA0003I", LogArgs)

        Try
            'カーソルを砂時計にする。
            Me.Cursor = Cursors.WaitCursor
            '削除ボタン押下不可
            Me.btnDelete.Enabled = False

            '------------------------- 2010,03,23　ログ追加　end ---------------------------
            Dim err_data As err_check_object = Nothing
            Dim args() As String = New String() {Me.ErrMsgSeikyuNenGetu}
            Dim RetMess As Integer

            '「エラーメッセージ」ラベル以外のエラー表示を一旦クリアする
            Me.objCommErr = New CommErr
            Dim errObj As CommErr.err_object = Nothing
            objCommErr.resetErrorMsg(rtbMessage)

            ' Unlike the update confirmation, this passes MsgBoxStyle.DefaultButton2 to
            ' alertOkCancel.
            RetMess = alertOkCancel("MWMA0004W", New String() {Me.btnDelete.Text}, MsgBoxStyle.DefaultButton2)
            If RetMess = MsgBoxResult.Ok Then
                '削除レコードの削除
                drvRezeptData.Delete()
                frmSearchData.DtRezeptData.AcceptChanges()
                ' A success message box or an error message box is shown; either way the form then
                ' closes. On failure frmSearchData's view and table references are also dropped.
                If frmSearchData.OutPutEditDataToCsv(frmSearchData.DtRezeptData, logs) = True Then '100228 出力ファイル名修正
                    logs.MsgLog("MWMA0008I", New String() {btnDelete.Text})
                    errObj = objCommErr.setErrorObject("MWMA0008I", err_data, New String() {btnDelete.Text})
                    objCommErr.alertErrorMsg(errObj, Nothing)
                    Me.Cursor = Cursors.Default '砂時計をもとに戻す
                    btnUpdate.Enabled = True
                Else
                    errObj = objCommErr.setErrorObject("MWMA0108E", err_data, args)
                    objCommErr.alertErrorMsg(errObj, Nothing)
                    Me.Cursor = Cursors.Default '砂時計をもとに戻す
                    btnUpdate.Enabled = True
                    frmSearchData.DvRezeptData = Nothing
                    frmSearchData.DtRezeptData = Nothing
                    drvRezeptData = Nothing
                End If
                ' Closing and disposing here ends the delete flow after success or failure; the
                ' Finally still writes the end log.
                Me.Close()
                '100224 残骸残らない対応
                'フォームの破棄
                Me.Dispose()
            Else
                ' Cancel leaves the data unchanged and enables delete again for another try.
                logs.MsgLog("MWMA0007I", LogArgs)
                Me.Cursor = Cursors.Default '砂時計をもとに戻す
                btnDelete.Enabled = True
            End If

        Catch ex As WMException
            'ログ出力
            ex.OutputErrInfo(rtbMessage)
        Catch ex As Exception
            'ログ出力
            Dim wmex As New WMException(ex, "")
            wmex.OutputErrInfo(rtbMessage)

        Finally
            '------------------------- 2010,03,23　ログ追加　start ---------------------------
            logs.MsgLog("MWMA0004I", LogArgs)
        End Try
        '------------------------- 2010,03,23　ログ追加　end ---------------------------

    End Sub
    '==============================================================================
    '   機能：クリアボタン押下
    '==============================================================================
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        '------------------------- 2010,03,23　ログ追加　start ---------------------------
        'ログ出力
        Dim LogArgs As String() = New String() {logs.getMsgLogBtnName(Me.Text, Me.btnClear.Text)}
        logs.MsgLog("MWMA0003I", LogArgs)

        Try
            'カーソルを砂時計にする。
            Me.Cursor = Cursors.WaitCursor

            'クリアボタン押下不可
            Me.btnClear.Enabled = False

            '------------------------- 2010,03,23　ログ追加　end ---------------------------

            Select Case EditData_FormType
                ' Add mode empties the fields. Edit mode copies drvRezeptData back into the form,
                ' which discards unsaved edits but keeps any values already saved through update.
                Case EditFormType.s_add 'WMA100
                    ClearForm()
                Case EditFormType.s_edit 'WMA300
                    SetRezeptDataToForm()
            End Select
            '分娩区分による活性制御
            BunbenKbnControl()
            '産科医療制度による活性制御
            SankaIryoSeidoControl()
            '項目薄色制御
            ControlBackColor()
            'エラー情報を消去する。
            objCommErr.resetErrorMsg(rtbMessage)
            ' Uses the objCommErr created by an earlier update or delete press to clear the error
            ' text and the per-control error marks.
            objCommErr.resetError(Me)
            'フォーカスを制度区分に設定する。
            cmbSeidoKbn.Focus()

        Catch ex As WMException
            'ログ出力
            ex.OutputErrInfo(rtbMessage)
        Catch ex As Exception
            'ログ出力
            Dim wmex As New WMException(ex, "")
            wmex.OutputErrInfo(rtbMessage)

        Finally
            '------------------------- 2010,03,23　ログ追加　start ---------------------------
            'カーソルを砂時計をもとに戻す
            Me.Cursor = Cursors.Default

            'クリアボタン押下可
            Me.btnClear.Enabled = True

            'ログ出力
            logs.MsgLog("MWMA0004I", LogArgs)

            '------------------------- 2010,03,23　ログ追加　end ---------------------------
        End Try

    End Sub

    '==============================================================================
    '   機能：生年年号BackColorChangedイベント
    '   備考：年月日のTXTBOX の背景色を変更する
    '==============================================================================
    Private Sub cmbSeinenGengo_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSeinenGengo.BackColorChanged
        ' Whenever the birth-date combo changes colour, the three birth-date text boxes take the
        ' same back colour, so the date reads as one item.
        Me.txtSeinenYear.BackColor = cmbSeinenGengo.BackColor
        Me.txtSeinenMonth.BackColor = cmbSeinenGengo.BackColor
        Me.txtSeinenDay.BackColor = cmbSeinenGengo.BackColor
    End Sub

    '==============================================================================
    '   機能：生年年月日Leaveイベント
    '   備考：txtBox フォーカスがはずれたらゼロを除去する
    '==============================================================================
    Private Sub txtSeinenYear_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeinenYear.Leave
        ' The text is replaced with whatever DispRemoveZeroValue returns for it when focus leaves
        ' the box; the month and day boxes below do the same.
        txtSeinenYear.Text = DispRemoveZeroValue(txtSeinenYear.Text)
    End Sub
    Private Sub txtSeinenMonth_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeinenMonth.Leave
        txtSeinenMonth.Text = DispRemoveZeroValue(txtSeinenMonth.Text)
    End Sub
    Private Sub txtSeinenDay_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeinenDay.Leave
        txtSeinenDay.Text = DispRemoveZeroValue(txtSeinenDay.Text)
    End Sub

    '==============================================================================
    '   機能：出産年号BackColorChangedイベント
    '   備考：年月日のTXTBOX の背景色を変更する
    '==============================================================================
    Private Sub cmbShusanGengo_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShusanGengo.BackColorChanged
        ' Same colour rule for the delivery-date combo and its three text boxes.
        Me.txtShusanYear.BackColor = cmbShusanGengo.BackColor
        Me.txtShusanMonth.BackColor = cmbShusanGengo.BackColor
        Me.txtShusanDay.BackColor = cmbShusanGengo.BackColor
    End Sub

    '==============================================================================
    '   機能：出産年月日Leaveイベント
    '   備考：txtBox フォーカスがはずれたらゼロを除去する
    '==============================================================================
    Private Sub txtShusanYear_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShusanYear.Leave
        ' Delivery-date year, month and day boxes are normalised on leave with
        ' DispRemoveZeroValue, like the birth-date boxes.
        txtShusanYear.Text = DispRemoveZeroValue(txtShusanYear.Text)
    End Sub
    Private Sub txtShusanMonth_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShusanMonth.Leave
        txtShusanMonth.Text = DispRemoveZeroValue(txtShusanMonth.Text)
    End Sub
    Private Sub txtShusanDay_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShusanDay.Leave
        txtShusanDay.Text = DispRemoveZeroValue(txtShusanDay.Text)
    End Sub


    ''' <summary>
    ''' 分娩区分の選択変更時に活性制御と項目の色を設定する。
    ''' </summary>
    Private Sub cmbBunbenKbn_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBunbenKbn.SelectionChangeCommitted
        'コントロール活性制御
        Me.BunbenKbnControl()
        '項目の色を変える。
        Me.ControlBackColor()
    End Sub
#End Region

End Class
