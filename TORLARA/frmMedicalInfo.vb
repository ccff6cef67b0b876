' Loads, edits, checks and saves one record of basic information about a medical institution,
' stored as a comma-separated line in a file under MedicalInfoDirectory. Load applies the window
' colors, fills the prefecture and department combo boxes, clears the text boxes, and then reads
' the file if it exists. Each non-blank line that does not start with a quote mark is split into
' five fields and copied into the controls, so the last such line wins. The confirm button runs
' the single-item checks and then the cross-item checks, and writes only when both pass. It saves
' the same five values, in the same order, to the file path that Load assigned.
Imports Publics.Share.Util
Imports Publics.Share.Util.Common
Imports Publics.Share.Util.CommErr
Imports Publics.Share.Util.CommInfo
Imports Publics.Share.WM.Util
Imports Publics.Share.WM.Util.CommWMInfo
Imports System.IO

Partial Public Class frmMedicalInfo
    Inherits Publics.Share.Util.CommonForm

    Private logs As New Publics.Share.Util.LogComposer   'ログ出力用クラス
    ''' <summary>
    ''' Shared error helper used by the initial display, the confirm and back handlers, and
    ''' SoukanCheck. TankoumokuCheck creates its own instance instead.
    ''' </summary>
    Dim commErrObj As New CommErr
    ''' <summary>
    ''' Stays empty until Load builds the path. medicalInfoFileMake writes to this same path, so the
    ''' file that was read is the one that gets overwritten.
    ''' </summary>
    Private filePath As String = "" '医療機関等基本情報ファイル出力パス

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frm_MedicalInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '@ログクラス.機能ID　←　機能IDを格納
        logs.FuncId = "WMA900"

        '@ログクラス.MSGログ出力(メッセージID,引数)      '開始メッセージ出力
        Dim args As String() = {Me.Text}
        ' args holds only the form title and is declared before the Try. The Finally block can
        ' therefore log the matching end message even when loading fails.
        logs.MsgLog("MWMA0003I", args, "")

        Try
            Dim line As String              '読み込んだ行
            Dim data() As String            '作成した行データ
            Dim reader As StreamReader      '読み込みデータ

            'ウィンドウカラー有無チェック
            WindowColorEdit()

            ' フォーム項目を初期表示する。                        
            syokiHyoji()

            ' The same path is used for reading here and for writing on confirm.
            filePath = MedicalInfoDirectory & "\" & MedicalInfoFileID

            'ファイル存在チェック(存在する場合はファイル読込)
            If CheckFileExist(filePath) Then
                'ファイル読込
                reader = New System.IO.StreamReader(filePath, ENCODING)
                ' Using disposes the reader even if a field assignment below throws partway
                ' through the file.
                Using reader
                Do Until reader.EndOfStream
                    line = reader.ReadLine()
                    '空行・コメント行以外を読み込む
                    If Not isEmpty(line) AndAlso Not line.StartsWith("'") Then
                        ' Split does no quote handling. A line with fewer than five fields makes
                        ' data(n) throw IndexOutOfRangeException, which the generic Catch reports
                        ' in rtbMessage.
                        data = line.Split(","c)
                        '項目にセット
                        cmbFuken.SelectedValue = data(0)
                        txtKikanCD.Text = data(1)
                        cmbKabetu.SelectedValue = data(2)
                        txtBunbenKikancd.Text = data(3)
                        txtKikanName.Text = data(4)
                    End If
                Loop
                reader.Close()
                End Using
            End If

            'エンターキー押下時の動作を定義
            Me.KeyPreview = True
            ' The handler is attached inside Load after the file has been read. Because KeyPreview
            ' is True, the form receives Enter before the focused control does.
            AddHandler Me.KeyDown, AddressOf frmMedicalInfo_KeyDown

        Catch ex As WMException
            '実行中に警告または障害が起きた場合の処理(処理を中断)
            ex.OutputErrInfo(rtbMessage, True)
        Catch ex As Exception
            '未知のエラーの場合は、重度の障害を意味する実行時エラーとみなし、システム側のエラー情報付きの例外を発生させる
            Dim wmex As WMException = New WMException(ex, "")
            ' Any other exception is wrapped so that both catch paths report through rtbMessage in
            ' the same way.
            wmex.OutputErrInfo(rtbMessage, True)
        Finally

            '@ログクラス.MSGログ出力(メッセージID,引数)    '終了メッセージ出力
            logs.MsgLog("MWMA0004I", args, "")

        End Try
    End Sub

    ''' <summary>
    ''' 確定ボタン押下処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnKakutei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKakutei.Click

        Dim args As String()    '編集用メッセージ
        Dim types() As String
        Dim result As Integer

        '@ログクラス.MSGログ出力(メッセージID,引数)     '開始メッセージ出力
        args = {logs.getMsgLogBtnName(Me.Text, btnKakutei.Text)}
        ' args carries the button name so the start and end messages identify which button was
        ' pressed.
        logs.MsgLog("MWMA0003I", args, "")

        ' The same one-element argument is passed to the success message and to the failure
        ' message and log.
        types = {"医療機関等基本情報"}

        Try
            '入力チェック(エラーがある場合、処理終了)
            If Not nyuryokuCheck() Then
                '@ログクラス.MSGログ出力(メッセージID,引数)     '終了メッセージ出力(任意)
                logs.MsgLog("MWMA0004I", args, "")
                ' Exit Sub inside a Try still runs the Finally block, so on a validation failure
                ' the end message is logged here and again in Finally.
                Exit Sub
            End If

            ' 医療機関基本情報ファイル出力を行う
            Dim fileMade As Boolean
            ' The result is WriteAdd's return value. Template or I/O failures do not return False;
            ' they throw and reach the Catch below.
            fileMade = medicalInfoFileMake()

            If fileMade Then     '1件でも正常な出力
                result = alertMsg("MWMA0006I", types)
                '@画面項目状態復元
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                ' The form closes with DialogResult OK only after a successful write.
                Me.Close()
            Else
                '対象ファイルが存在しない場合、退避ファイルから検索失敗の為、ログ出力のみ行い続行
                logs.MsgLog("MWMA0105E", types, "")

                ' Nothing is passed as the check object because this error does not belong to any
                ' single control.
                Dim errObject As CommErr.err_object = commErrObj.setErrorObject("MWMA0105E", Nothing, types)
                commErrObj.alertErrorMsg(errObject, Nothing)
                ' The form closes without setting DialogResult, so a modal caller sees the default
                ' result rather than OK.
                Me.Close()
            End If

        Catch ex As Exception
            'エラーの場合は、重度の障害を意味する実行時エラーとみなし、システム側のエラー情報付きの例外を発生させる
            Dim wmex As WMException = New WMException(ex, "")
            ' This also receives the IOException that medicalInfoFileMake rethrows with the
            ' MWMA0102E text, and the missing-template exception.
            wmex.OutputErrInfo(rtbMessage, True)
        Finally
            '@ログクラス.MSGログ出力(メッセージID,引数)     '終了メッセージ出力
            logs.MsgLog("MWMA0004I", args, "")
        End Try

    End Sub

    ''' <summary>
    ''' 戻るボタン押下処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Dim args As String()    '編集用メッセージ

        '@ログクラス.MSGログ出力(メッセージID,引数)     '開始メッセージ出力
        args = {logs.getMsgLogBtnName(Me.Text, btnBack.Text), frmMenu.Text}
        ' The transition message takes two arguments: the button label and the menu form's title.
        logs.MsgLog("MWMA0005I", args, "")

        ' args is reassigned to the title alone so the end message matches the format used by the
        ' other handlers.
        args = {Me.Text}
        '@ログクラス.MSGログ出力(メッセージID,引数)     '終了メッセージ出力(任意)
        logs.MsgLog("MWMA0004I", args, "")

        Try

            Me.Close()
            ' btnBack.DialogResult is set to Cancel in syokiHyoji, so a modal caller sees Cancel
            ' when this button is used.
            Dispose()
        Catch ex As Exception
            'エラーの場合は、重度の障害を意味する実行時エラーとみなし、システム側のエラー情報付きの例外を発生させる
            Dim wmex As WMException = New WMException(ex, "")
            wmex.OutputErrInfo(rtbMessage, True)
        End Try

    End Sub

    ''' <summary>
    ''' 初期表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub syokiHyoji()

        '@ログクラス.MSGログ出力(メッセージID,引数)     '開始メッセージ出力
        Dim logMessage As String = "初期表示"
        Dim types() As String = {logMessage}
        ' types is reused for both the start log and the end log of the initial display.
        logs.DebugMsgLog("MWMA0003I", types, "")

        'エラーメッセージクリアー
        commErrObj.resetErrorMsg(rtbMessage)

        'コンボボックスに項目を表示する
        Dim codeList As List(Of codeProparties)

        codeList = getCodeList("CWBA000", "0", "1")
        ' The prefecture list comes from code list CWBA000. The department combo below uses
        ' CWBA002, the same list TankoumokuCheck accepts as valid values.
        setComboBoxData(cmbFuken, codeList, True, "")

        codeList = getCodeList("CWBA002", "0", "1")
        setComboBoxData(cmbKabetu, codeList, False, "")

        '空文字を設定
        txtKikanCD.Text = ""
        txtKikanName.Text = ""
        ' The text boxes are cleared before Load reads the file, so they stay blank when no file
        ' exists.
        txtBunbenKikancd.Text = ""
        'キャンセルボタンをデフォルト値としてセット
        btnBack.DialogResult = Windows.Forms.DialogResult.Cancel

        '@ログクラス.MSGログ出力(メッセージID,引数)     '終了メッセージ出力
        logs.MsgLog("MWMA0004I", types, "")
    End Sub

    ''' <summary>
    ''' 医療機関等基本情報ファイル出力
    ''' </summary>
    ''' <returns>true:成功 false:失敗</returns>
    ''' <remarks></remarks>
    Private Function medicalInfoFileMake() As Boolean
        Dim logMessage As String = "医療機関等基本情報作成"   'ログ出力用部分メッセージ
        Dim types() As String
        '@ログクラス.MSGログ出力(メッセージID,引数)     '開始メッセージ出力
        types = {logMessage}
        ' types stays set for the end message in Finally, which runs on success and on error.
        logs.DebugMsgLog("MWMA0003I", types, "")

        Try
            '出力先ディレクトリの設定を行う。
            Dim outDirectory As String = MedicalInfoDirectory
            '医療機関等基本情報ディレクトリ作成
            makeDirectory(outDirectory)

            Dim outLine As String = ""   '出力用テキスト
            ' The field order matches data(0) through data(4) in Load, so a saved file reads back
            ' into the same controls. An unset SelectedValue concatenates as an empty string.
            outLine = outLine & cmbFuken.SelectedValue & "," & txtKikanCD.Text & "," & cmbKabetu.SelectedValue & "," & _
                        txtBunbenKikancd.Text & "," & txtKikanName.Text

            'テンプレートファイルが存在しない場合は、例外を発生させる
            Dim templatePath As String = TmplateDirectory & "\FWBA002.csv"
            If Not CheckFileExist(templatePath) Then
                ' This is a plain Exception, not an IOException, so it skips the Catch below and
                ' reaches btnKakutei_Click's generic handler.
                Throw New Exception("指定のテンプレートファイルが存在しません(" & templatePath & ")")
            End If

            '作成ファイル名に同一ファイル名が存在した場合は上書きする
            Return WriteAdd(filePath, outLine, False, ENCODING, templatePath)

        Catch ex As IOException
            Dim errObject As CommErr.err_object         'エラーメッセージオブジェクト

            Dim errTypes As String() = {"医療機関等基本情報"}
            ' Nothing is passed as the check object, so the error is not tied to a control.
            errObject = commErrObj.setErrorObject("MWMA0102E", Nothing, errTypes)

            ' The original exception is kept as InnerException, and the message is replaced by the
            ' MWMA0102E text.
            Throw New IOException(errObject.errMessage, ex)
        Finally
            '@ログクラス.MSGログ出力(メッセージID,引数)     '終了メッセージ出力
            logs.MsgLog("MWMA0004I", types, "")
        End Try

    End Function

#Region "入力チェック関連"
    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <returns>true:成功 false:失敗</returns>
    ''' <remarks></remarks>
    Private Function nyuryokuCheck() As Boolean
        Dim types() As String
        Dim logMessage As String = "入力チェック処理"

        '@ログクラス.MSGログ出力(メッセージID,引数)     '開始メッセージ出力
        types = {logMessage}

        ' types is reused for the MWMA0002D end log on each of the three return paths.
        logs.DebugMsgLog("MWMA0001D", types, "")

        ' エラー情報格納用配列
        Dim errObjectList As New List(Of CommErr.err_object)

        '単項目チェック
        errObjectList = TankoumokuCheck(errObjectList)

        ' If any single-item error exists, the method returns before the cross-item checks run.
        ' SoukanCheck therefore only ever receives an empty list and values that passed
        ' formatting.
        If errObjectList.Count > 0 Then
            'コントロールの背景色を変更
            commErrObj.setErrorMsg(errObjectList, rtbMessage)
            commErrObj.setError(errObjectList, Me)
            '@ログクラス.MSGログ出力(メッセージID,引数)     '処理正常終了ログ(任意)
            logs.DebugMsgLog("MWMA0002D", types, "")

            Return False '<<戻り値
        End If

        '相関項目チェック
        errObjectList = SoukanCheck(errObjectList)

        If errObjectList.Count > 0 Then
            'コントロールの背景色を変更
            commErrObj.setErrorMsg(errObjectList, rtbMessage)
            commErrObj.setError(errObjectList, Me)
            '@ログクラス.MSGログ出力(メッセージID,引数)     '処理正常終了ログ(任意)
            logs.DebugMsgLog("MWMA0002D", types, "")

            Return False '<<戻り値
        End If

        '@ログクラス.MSGログ出力(メッセージID,引数)     '処理正常終了ログ(任意)
        logs.DebugMsgLog("MWMA0002D", types, "")

        ' True means neither stage added an error object.
        Return True

    End Function

    ''' <summary>
    ''' 単項目チェック
    ''' </summary>
    ''' <returns>エラー情報リスト</returns>
    ''' <remarks></remarks>
    Private Function TankoumokuCheck(ByVal errObjectList As List(Of CommErr.err_object)) As List(Of CommErr.err_object)
        Dim checkErr As New CommErr

        'エラーメッセージを消去
        checkErr.resetErrorMsg(rtbMessage)
        ' Old messages and error marks are cleared before rechecking, so only this run's errors
        ' remain on screen.
        checkErr.resetError(Me)

        Dim formatList As New List(Of String)          'チェックリスト
        Dim codeList As List(Of codeProparties)     'コードリスト
        Dim keyList As New List(Of String)

        Dim keyCheckObj As FormatCheckMod.err_check_object      'チェック用オブジェクト

        keyList.Clear()

        'コードリストを設定
        codeList = getCodeList("CWBA002", "0", "1")

        'チェックリストに追加
        For i As Integer = 0 To codeList.Count - 1
            ' The department is valid only if its value is one of the CWBA002 codes, which are the
            ' same codes offered by cmbKabetu.
            keyList.Add(codeList(i).codeVlue)
        Next

        '@コンボボックス.背景色←白(赤なしパターン)
        setDefaultColor(cmbKabetu)
        'チェックオブジェクト設定
        keyCheckObj = checkErr.getCheckObject(cmbKabetu, "科別")
        ' The department gets a code-membership check but no HISSU_CHECK entry.
        errObjectList = codeCheck(errObjectList, keyList, keyCheckObj)

        ' formatList is cleared before each field so that one field's rules do not carry over to
        ' the next.
        formatList.Clear()
        formatList.Add(HISSU_CHECK)

        '@コンボボックス.背景色←白(赤なしパターン)
        setDefaultColor(cmbFuken)
        keyCheckObj = checkErr.getCheckObject(cmbFuken, "都道府県")
        ' The prefecture is checked only for HISSU_CHECK.
        errObjectList = formatCheck(errObjectList, formatList, keyCheckObj, Nothing)

        formatList.Clear()
        formatList.Add(HISSU_CHECK)
        formatList.Add(FIXED_LENGTH_CHECK)
        ' The value after FIXED_LENGTH_CHECK is its length argument, so the two entries must stay
        ' adjacent.
        formatList.Add("7")
        formatList.Add(HANKAKU_CHECK)
        formatList.Add(NUMBER_CHECK)

        '@変更対象テキストボックス.背景色←白(赤なしパターン)
        setDefaultColor(txtKikanCD)
        keyCheckObj = checkErr.getCheckObject(txtKikanCD, "医療機関等番号")
        errObjectList = formatCheck(errObjectList, formatList, keyCheckObj, Nothing)

        ' There is no HISSU_CHECK here, so the delivery-facility number may be left blank.
        formatList.Clear()
        formatList.Add(FIXED_LENGTH_CHECK)
        ' The length 10 is the minimum SoukanCheck needs before it takes substrings, and that
        ' method skips shorter values.
        formatList.Add("10")
        formatList.Add(HANKAKU_CHECK)
        formatList.Add(NUMBER_CHECK)

        '@変更対象テキストボックス.背景色←白(赤なしパターン)
        setDefaultColor(txtBunbenKikancd)
        keyCheckObj = checkErr.getCheckObject(txtBunbenKikancd, "分娩機関管理番号")
        errObjectList = formatCheck(errObjectList, formatList, keyCheckObj, Nothing)

        formatList.Clear()
        formatList.Add(HISSU_CHECK)
        formatList.Add(MIN_LENGTH_CHECK)
        ' As with the fixed lengths above, "20" is the argument of the MIN_LENGTH_CHECK entry just
        ' before it.
        formatList.Add("20")
        formatList.Add(BREAK_CHECK)
        formatList.Add(HANKAKU_KANMA_CHECK)
        formatList.Add(GAIJI_CHECK)

        '@変更対象テキストボックス.背景色←白(赤なしパターン)
        setDefaultColor(txtKikanName)
        keyCheckObj = checkErr.getCheckObject(txtKikanName, "医療機関等名称")
        ' Every field is checked even after an earlier one fails, so all single-item errors are
        ' reported together.
        errObjectList = formatCheck(errObjectList, formatList, keyCheckObj, Nothing)

        Return errObjectList
    End Function

    ''' <summary>
    ''' 相関項目チェック
    ''' </summary>
    ''' <returns>エラー情報リスト</returns>
    ''' <remarks></remarks>
    Private Function SoukanCheck(ByVal errObjectList As List(Of CommErr.err_object)) As List(Of CommErr.err_object)

        ' This only runs after TankoumokuCheck passed, so a non-blank value here is already
        ' exactly 10 characters.
        Dim checkStr As String = txtBunbenKikancd.Text     'チェック対象文字列
        Dim checkObj As FormatCheckMod.err_check_object ' チェックエラー情報

        '相関チェック
        'エラーオブジェクト設定
        checkObj = commErrObj.getCheckObject(txtBunbenKikancd, "分娩機関管理番号")

        '値が空白である場合スルー
        If isEmpty(checkStr) OrElse checkStr.Length < 10 Then
            ' Returning early for blank or short values keeps the Substring calls below from going
            ' out of range.
            Return errObjectList
        End If

        '分娩機関管理番号の1,2桁目をチェックする
        Dim kihonFlag As String = checkStr.Substring(0, 2)

        ' The three checks are independent, so one value can add up to three errors. For example,
        ' "0010112345" passes the first two checks, and then its digits 4–5, "01", must equal the
        ' selected prefecture value.
        If Not ("00".Equals(kihonFlag)) Then
            ' エラーオブジェクト生成
            errObjectList.Add(commErrObj.setErrorObject("MWMA0301E", checkObj, Nothing))
        End If

        '3桁めをチェック
        Dim gakusyaFlag As String = checkStr.Substring(2, 1)

        '学者機関識別区分に1,2,3以外の値が入力された場合はエラー
        If Not ("1".Equals(gakusyaFlag) OrElse "2".Equals(gakusyaFlag) OrElse "3".Equals(gakusyaFlag)) Then
            'エラーオブジェクト生成
            errObjectList.Add(commErrObj.setErrorObject("MWMA0302E", checkObj, Nothing))
        End If

        '4,5桁目をチェック
        Dim fukenFlag As String = checkStr.Substring(3, 2)

        '都道府県コードの内容と分娩機関管理コードのその他の区分の内容が一致せず異なる場合はエラー
        If Not cmbFuken.SelectedValue.Equals(fukenFlag) Then
            'エラーオブジェクト生成
            errObjectList.Add(commErrObj.setErrorObject("MWMA0303E", checkObj, Nothing))
        End If

        ' The same list object that was passed in is returned, with any cross-item errors
        ' appended.
        Return errObjectList

    End Function

