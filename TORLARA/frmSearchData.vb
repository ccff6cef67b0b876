' Lets the user search, correct, delete and print the rows of one month's CSV data file for the
' institution held in CommWMInfo. A search turns the chosen era, year and month into a month value
' and builds the file path from it. It loads that file into the shared DtRezeptData table once per
' month and shows a filtered DataView of it in dgvKekka. Correction opens frmEditData after
' storing the selected view row index in the shared SelectedRowIndex. Deletion removes the
' selected view rows and rewrites the whole table to the file through OutPutEditDataToCsv, and
' printing exports the same view as a PDF. Editing, deleting and printing have data to work on
' only after a search has filled the shared fields.
Imports Publics.Share.Util
Imports Publics.Share.Util.Common
Imports Publics.Share.WM.Util
Imports System.IO
Imports GrapeCity.ActiveReports

Public Class frmSearchData
    Inherits Publics.Share.Util.CommonForm

    ''' <summary>
    ''' Public Shared, so other forms and the Shared OutPutEditDataToCsv can reach the loaded data.
    ''' btnSearch_Click replaces the DataSet and table whenever it loads a month, and btnBack_Click
    ''' sets them to Nothing.
    ''' </summary>
    Public Shared DsRezeptData As DataSet
    Public Shared DtRezeptData As DataTable
    ''' <summary>
    ''' The filtered view bound to dgvKekka and given to the report. Grid row indexes, such as
    ''' SelectedRowIndex and the rows removed in btnDelete_Click, are positions in this view, not in
    ''' DtRezeptData.
    ''' </summary>
    Public Shared DvRezeptData As DataView
    ''' <summary>
    ''' Set by ActionChange from the first selected grid row just before frmEditData opens.
    ''' </summary>
    Public Shared SelectedRowIndex As Integer
    Public logs As Publics.Share.Util.LogComposer
    ''' <summary>
    ''' Month value from GetSeireki_YM in the latest search. It names both the data folder and the
    ''' data file.
    ''' </summary>
    Public Shared SearchSeikyuNenGetu As String = ""
    ''' <summary>
    ''' Full path of the file found by the last search. OutPutEditDataToCsv is Shared and writes to
    ''' this path, so deletions always go to the file of the most recently searched month.
    ''' </summary>
    Public Shared RezeptFilePath As String = ""
    ''' <summary>
    ''' Month whose file is loaded in DtRezeptData, compared with SearchSeikyuNenGetu so the same
    ''' file is not read twice. It starts empty for each form instance, so a new form always
    ''' reloads.
    ''' </summary>
    Public loadedSeikyuNengetu As String = ""
    ''' <summary>
    ''' Month label built from the combo texts. Read and write error messages use it as their
    ''' argument.
    ''' </summary>
    Public ErrMsgSeikyuNenGetu As String = ""
    ''' <summary>
    ''' Control values taken at the end of a successful search. btnPrint_Click prints these, so the
    ''' report header matches the rows shown even if the controls have changed since.
    ''' </summary>
    Public searchCondition As SearchCondition '検索条件
    Public objCommErr As New Publics.Share.Util.CommErr
    ''' <summary>
    ''' Set in Load and handed to logs so every log entry of this form carries it.
    ''' </summary>
    Public FuncId As String

    Const DATASET_NAME As String = "REZEPT_DATA"
    Const TABLE_NAME As String = "REZEPT_DATA_TABLE"
    Const pdfDateFormat As String = "yyyyMMddHHmmss"
    Const pdfFileName As String = "LWBA001"
    Const DEFUALT_SEARCH_COUNT_ZERO As String = "0"

    ''' <summary>
    ''' 画面INITIALIZE処理
    ''' </summary>
    Private Sub frmSearchData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Builds the three month combos in order: era, then year from the selected era, then month
        ' from the era and year. It then fills the code-list combos and the institution labels,
        ' and calls DefaultForm to pick the default month and clear the conditions.
        Try
            '制限のあるカラーテーマ対応
            WindowColorEdit()

            ' logs must exist before any handler runs, since every button handler and DefaultForm
            ' write through it.
            logs = New Publics.Share.Util.LogComposer
            FuncId = "WMA200"
            logs.FuncId = FuncId
            Dim msgArray() As String = {Me.Text}
            logs.MsgLog("MWMA0003I", msgArray)

            '追加行
            DsRezeptData = New DataSet(DATASET_NAME)

            '帳票提出元区分コードリスト作成
            Dim stCodeList As List(Of Publics.Share.Util.Common.codeProparties)

            '請求年月コンボセット
            Dim nengapi As New Publics.Share.Util.Common.nengappi_status
            Publics.Share.Util.Common.setComboBoxKijyunGengoData(cmbSeikyuGengo)
            nengapi.gengo = cmbSeikyuGengo.SelectedValue
            Publics.Share.Util.Common.setComboBoxKijyunNenData(cmbSeikyuNen, nengapi.gengo)
            nengapi.year = cmbSeikyuNen.SelectedValue
            Publics.Share.Util.Common.setComboBoxKijyunMonthData(cmbSeikyuTuki, nengapi, True)

            '提出先
            stCodeList = Publics.Share.Util.Common.getCodeList("CWBA009", "0", "1")
            Publics.Share.Util.Common.setComboBoxData(cmbTeisyutsusaki, stCodeList, True)

            'レセプト区分名
            lblKabetu.Text = Publics.Share.Util.Common.getCodeName("CWBA002", CommWMInfo.KabetsuCd)
            lblKikanCD.Text = CommWMInfo.IryoKikanCd
            lblKikanName.Text = CommWMInfo.IryoKikanName

            '制度区分
            stCodeList = Publics.Share.Util.Common.getCodeList("CWBA004", "1", "1")
            Publics.Share.Util.Common.setComboBoxData(cmbSeidoKbn, stCodeList, True)

            '分娩区分
            stCodeList = Publics.Share.Util.Common.getCodeList("CWBA003", "1", "1")
            Publics.Share.Util.Common.setComboBoxData(cmbBunbenKbn, stCodeList, True)

            'デフォルト表示処理
            DefaultForm()

            'Shiftの同時押しチェック用プロパティ(KeyPreview)をTrueに設定
            Me.KeyPreview = True
            ' The handler has no Handles clause, so it is attached here. With KeyPreview set, the
            ' form sees Enter before the focused control does.
            AddHandler Me.KeyDown, AddressOf frmSearchData_KeyDown

        Catch ex As WMException
            ' Load errors are only shown in rtbMessage, so the form still opens with whatever was
            ' set up before the failure.
            ex.OutputErrInfo(rtbMessage, True)
        Catch ex As Exception
            Dim wmEx As WMException = New WMException(ex)
            wmEx.OutputErrInfo(rtbMessage, True)
        End Try

    End Sub
    ''' <summary>
    ''' データグリッドビューの行数が変化した時の処理
    ''' </summary>
    Private Sub dgvKekka_RowStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvKekka.RowStateChanged, dgvKekka.DataSourceChanged

        ' Also runs on DataSourceChanged, so setting DataSource to Nothing resets the count and
        ' disables Print. Print is usable only while the grid shows at least one row.
        Try
            '検索件数に行数を反映
            lblHitKensu.Text = Format(dgvKekka.Rows.Count, "#,0.")

            '印刷ボタン使用可否設定
            If dgvKekka.Rows.Count > 0 Then
                btnPrint.Enabled = True
            Else
                btnPrint.Enabled = False
            End If
        Catch ex As Exception
            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)
        End Try

    End Sub

    ''' <summary>
    ''' 検索ボタン押下時の処理
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        ' Search is disabled while it runs so a second click cannot start an overlapping load.
        ' Each early Return below restores the cursor and button itself, and Finally restores them
        ' again.
        Me.Cursor = Cursors.WaitCursor
        Me.btnSearch.Enabled = False

        ' The same msgArray is logged again under MWMA0004I in Finally, so both entries name the
        ' same button.
        Dim msgArray() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnSearch.Text)}
        logs.MsgLog("MWMA0003I", msgArray, "")

        Try
            Dim chkObj As New Publics.Share.Util.FormatCheckMod.err_check_object
            Dim nowerr As New Publics.Share.Util.CommErr.err_object

            rtbMessage.Lines = {}

            ' Built from the displayed combo texts before validation, so later read and write
            ' errors name the month the user picked.
            ErrMsgSeikyuNenGetu = "電子レセプトデータ(" & cmbSeikyuGengo.Text & cmbSeikyuNen.Text & "年" & cmbSeikyuTuki.Text & "月分)"

            '請求年月選択されていなかった場合エラー
            If cmbSeikyuTuki.SelectedValue = "" Then
                nowerr = objCommErr.setErrorObject("MWMA0236E", chkObj, Nothing)
                objCommErr.setErrorMsg(nowerr, rtbMessage, False)

                Me.Cursor = Cursors.Default
                Me.btnSearch.Enabled = True

                Return
            End If

            ' Joins the era, year and month codes and converts them with GetSeireki_YM. The result
            ' is stored before InputCheck runs, so it changes even when the checks then fail.
            SearchSeikyuNenGetu = Common.GetSeireki_YM(cmbSeikyuGengo.SelectedValue & cmbSeikyuNen.SelectedValue & cmbSeikyuTuki.SelectedValue)

            '入力チェック処理
            If InputCheck() = False Then
                Me.Cursor = Cursors.Default
                Me.btnSearch.Enabled = True

                Return
            End If

            'ファイルパス設定
            'ファイル存在確認
            Dim rezeptDirectory As String = CommWMInfo.RezeptDataDirectory & "\" & SearchSeikyuNenGetu
            ' Example: RezeptDataDirectory C:\data, a month value of 201504, KabetsuCd "07" and
            ' IryoKikanCd "1234567". CInt drops the leading zero, giving
            ' C:\data\201504\FWBA001_201504_71234567_2.csv.
            RezeptFilePath = rezeptDirectory & _
                             "\FWBA001_" & SearchSeikyuNenGetu & "_" & _
                             CInt(CommWMInfo.KabetsuCd) & CommWMInfo.IryoKikanCd & _
                             "_2.csv"
            ' A missing file unbinds the grid and zeroes the count, so rows of an earlier month do
            ' not stay on screen under the new month.
            If CheckFileExist(RezeptFilePath) = False Then
                Dim strKenName As String = cmbSeikyuGengo.Text & _
                                            cmbSeikyuNen.Text & "年" & _
                                            cmbSeikyuTuki.Text & "月"

                logs.MsgLog("MWMA0025E", {strKenName}, "")
                nowerr = objCommErr.setErrorObject("MWMA0025E", chkObj, {strKenName})
                objCommErr.setErrorMsg(nowerr, rtbMessage, False)
                dgvKekka.DataSource = Nothing
                lblHitKensu.Text = "0"
                Me.Cursor = Cursors.Default
                Me.btnSearch.Enabled = True

                Return
            End If

            '提出ファイルの読込処理を行う
            'データテーブルが設定されていない又は、前回検索された請求年月と異なる場合、
            'テーブル更新処理を行う
            If (IsNothing(DtRezeptData) Or SearchSeikyuNenGetu <> loadedSeikyuNengetu) Then

                ' A fresh DataSet and table are built for each load, so rows of different months
                ' never mix. Searching the same month again reuses the cached table, including any
                ' deletions already made to it.
                loadedSeikyuNengetu = SearchSeikyuNenGetu

                'レセプトデータ用DataTable作成処理
                DsRezeptData = New DataSet
                DtRezeptData = DsRezeptData.Tables.Add(TABLE_NAME)
                'テーブルスキーマ作成処理-----------------------------------
                CreateRezeptDataDT(DtRezeptData)

                'レセプトファイル読込処理
                If ReadRezeptFile() = False Then
                    logs.MsgLog("MWMA0104E", {ErrMsgSeikyuNenGetu}, "")
                    nowerr = objCommErr.setErrorObject("MWMA0104E", chkObj, {ErrMsgSeikyuNenGetu})
                    objCommErr.setErrorMsg(nowerr, rtbMessage, False)

                    Me.Cursor = Cursors.Default
                    Me.btnSearch.Enabled = True

                    ' Clearing the remembered month forces the next search to reload. Rows already
                    ' added before the read failed would otherwise stay cached as if complete.
                    ' The earlier month's rows leave the grid too.
                    loadedSeikyuNengetu = Nothing
                    dgvKekka.DataSource = Nothing
                    lblHitKensu.Text = "0"

                    Return
                End If
            End If

            'データビュー作成----------------------------------------------
            If Not IsNothing(DvRezeptData) Then
                DvRezeptData = Nothing
            End If
            ' A new view is made on every search, so the filter always runs over the whole cached
            ' table.
            DvRezeptData = New DataView(DtRezeptData)

            '検索----------------------------------------------------------
            DvRezeptData.RowFilter = GetSearchCondition()

            '検索結果表示--------------------------------------------------
            With dgvKekka
                ' With AutoGenerateColumns off, only the columns already defined on dgvKekka are
                ' shown; the extra table columns stay hidden.
                .AutoGenerateColumns = False
                .DataSource = DvRezeptData
                ' No row is selected after a search, so Change and Delete need an explicit row
                ' choice.
                .ClearSelection()
            End With

            '検索条件設定
            searchCondition = setSearchCondition()

        Catch ex As WMException
            ex.OutputErrInfo(rtbMessage, True)
        Catch ex As Exception
            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)
        Finally
            Me.Cursor = Cursors.Default
            Me.btnSearch.Enabled = True

            logs.MsgLog("MWMA0004I", msgArray, "")

        End Try

    End Sub

    ''' <summary>
    ''' クリアボタン押下時の処理
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        Dim msgArray() As String

        Try

            ' Only DefaultForm runs here. The cached table and loaded month stay, so searching the
            ' same month again does not reread the file.
            Me.Cursor = Cursors.WaitCursor
            Me.btnSearch.Enabled = False

            msgArray = {logs.getMsgLogBtnName(Me.Text, Me.btnClear.Text)}
            logs.MsgLog("MWMA0003I", msgArray, "")

            'デフォルト表示処理
            DefaultForm()

            logs.MsgLog("MWMA0004I", msgArray, "")

            Me.Cursor = Cursors.Default
            Me.btnSearch.Enabled = True

        Catch ex As WMException
            ex.OutputErrInfo(rtbMessage, True)
        Catch ex As Exception

            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)

        End Try

    End Sub

    ''' <summary>
    ''' 訂正ボタン押下時の処理
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click

        Dim msgArray() As String = {Me.Text}

        logs.MsgLog("MWMA0003I", msgArray, "")

        Try
            ' The button stays disabled while the modal edit dialog is open. Finally re-enables it
            ' whatever ActionChange does.
            btnChange.Enabled = False

            '訂正処理
            ActionChange()

        Catch ex As WMException
            ex.OutputErrInfo(rtbMessage, True)
        Catch ex As Exception

            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)

        Finally
            btnChange.Enabled = True

            logs.MsgLog("MWMA0004I", msgArray, "")
        End Try

    End Sub

    ''' <summary>
    ''' 訂正処理
    ''' </summary>
    Private Sub ActionChange()

        ' Shared by btnChange_Click and the grid double-click. It needs exactly one selected row;
        ' zero or several rows give MWMA0026E without opening the dialog.
        Try

            Me.Cursor = Cursors.WaitCursor

            rtbMessage.Lines = {}

            Dim insertDataForm As New frmEditData
            '連携パラメータの設定-----------------------------------------
            frmEditData.EditData_FormType = frmEditData.EditFormType.s_edit

            Dim chkObj As New Publics.Share.Util.FormatCheckMod.err_check_object
            Dim nowerr As New Publics.Share.Util.CommErr.err_object

            Dim msgArray() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnChange.Text), frmEditData.FORMNAME_EDIT}
            logs.MsgLog("MWMA0005I", msgArray, "")

            '一行選択で実行するように変更
            If dgvKekka.SelectedRows.Count = 1 Then

                '変更前の件数を保持
                Dim countBefore As Integer = dgvKekka.RowCount

                '選択された行のIndex情報を保持
                SelectedRowIndex = dgvKekka.SelectedRows(0).Index

                ' ShowDialog blocks until the edit form closes. SelectedRowIndex is stored
                ' beforehand so it is available while the dialog runs.
                insertDataForm.ShowDialog()
                insertDataForm.Dispose()

                'フォームクラスの設定--------------------------------------
                With dgvKekka
                    ' Rebinding to DvRezeptData shows changes made while the dialog was open. If
                    ' the row count changed, the old selection may point at a different row, so it
                    ' is cleared.
                    .DataSource = DvRezeptData
                    If countBefore <> .RowCount Then
                        .ClearSelection()   '選択の解除
                    End If
                    .Refresh()
                End With
            Else
                'エラーメッセージ表示処理
                logs.MsgLog("MWMA0026E", Nothing, "")
                nowerr = objCommErr.setErrorObject("MWMA0026E", chkObj, Nothing)
                objCommErr.setErrorMsg(nowerr, rtbMessage, False)
            End If

            msgArray = {logs.getMsgLogBtnName(Me.Text, Me.btnChange.Text)}
            logs.MsgLog("MWMA0004I", msgArray, "")

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)

        End Try

    End Sub

    ''' <summary>
    ''' 戻るボタン押下時の処理
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Dim msgArray() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnBack.Text), frmMenu.Text}

        logs.MsgLog("MWMA0005I", msgArray, "")

        Try
            rtbMessage.Lines = {}

            ' Clearing the shared data here makes the next opening of this form read the file
            ' again, because DtRezeptData is Nothing.
            If Not IsNothing(DtRezeptData) Then
                DvRezeptData = Nothing
                DtRezeptData = Nothing
            End If

            DsRezeptData = Nothing

            msgArray = {Me.Text}
            logs.MsgLog("MWMA0004I", msgArray, "")
            '画面の破棄
            Me.Close()
            Me.Dispose()
            System.GC.Collect()

        Catch ex As Exception

            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)

        End Try

    End Sub

    ''' <summary>
    ''' 印刷ボタン押下時処理
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim msgArray() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnPrint.Text)}

        logs.MsgLog("MWMA0003I", msgArray, "")

        Me.Cursor = Cursors.WaitCursor
        Me.btnPrint.Enabled = False

        Try
            rtbMessage.Lines = {}

            ' The report is fed the filtered view, so it prints exactly the rows shown in the
            ' grid, under the header values saved in searchCondition at search time.
            Dim report As New rptRezeptList

            '印刷処理

            '請求年月月度
            report.txtSeikyuYm.Text = nvl(searchCondition.SearchSeikyu, "")
            report.txtHospitalName.Text = CommWMInfo.IryoKikanName
            report.txtIryokikanCD.Text = CommWMInfo.TodofukenCd & CommWMInfo.KabetsuCd & CommWMInfo.IryoKikanCd
            report.txtBunbenKikanCD.Text = CommWMInfo.BunbenKikanNo
            report.txtHokenNoFrom.Text = nvl(searchCondition.SearchHokenNoFrom, "")
            report.txtHokenNoTo.Text = nvl(searchCondition.SearchHokenNoTo, "")
            report.txtBunbenKbn.Text = nvl(searchCondition.SearchBunbenKbn, "")
            report.txtSeidoKbn.Text = nvl(searchCondition.SearchSeidoKbn, "")
            report.txtTeisyutsusaki.Text = nvl(searchCondition.SearchTeisyutusakiCd, "")

            report.DataSource = DvRezeptData   'Viewをデータソースに指定
            ' DataMember names the table by the same TABLE_NAME given to DtRezeptData when it was
            ' added to the DataSet.
            report.DataMember = TABLE_NAME
            'レポートの実行
            report.Run()

            Dim pdfDir As String = CommWMInfo.ReportDataDirectory

            'フォルダ存在確認
            Directory.CreateDirectory(pdfDir)
            'PdfExportオブジェクトの作成
            Dim pdf As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
            ' The file name is fixed, so each print replaces the previous PDF. If the old file
            ' cannot be deleted, printing stops with MWMA0105E instead of exporting.
            Dim outputFileName As String = pdfDir & "\" & pdfFileName & ".pdf"
            If CheckFileExist(outputFileName) Then
                If FileDelete(outputFileName) = False Then

                    rtbMessage.Lines = New String() {Publics.Share.Util.Message.GetMessage("MWMA0105E", New String() {"入出明細一覧表"}).MsgVal}

                    Me.Cursor = Cursors.Default
                    Me.btnPrint.Enabled = True
                    logs.MsgLog("MWMA0004I", msgArray, "")
                    Return
                End If
            End If
            'エクスポート処理
            pdf.Export(report.Document, outputFileName)


            report = Nothing
            ' The PDF is opened only if the export produced the file. On Windows a document path
            ' as FileName is opened through the shell's file association.
            If CheckFileExist(outputFileName) Then
                'PDFファイルを開く（Adobe Readerが必要）
                Dim si As New ProcessStartInfo
                Dim pr As New Process
                With si
                    .FileName = outputFileName
                    .CreateNoWindow = False
                    .WindowStyle = ProcessWindowStyle.Normal
                    ' Mono opens no document through shell execute: on Unix xdg-open opens it.
                    If Environment.OSVersion.Platform = PlatformID.Unix Then
                        .FileName = "xdg-open"
                        .Arguments = """" & Path.GetFullPath(outputFileName.Replace("\", Path.DirectorySeparatorChar)) & """"
                    End If
                End With
                pr.StartInfo = si
                pr.Start()
            End If


        Catch ex As Exception
            ' Any failure while running, exporting or opening the report is shown as MWMA0106E.
            ' The lines after the Try still restore the cursor, the button and the log entry.
            Dim wmEx As New WMException("MWMA0106E", New String() {"入出明細一覧表"}, ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)
        End Try

        Me.Cursor = Cursors.Default
        Me.btnPrint.Enabled = True
        logs.MsgLog("MWMA0004I", msgArray, "")

    End Sub

    ''' <summary>
    ''' 削除ボタン押下時の処理
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim msgArray() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnDelete.Text)}

        logs.MsgLog("MWMA0003I", msgArray, "")

        Try
            Me.Cursor = Cursors.WaitCursor
            Me.btnDelete.Enabled = False
            Me.btnSearch.Enabled = False

            Dim chkObj As New Publics.Share.Util.FormatCheckMod.err_check_object
            Dim nowerr As New Publics.Share.Util.CommErr.err_object

            rtbMessage.Lines = {}

            '選択された行
            Dim selRows As DataGridViewSelectedRowCollection = dgvKekka.SelectedRows

            ' With no selected rows, the user is not asked and nothing is written.
            If selRows.Count = 0 Then
                logs.MsgLog("MWMA0027E", Nothing, "")
                nowerr = objCommErr.setErrorObject("MWMA0027E", chkObj, Nothing)
                objCommErr.setErrorMsg(nowerr, rtbMessage, False)

                Me.Cursor = Cursors.Default
                Me.btnDelete.Enabled = True
                Me.btnSearch.Enabled = True

                Return
            End If

            '確認メッセージ
            Dim ret As Integer = Common.alertOkCancel("MWMA0003W", Nothing, MsgBoxStyle.DefaultButton2)

            ' Only an Ok result deletes. DefaultButton2 is passed as the default-button style of
            ' the OK/Cancel prompt.
            If ret <> MsgBoxResult.Ok Then
                'キャンセル

                logs.MsgLog("MWMA0007I", msgArray, "")

            Else

                ' Each selected grid row is deleted by its Index, a position in DvRezeptData, and
                ' the view marks the matching table row as deleted.
                For i As Integer = 0 To selRows.Count - 1
                    DvRezeptData.Delete(selRows(i).Index)
                Next
                ' AcceptChanges removes the rows marked deleted from DtRezeptData. The table
                ' written next then holds only the remaining rows, and the grid shows them without
                ' rebinding.
                DtRezeptData.AcceptChanges()

                ' The whole table is written, not just the filtered view, so rows hidden by the
                ' current filter stay in the file.
                If OutPutEditDataToCsv(DtRezeptData, logs) = False Then

                    '更新失敗時遷移時処理
                    dgvKekka.DataSource = Nothing
                    ' After a failed write the table in memory may no longer match the file, so it
                    ' is dropped. With DtRezeptData Nothing, the next search rereads the file.
                    DvRezeptData = Nothing
                    DtRezeptData = Nothing

                    logs.MsgLog("MWMA0105E", {ErrMsgSeikyuNenGetu}, "")
                    nowerr = objCommErr.setErrorObject("MWMA0105E", chkObj, {ErrMsgSeikyuNenGetu})
                    objCommErr.setErrorMsg(nowerr, rtbMessage, False)
                Else

                    dgvKekka.ClearSelection()   '選択の解除
                    ' On success the result is shown as a dialog through alertErrorMsg rather than
                    ' in rtbMessage.
                    logs.MsgLog("MWMA0008I", {btnDelete.Text}, "")
                    nowerr = objCommErr.setErrorObject("MWMA0008I", chkObj, {btnDelete.Text})
                    objCommErr.alertErrorMsg(nowerr, Nothing)
                End If

            End If

        Catch ex As Exception

            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)

        Finally

            logs.MsgLog("MWMA0004I", msgArray, "")
            Me.Cursor = Cursors.Default
            Me.btnDelete.Enabled = True
            Me.btnSearch.Enabled = True

        End Try

    End Sub

    ''' <summary>
    ''' 年号コンボボックス変更時の処理
    ''' </summary>
    Private Sub cmbSeikyuGengo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSeikyuGengo.TextChanged, cmbSeikyuGengo.SelectedValueChanged

        ' Runs on both text and value changes. While the combo is being bound, SelectedValue can
        ' be the bound DataRowView itself, whose ToString is its type name. That case is skipped,
        ' so the year list is built only from a real era code.
        Try

            '初期表示処理時以外は実行される
            If cmbSeikyuGengo.SelectedValue.ToString <> "System.Data.DataRowView" Then

                Dim nengapi As New Publics.Share.Util.Common.nengappi_status
                '年号
                nengapi.gengo = cmbSeikyuGengo.SelectedValue
                'コンボに年の値をセット
                Publics.Share.Util.Common.setComboBoxKijyunNenData(cmbSeikyuNen, nengapi.gengo)
            End If
        Catch ex As Exception
            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the month list from the selected era and year, skipping the binding-time
    ''' DataRowView value just as the era handler does. When an era change refills cmbSeikyuNen and
    ''' alters its value, this handler then refreshes the months.
    ''' </summary>
    Private Sub cmbSeikyuNen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSeikyuNen.TextChanged, cmbSeikyuNen.SelectedValueChanged

        Try

            '初期表示処理時以外は実行される
            If cmbSeikyuNen.SelectedValue.ToString <> "System.Data.DataRowView" Then

                Dim nengapi As New Publics.Share.Util.Common.nengappi_status
                '年号
                nengapi.gengo = cmbSeikyuGengo.SelectedValue
                '年
                nengapi.year = cmbSeikyuNen.SelectedValue
                'コンボに月の値をセット
                Publics.Share.Util.Common.setComboBoxKijyunMonthData(cmbSeikyuTuki, nengapi, False)

            End If
        Catch ex As Exception
            Dim wmEx As WMException = New WMException(ex, "")
            wmEx.OutputErrInfo(rtbMessage, True)
        End Try

    End Sub

    ''' <summary>
    ''' データグリッドビュー(結果)ダブルクリック時の処理
    ''' </summary>
    Private Sub dgvKekka_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvKekka.CellDoubleClick

        Dim msgArray() As String = {logs.getMsgLogBtnName(Me.Text, Me.btnChange.Text)}
        logs.MsgLog("MWMA0003I", msgArray, "")

        ' Double-clicking a column header gives RowIndex -1, which the check below skips.
        Try
            'カラム以外がダブルクリック時に発生する場合があるので、
            'RowIndexが０以上の時に発生する処理を追加
            If e.RowIndex >= 0 Then
                '訂正処理
                ActionChange()
            End If
        Catch ex As Exception
            logs.MsgLog("MWMA0004I", msgArray, "")
        End Try

    End Sub

    ''' <summary>
    ''' レセプトファイル読込処理
    ''' </summary>
    ''' <returns>False:ファイルが存在しない True:ファイルが存在する</returns>
    ''' <remarks></remarks>
    Private Function ReadRezeptFile() As Boolean

        ' Returns True once every line after the header has been added to DtRezeptData. It returns
        ' False when opening, reading or converting a field throws, with the error already shown
        ' in rtbMessage. DtRezeptData must already have its columns from CreateRezeptDataDT.
        Dim FUNCTION_NAME As String = "電子レセプトファイル読込処理"
        Dim msgArray() As String = {FUNCTION_NAME}
        logs.DebugMsgLog("MWMA0001D", msgArray, "")

        Dim fr As Publics.Share.Util.FileReader = Nothing
        Try

            fr = OpenCSVFile(RezeptFilePath)

            While fr.Read()
                ' fr.Line is 0 for the first line, which is skipped as the header. Every later
                ' line becomes one table row.
                If fr.Line = 0 Then '1行目（ヘッダ部）を読込
                    '何もしない
                Else
                    setRowsRezeptTbl(fr, DtRezeptData)
                End If

            End While
            fr.close()

            Return True

        Catch ex As Exception
            Dim WMex As New WMException(ex, "")
            WMex.OutputErrInfo(rtbMessage, True)
            If fr IsNot Nothing Then fr.close()
            Return False
        Finally
            logs.DebugMsgLog("MWMA0002D", msgArray, "")

        End Try

    End Function

    ''' <summary>
    ''' 検索条件を取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSearchCondition() As String

        ' Builds a RowFilter expression, adding " AND " before each active condition and removing
        ' the first one at the end. Example: From 123, To 456 and cmbBunbenKbn value 1 give
        ' HOKENSHA_NO >= '     123' AND HOKENSHA_NO <= '     456' AND BUNBEN_KBN = '1'. With no
        ' condition the result is empty, and an empty RowFilter shows every row.
        Try
            Dim FUNCTION_NAME As String = "検索条件抽出処理"
            logs.DebugMsgLog("MWMA0001D", {FUNCTION_NAME}, "")
            Dim SearchAndCond As String = " AND "

            '変数
            GetSearchCondition = ""

            '保険者番号
            If txtHokenshaBangoFrom.Text <> "" Then
                ' PadLeft(8) pads with spaces, so 123 becomes five spaces plus 123. The test
                ' compares strings, so it lines up only with HOKENSHA_NO values stored with the
                ' same padding. A From value alone gives an exact match; a To value alone adds no
                ' condition.
                If txtHokenshaBangoTo.Text <> "" Then
                    GetSearchCondition = GetSearchCondition & SearchAndCond & _
                    "HOKENSHA_NO >= " & "'" & txtHokenshaBangoFrom.Text.PadLeft(8) & "'" & _
                    SearchAndCond & _
                    "HOKENSHA_NO <= " & "'" & txtHokenshaBangoTo.Text.PadLeft(8) & "'"
                Else
                    GetSearchCondition = GetSearchCondition & SearchAndCond & _
                    "HOKENSHA_NO = " & "'" & txtHokenshaBangoFrom.Text.PadLeft(8) & "'"
                End If

            End If

            '分娩区分
            If cmbBunbenKbn.SelectedValue <> "" Then
                GetSearchCondition = GetSearchCondition & SearchAndCond & _
                                     "BUNBEN_KBN" & " = " & "'" & cmbBunbenKbn.SelectedValue & "'"
            End If

            '制度区分
            If cmbSeidoKbn.SelectedValue <> "" Then
                GetSearchCondition = GetSearchCondition & SearchAndCond & _
                                     "KANYUSEIDO_KBN" & " = " & "'" & cmbSeidoKbn.SelectedValue & "'"
            End If

            '提出先
            If cmbTeisyutsusaki.SelectedValue <> "" Then
                GetSearchCondition = GetSearchCondition & SearchAndCond & _
                                     "TEISYUTSUSAKI_CD" & " = " & "'" & cmbTeisyutsusaki.SelectedValue & "'"
            End If

            '先頭に' AND 'が残っている場合、削除する
            GetSearchCondition = System.Text.RegularExpressions.Regex.Replace(GetSearchCondition, "^" + SearchAndCond, "")

            Return GetSearchCondition

        Catch ex As Exception
            Dim WMex As New WMException(ex, "")
            ' Errors are rethrown as WMException for the calling handler's Catch to show in
            ' rtbMessage.
            Throw WMex
        End Try

    End Function

    ''' <summary>
    ''' 更新データの登録、更新処理
    ''' </summary>
    Public Shared Function OutPutEditDataToCsv(ByRef dttable As DataTable, _
                                               ByVal logs As Publics.Share.Util.LogComposer) As Boolean
        ' Writes every row of dttable, in table order, to RezeptFilePath as columns 0 to 30 joined
        ' with commas, the same field order setRowsRezeptTbl reads. The _DISP columns from 31 on
        ' are not written. Empty integer cells are DBNull and come out as empty fields. An empty
        ' table still makes one WriteAdd call with an empty line.
        Dim FUNCTION_NAME As String
        Dim strArray() As String

        '更新データファイルの書込処理
        Try
            FUNCTION_NAME = "更新データ書込処理"
            strArray = {FUNCTION_NAME}
            logs.DebugMsgLog("MWMA0001D", strArray, "")

            Dim added As Boolean = False

            Dim cnt As Integer = dttable.Rows.Count
            If cnt = 0 Then
                added = False
                Dim rowStr As String = ""
                If WriteAdd(RezeptFilePath, rowStr, added, ENCODING, "") = False Then
                    Return False
                End If
            Else

                For i As Integer = 0 To cnt - 1
                    Dim dr As DataRow = dttable.Rows(i)
                    Dim rowStr As String = ""

                    '行の読込処理
                    For j As Integer = 0 To 30
                        If j = 0 Then
                            rowStr = rowStr & dr(j).ToString
                        Else
                            rowStr = rowStr & "," & dr(j).ToString
                        End If

                    Next

                    ' added is False only for the first row and True for every later row, so
                    ' WriteAdd can tell the first line from the rest.
                    If i > 0 Then
                        added = True
                    End If

                    ' A failed write returns False at once, and lines already written stay in the
                    ' file.
                    If WriteAdd(RezeptFilePath, rowStr, added, ENCODING, "") = False Then
                        Return False
                    End If
                Next
            End If

            logs.DebugMsgLog("MWMA0002D", strArray, "")

            Return True

        Catch ex As Exception
            Dim WMex As New WMException(ex, "")
            Throw WMex
        End Try


    End Function

    ''' <summary>
    ''' Runs half-width and numeric checks on both HokenshaBango boxes, then FromToCheck on the
    ''' pair. All errors are collected and shown together, and the result is False if there were
    ''' any.
    ''' </summary>
    Public Function InputCheck() As Boolean

        Try
            Dim FUNCTION_NAME As String = "入力チェック処理"
            Dim msgArray() As String = {FUNCTION_NAME}
            logs.DebugMsgLog("MWMA0001D", msgArray, "")

            Dim rtn As Boolean = True
            rtbMessage.Lines = {}

            Dim checkInput As New List(Of String)
            Dim selectCD As New List(Of Common.codeProparties)
            Dim MikanCharList As New List(Of String)

            Dim ErrList As New List(Of CommErr.err_object)

            Dim hokenNo_from_object As New Publics.Share.Util.FormatCheckMod.err_check_object
            Dim hokenNo_to_object As New Publics.Share.Util.FormatCheckMod.err_check_object
            Dim cmnErr As New CommErr
            ' Clears error marks left on the form by a previous check before new errors are
            ' collected.
            cmnErr.resetError(Me)
            checkInput.Clear()
            checkInput.Add(Publics.Share.Util.FormatCheckMod.HANKAKU_CHECK)
            checkInput.Add(Publics.Share.Util.FormatCheckMod.NUMBER_CHECK)

            ' 保険者番号
            hokenNo_from_object = objCommErr.getCheckObject(txtHokenshaBangoFrom, "保険者番号(自)")
            ErrList = Publics.Share.Util.FormatCheckMod.formatCheck(ErrList, checkInput, hokenNo_from_object, Nothing)
            hokenNo_to_object = objCommErr.getCheckObject(txtHokenshaBangoTo, "保険者番号(至)")
            ErrList = Publics.Share.Util.FormatCheckMod.formatCheck(ErrList, checkInput, hokenNo_to_object, Nothing)
            ' The count taken before FromToCheck shows whether the range check itself added an
            ' error. Only then are both boxes coloured pink, on top of the marks setError applies.
            Dim cntErr As Integer = ErrList.Count

            ErrList = Publics.Share.Util.FormatCheckMod.FromToCheck(ErrList, hokenNo_from_object, hokenNo_to_object)
            If cntErr < ErrList.Count Then
                '背景色変更
                txtHokenshaBangoFrom.BackColor = Color.Pink
                txtHokenshaBangoTo.BackColor = Color.Pink
            End If

            If ErrList.Count > 0 Then
                cmnErr.setErrorMsg(ErrList, rtbMessage)
                cmnErr.setError(ErrList, Me)

                logs.DebugMsgLog("MWMA0002D", msgArray, "")
                rtn = False
            End If

            logs.DebugMsgLog("MWMA0002D", msgArray, "")
            Return rtn

        Catch ex As Exception
            Dim WMex As New WMException(ex, "")
            Throw WMex
        End Try

    End Function

    ''' <summary>
    ''' デフォルト情報を表示する
    ''' </summary>
    Public Sub DefaultForm()

        ' Also used by the Clear button. CommInfo.SeikyuNenGetu is read as yyyyMM, so "201504"
        ' gives year "2015" and month "04". The GetWareki_CD result is split by position:
        ' character 1 for the era, 2 to 3 for the year, 4 to 5 for the month.
        Try
            Dim FUNCTION_NAME As String = "デフォルト値設定処理"
            Dim msgArray() As String = {FUNCTION_NAME}
            logs.DebugMsgLog("MWMA0001D", msgArray, "")

            Dim nengapi As New Publics.Share.Util.Common.nengappi_status
            Dim strWareki_CD As String = ""
            '年月の設定
            '請求年月の年月求．→和暦で取得する
            nengapi.year = Mid(CommInfo.SeikyuNenGetu, 1, 4)
            nengapi.month = Mid(CommInfo.SeikyuNenGetu, 5, 2)
            strWareki_CD = GetWareki_CD(nengapi)
            '年号
            cmbSeikyuGengo.SelectedValue = Mid(strWareki_CD, 1, 1)
            Common.setDefaultColor(cmbSeikyuGengo)
            '年
            cmbSeikyuNen.SelectedValue = Mid(strWareki_CD, 2, 2)
            Common.setDefaultColor(cmbSeikyuNen)
            '月
            cmbSeikyuTuki.SelectedValue = Mid(strWareki_CD, 4, 2)
            Common.setDefaultColor(cmbSeikyuTuki)

            '分娩区分
            cmbBunbenKbn.SelectedValue = ""
            '制度区分
            cmbSeidoKbn.SelectedValue = ""
            '保険者番号（From）
            txtHokenshaBangoFrom.Text = ""
            Common.setDefaultColor(txtHokenshaBangoFrom)
            '保険者番号（To）
            txtHokenshaBangoTo.Text = ""
            Common.setDefaultColor(txtHokenshaBangoTo)
            '提出先
            cmbTeisyutsusaki.SelectedValue = ""

            ' 検索結果をクリア
            dgvKekka.DataSource = Nothing
            lblHitKensu.Text = DEFUALT_SEARCH_COUNT_ZERO

            ' メッセージ クリア
            rtbMessage.Lines = {}
            ' Print is disabled here as well, though clearing DataSource above already disables it
            ' through DataSourceChanged.
            btnPrint.Enabled = False
            logs.DebugMsgLog("MWMA0002D", msgArray, "")
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' テーブルに行を追加
    ''' </summary>
    ''' <param name="fr">FileReader</param>
    ''' <param name="dt">追加先のデータテーブル</param>
    ''' <remarks></remarks>
    Public Sub setRowsRezeptTbl(ByVal fr As Publics.Share.Util.FileReader, ByRef dt As DataTable)
        ' Adds an empty row, then fills it from CSV fields 0 to 30 of the current line. Coded
        ' fields also get a display text from getCodeName, and both dates get a GetDISP_GYYMMDD
        ' copy, in the _DISP columns.
        Try
            dt.Rows.Add()
            With dt.Rows(dt.Rows.Count - 1)
                '提出先区分
                .Item("TEISYUTSUSAKI_CD") = SetData(fr, 0)
                .Item("TEISYUTSUSAKI_DISP") = getCodeName("CWBA009", SetData(fr, 0), "1", "1")
                '保険者番号
                .Item("HOKENSHA_NO") = SetData(fr, 1)
                '請求年月
                .Item("SEIKYU_YM") = SetData(fr, 2)
                '分娩区分
                .Item("BUNBEN_KBN") = SetData(fr, 3)
                .Item("BUNBEN_KBN_DISP") = getCodeName("CWBA003", SetData(fr, 3), "2", "1")
                '医療機関コード（自施設の機関コード）
                .Item("IRYOKIKAN_NO") = SetData(fr, 4)
                '分娩管理番号
                .Item("BUNBENKANRI_NO") = SetData(fr, 5)
                '加入制度区分
                .Item("KANYUSEIDO_KBN") = SetData(fr, 6)
                .Item("KANYUSEIDO_KBN_DISP") = getCodeName("CWBA004", SetData(fr, 6), "1", "1")
                '本人家族区分
                .Item("HON_KAZOK_KBN") = SetData(fr, 7)
                .Item("HON_KAZOK_KBN_DISP") = getCodeName("CWBA005", SetData(fr, 7))
                '被保険者記号
                .Item("HIHOKENSYA_KIGO") = SetData(fr, 8)
                '被保険者番号
                .Item("HIHOKENSYA_BNGO") = SetData(fr, 9)
                '妊婦氏名
                .Item("NINPU_SIMEI") = SetData(fr, 10)
                '妊婦生年月日
                .Item("SEINEN_YMD") = SetData(fr, 11)
                .Item("SEINEN_YMD_DISP") = GetDISP_GYYMMDD(SetData(fr, 11))
                '在胎週数
                If SetData(fr, 12) <> "" Then
                    ' Integer columns are set only when the field is not empty and stay DBNull
                    ' otherwise. Text that cannot convert to Int32 throws, which ends the read
                    ' with ReadRezeptFile returning False.
                    .Item("ZAITAI_SHUSU") = SetData(fr, 12)
                End If
                '出産年月日
                .Item("SHUSAN_YMD") = SetData(fr, 13)
                .Item("SHUSAN_YMD_DISP") = GetDISP_GYYMMDD(SetData(fr, 13))
                '死産有無
                .Item("SHIZAN_UM") = SetData(fr, 14)
                .Item("SHIZAN_UM_DISP") = getCodeName("CWBA006", SetData(fr, 14), "1", "1")
                '出産数量
                If SetData(fr, 15) <> "" Then
                    .Item("SHUSAN_SU") = SetData(fr, 15)
                End If
                '入院日数
                If SetData(fr, 16) <> "" Then
                    .Item("NYUIN_NISU") = SetData(fr, 16)
                End If
                '産科医療制度加入区分
                .Item("SANKAIRYO_BUNBENKBN") = SetData(fr, 17)
                .Item("SANKAIRYO_BUNBENKBN_DISP") = getCodeName("CWBA008", SetData(fr, 17), "1", "1")
                '入院料金
                If SetData(fr, 18) <> "" Then
                    ' The amount fields go through Val before storing, so each column gets the
                    ' numeric value at the start of the text, e.g. "3500" gives 3500.
                    .Item("NYUIN_RYO") = Val(SetData(fr, 18))
                End If
                '室料差額
                If SetData(fr, 19) <> "" Then
                    .Item("SITURYO_SAGAKU") = Val(SetData(fr, 19))
                End If
                '分娩介助料
                If SetData(fr, 20) <> "" Then
                    .Item("BUNBENKAIJO_RYO") = Val(SetData(fr, 20))
                End If
                '分娩料
                If SetData(fr, 21) <> "" Then
                    .Item("BUNBEN_RYO") = Val(SetData(fr, 21))
                End If
                '新生児哺育料
                If SetData(fr, 22) <> "" Then
                    .Item("SINSEIJI_HOIKURYO") = Val(SetData(fr, 22))
                End If
                '検査及び薬剤料
                If SetData(fr, 23) <> "" Then
                    .Item("KENSAYAKUZAI_RYO") = Val(SetData(fr, 23))
                End If
                '処置及び手当料
                If SetData(fr, 24) <> "" Then
                    .Item("SYOCHITEATE_RYO") = Val(SetData(fr, 24))
                End If
                '産科医療補償制度掛金
                If SetData(fr, 25) <> "" Then
                    .Item("SANKAIRYO_HOSYO") = Val(SetData(fr, 25))
                End If
                'その他
                If SetData(fr, 26) <> "" Then
                    .Item("SONOTA") = Val(SetData(fr, 26))
                End If
                '一部負担金額
                If SetData(fr, 27) <> "" Then
                    .Item("ICHIBUFUTAN_KIN") = Val(SetData(fr, 27))
                End If
                '妊婦合計額
                If SetData(fr, 28) <> "" Then
                    .Item("NINPU_GOKEIKIN") = Val(SetData(fr, 28))
                End If
                '代理受取額
                If SetData(fr, 29) <> "" Then
                    .Item("DAIRI_UKETORIGAK") = Val(SetData(fr, 29))
                End If
                '備考
                .Item("BIKO") = SetData(fr, 30)
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' レセプトデータテーブルのスキーマを作成する
    ''' </summary>
    ''' <param name="dtTable">作成先のデータテーブル</param>
    ''' <remarks></remarks>
    Public Shared Sub CreateRezeptDataDT(ByVal dtTable As DataTable)
        ' Column order matters: positions 0 to 30 match the CSV fields read by setRowsRezeptTbl
        ' and written by OutPutEditDataToCsv, and the _DISP columns must stay after them. Being
        ' Shared, it can be called without a form instance.
        Try

            dtTable.Columns.Add("TEISYUTSUSAKI_CD", System.Type.GetType("System.String"))
            dtTable.Columns.Add("HOKENSHA_NO", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SEIKYU_YM", System.Type.GetType("System.String"))
            dtTable.Columns.Add("BUNBEN_KBN", System.Type.GetType("System.String"))
            dtTable.Columns.Add("IRYOKIKAN_NO", System.Type.GetType("System.String"))
            dtTable.Columns.Add("BUNBENKANRI_NO", System.Type.GetType("System.String"))
            dtTable.Columns.Add("KANYUSEIDO_KBN", System.Type.GetType("System.String"))
            dtTable.Columns.Add("HON_KAZOK_KBN", System.Type.GetType("System.String"))
            dtTable.Columns.Add("HIHOKENSYA_KIGO", System.Type.GetType("System.String"))
            dtTable.Columns.Add("HIHOKENSYA_BNGO", System.Type.GetType("System.String"))
            dtTable.Columns.Add("NINPU_SIMEI", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SEINEN_YMD", System.Type.GetType("System.String"))
            ' Int32 columns hold DBNull when the matching CSV field is empty.
            dtTable.Columns.Add("ZAITAI_SHUSU", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("SHUSAN_YMD", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SHIZAN_UM", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SHUSAN_SU", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("NYUIN_NISU", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("SANKAIRYO_BUNBENKBN", System.Type.GetType("System.String"))
            dtTable.Columns.Add("NYUIN_RYO", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("SITURYO_SAGAKU", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("BUNBENKAIJO_RYO", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("BUNBEN_RYO", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("SINSEIJI_HOIKURYO", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("KENSAYAKUZAI_RYO", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("SYOCHITEATE_RYO", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("SANKAIRYO_HOSYO", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("SONOTA", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("ICHIBUFUTAN_KIN", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("NINPU_GOKEIKIN", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("DAIRI_UKETORIGAK", System.Type.GetType("System.Int32"))
            dtTable.Columns.Add("BIKO", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SEINEN_YMD_DISP", System.Type.GetType("System.String"))
            dtTable.Columns.Add("BUNBEN_KBN_DISP", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SHUSAN_YMD_DISP", System.Type.GetType("System.String"))
            dtTable.Columns.Add("KANYUSEIDO_KBN_DISP", System.Type.GetType("System.String"))
            dtTable.Columns.Add("HON_KAZOK_KBN_DISP", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SHIZAN_UM_DISP", System.Type.GetType("System.String"))
            dtTable.Columns.Add("SANKAIRYO_BUNBENKBN_DISP", System.Type.GetType("System.String"))
            dtTable.Columns.Add("TEISYUTSUSAKI_DISP", System.Type.GetType("System.String"))

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' 検索条件を設定する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function setSearchCondition() As SearchCondition

        ' SearchSeikyu holds the raw era, year and month codes joined together, not the converted
        ' month value used for the file path.
        Dim Condition As New SearchCondition
        Condition.SearchSeikyu = cmbSeikyuGengo.SelectedValue & cmbSeikyuNen.SelectedValue & cmbSeikyuTuki.SelectedValue

        Condition.SearchSeidoKbn = cmbSeidoKbn.SelectedValue
        Condition.SearchBunbenKbn = cmbBunbenKbn.SelectedValue
        Condition.SearchHokenNoFrom = txtHokenshaBangoFrom.Text
        Condition.SearchHokenNoTo = txtHokenshaBangoTo.Text
        Condition.SearchTeisyutusakiCd = cmbTeisyutsusaki.SelectedValue

        Return Condition

    End Function

    ''' <summary>
    ''' Returns replacement when value is empty according to Common.isEmpty, and value otherwise.
    ''' </summary>
    Public Function nvl(ByVal value As String, ByVal replacement As String) As String
        If Common.isEmpty(value) = True Then
            value = replacement
        End If

        Return value
    End Function

    Private Sub frmSearchData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Enter moves focus to the next control and Shift+Enter to the previous one; only Shift
        ' alone counts as backward, so Ctrl+Shift+Enter still moves forward. SelectNextControl
        ' visits tab stops only, enters nested containers and wraps around. Handled keeps the
        ' Enter from reaching the control.
        If e.KeyCode = Keys.Enter Then
            'Shiftキーとの同時操作（True:Shiftと同時押しされていない場合）
            Dim forward As Boolean = e.Modifiers <> Keys.Shift
            Me.SelectNextControl(Me.ActiveControl, forward, True, True, True)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' 画面カラーテーマ対応
    ''' </summary>
    Private Sub WindowColorEdit()

        '制限のあるカラーテーマ時以外
        If Not CodeIdWMConstants.SYSTEM_COLOR_DEFAULT.Equals(CommWMInfo.ColorVersion) Then
            'フォーム/グループ/ラベル背景
            Me.BackColor = Color.FromName(Publics.Share.Util.CommInfo.WindowBaseColor)
            ' Every colour here is looked up by name with Color.FromName from CommInfo settings.
            ' When ColorVersion equals SYSTEM_COLOR_DEFAULT, none of them are applied and the
            ' designer colours stay.
            gpbJyoken.BackColor = Color.FromName(Publics.Share.Util.CommInfo.WindowBaseColor)
            gpbMessage.BackColor = Color.FromName(Publics.Share.Util.CommInfo.WindowBaseColor)
            rtbMessage.BackColor = Color.FromName(Publics.Share.Util.CommInfo.WindowBaseColor)
            UserStatusBar1.BackGroundColor = Color.FromName(Publics.Share.Util.CommInfo.WindowBaseColor)

            'ボタン
            btnSearch.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonFontColor)
            btnClear.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonFontColor)
            btnChange.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonFontColor)
            btnDelete.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonFontColor)
            btnPrint.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonFontColor)
            btnBack.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonFontColor)
            btnSearch.BackColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonBackColor)
            btnClear.BackColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonBackColor)
            btnChange.BackColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonBackColor)
            btnDelete.BackColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonBackColor)
            btnPrint.BackColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonBackColor)
            btnBack.BackColor = Color.FromName(Publics.Share.Util.CommInfo.ButtonBackColor)

            'グループタイトル
            gpbJyoken.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupTitleFontColor)
            gpbMessage.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupTitleFontColor)

            'グループ文字
            lblSeikyuNengetu.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)
            Label1.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)
            Label2.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)
            lblSeikyuNen.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)
            lblSeikyuTuki.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)
            Label10.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)
            lblJyukyuSikakuBango.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)
            Label3.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.WindowGroupFontColor)

            'テーブル
            dgvKekka.ColumnHeadersDefaultCellStyle.BackColor = Color.FromName(Publics.Share.Util.CommInfo.TableColumnColor)
            dgvKekka.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.TableHeaderFontColor)
            dgvKekka.DefaultCellStyle.ForeColor = Color.FromName(Publics.Share.Util.CommInfo.TableFontColor)
            dgvKekka.BackgroundColor = Color.FromName(Publics.Share.Util.CommInfo.TableRowColor)

        End If

    End Sub


End Class