#End Region

#Region "イベント処理"
    ''' <summary>
    ''' Enterキーが押下されたときの処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmMedicalInfo_KeyDown( _
    ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        'Enterキーが押下された場合、次のコントロールへ移動する
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            'SHIFTが押下されていない場合は順方向、押下されている場合は逆方向
            Dim forward As Boolean = (Not e.Modifiers = Keys.Shift)
            ' Plain Enter moves forward, Shift+Enter moves back, and any other combination such as
            ' Ctrl+Shift+Enter also moves forward.
            Me.SelectNextControl(Me.ActiveControl, forward, True, True, True)
            'Enterキーのデフォルト処理を抑止する
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ウィンドウの背景色切り替え処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WindowColorEdit()
        '0:黒(デフォルト)の場合
        'それ以外の場合は変更が入る
        If Not CodeIdWMConstants.SYSTEM_COLOR_DEFAULT.Equals(CommWMInfo.ColorVersion) Then
            'ウィンドウ背景色
            Me.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            ' This branch runs only when ColorVersion differs from the default. Otherwise the
            ' colors set at design time are kept.
            gpbKihon.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            gpbMessage.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            rtbMessage.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            ' The status bar takes its color through BackGroundColor rather than BackColor.
            UserStatusBar1.BackGroundColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            ' ボタンのForeColor
            btnKakutei.ForeColor = Drawing.Color.FromName(CommInfo.ButtonFontColor)
            btnBack.ForeColor = Drawing.Color.FromName(CommInfo.ButtonFontColor)
            ' ボタンのBackColor
            btnKakutei.BackColor = Drawing.Color.FromName(CommInfo.ButtonBackColor)
            ' Both buttons get the same foreground and background colors.
            btnBack.BackColor = Drawing.Color.FromName(CommInfo.ButtonBackColor)
            ' ラベルのForeColor
            gpbKihon.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupTitleFontColor)
            ' Group box titles use WindowGroupTitleFontColor, while the field labels below use
            ' WindowGroupFontColor.
            gpbMessage.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupTitleFontColor)
            lblTodofuken.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblKabetu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblKikanCD.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSogoIppanKubun.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblKikanName.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
        End If
    End Sub
#End Region

End Class
