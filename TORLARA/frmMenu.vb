' Main menu form. On load it lets only one copy run, applies the configured colour set, and writes
' start-up logs. It then loads the medical institution basic info file into shared CommWMInfo
' fields and fills the era, year and month combo boxes. Each of the four action buttons logs the
' click and calls setSeikyuNengappi, which stores the chosen year-month in CommInfo.SeikyuNenGetu
' before the matching dialog opens; no dialog opens when no month is chosen. Changing the era
' refills the years and changing the year refills the months. Each button and combo handler turns
' an unexpected exception into a WelSystemException with MWMA9999E and ends the program.
Imports System.IO
Imports System.Threading
Imports Publics.Share.Util


Public Class frmMenu
    Inherits Publics.Share.Util.CommonForm

    ''' <summary>
    ''' Logger shared by every handler; its FuncId is set once in frmMenu_Load before the first
    ''' MsgLog call.
    ''' </summary>
    Private logs As New LogComposer()
    Private objCommErr As New CommErr()
    ''' <summary>
    ''' Kept in a field rather than a local so the mutex object taken in frmMenu_Load stays
    ''' referenced for as long as the menu is alive.
    ''' </summary>
    Private objmutex As Mutex
    ''' <summary>
    ''' Japanese text for "a system error occurred", passed as the argument of every MWMA9999E
    ''' WelSystemException below.
    ''' </summary>
    Private SYSTEM_ERR_MESSAGE As String = "システムエラーが発生しました。"

    Private Sub frmMenu_Load(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                    Handles MyBase.Load
        ' A named mutex is shared across processes, and WaitOne(0) tries to take it without
        ' waiting. A False result means another running copy already holds it, so this copy shows
        ' MWMA0005W and closes before any other set-up runs.
        objmutex = New System.Threading.Mutex(False, "birth")
        If objmutex.WaitOne(0, False) = False Then
            Dim errprm As CommErr.err_object = objCommErr.setErrorObject("MWMA0005W", Nothing, Nothing)
            objCommErr.alertErrorMsg(errprm, Nothing)
            Me.Close()
            Exit Sub
        End If

        Try
            ' Writes the CLR version the executing assembly was built against to the console.
            Console.WriteLine(System.Reflection.Assembly.GetExecutingAssembly().ImageRuntimeVersion)

            'AH共通処理 Start
            DefualtColorEdit()
            ' WindowColorEdit reads the CommInfo colours that DefualtColorEdit has just filled, so
            ' these two calls must keep this order.
            WindowColorEdit()
            'AH共通処理 End

            'MSG総合管理 初期データセット
            Publics.Share.Util.Message.GetMsgInf()

            'プロセス制御ログ出力【開始】
            Dim arg As String() = Nothing
            ' FuncId is set here before the first MsgLog, so every log line from this form carries
            ' it.
            logs.FuncId = "WMA010" '機能ID
            ' The OS, framework and runtime version strings are joined with no separator and
            ' passed as the extra text of the MWMA0001I start log.
            Dim ArgTmp As String = Common.getOSVersion() & Common.getNetFrameWorkVersion() & _
            Environment.Version.ToString()
            Dim arg2() As String = {Me.Text}
            logs.MsgLog("MWMA0001I", arg, ArgTmp)
            logs.MsgLog("MWMA0003I", arg2, "")

            'プロパティデータの取得
            Common.setPropertiesDataAll("CodeMaster.properties")

            Dim comDeb As New CommErr
            ' Empties the message box before any start-up error can be written into it.
            comDeb.resetErrorMsg(rtbMessage)

            '医療機関等基本情報ファイルが存在しない、
            If Common.CheckFileExist(Publics.Share.WM.Util.CommWMInfo.MedicalInfoDirectory + "\" + Publics.Share.WM.Util.CommWMInfo.MedicalInfoFileID) = False Then
                ' When the basic info file is absent, an alert is shown and frmMedicalInfo opens
                ' modally so the user can enter the data before the menu continues.
                Dim errprm As CommErr.err_object = comDeb.setErrorObject("MWMA0010I", Nothing, Nothing)
                comDeb.alertErrorMsg(errprm, Nothing)
                '医療機関等基本情報画面を表示する。
                Dim frmMedicalInfo As New frmMedicalInfo()
                frmMedicalInfo.ShowDialog()
            End If

            ' The file is checked a second time because the dialog above may have created it. If
            ' it is still missing, setEnabledFlg(False) leaves only btnMedicalInfo and btnFinish
            ' usable, and cmdMedicalInfo_Click re-enables the rest after a successful entry.
            If Common.CheckFileExist(Publics.Share.WM.Util.CommWMInfo.MedicalInfoDirectory + "\" + Publics.Share.WM.Util.CommWMInfo.MedicalInfoFileID) = True Then
                '医療機関等基本情報の取得処理
                setIryokikanInfo()
            Else
                'ボタン等の活性制御
                setEnabledFlg(False)
                'エラーメッセージを出力する。
                Dim err As CommErr.err_object = comDeb.setErrorObject("MWMA0010I", Nothing, Nothing)
                comDeb.setErrorMsg(err, rtbMessage, False)
            End If

            '年月の集計期準年月データを取得する。
            Dim st As Publics.Share.Util.Common.nengappi_status = New Publics.Share.Util.Common.nengappi_status
            ' The era combo is filled first because the year and month lists are built from the
            ' selected era.
            Publics.Share.Util.Common.setComboBoxKijyunGengoData(cmbSeikyuGengo, False)
            ' Mono raises no TextChanged for a DropDownList combo, so the year list is filled here too.
            Publics.Share.Util.Common.setComboBoxKijyunNenData(cmbSeikyuNen, cmbSeikyuGengo.SelectedValue)
            ' The era and year are read back only after both lists are filled, so the month list
            ' below is built from the current selections.
            st.gengo = cmbSeikyuGengo.SelectedValue
            st.year = cmbSeikyuNen.SelectedValue

            Publics.Share.Util.Common.setComboBoxKijyunMonthData(cmbSeikyuTuki, st, True)
            ' Optional contact text file in the message property directory; when it is absent the
            ' text box keeps its designer text.
            Dim strToiawase As String = Publics.Share.Util.CommInfo.MsgPropertyDirectory + _
                            "\" + Publics.Share.WM.Util.CommWMInfo.ToiawaseInfoFileID

            If Common.CheckFileExist(strToiawase) Then
                ' The file is read with Common.ENCODING, the same encoding used for the basic info
                ' file.
                Dim sr As TextReader = New StreamReader(strToiawase, Common.ENCODING)
                txtToiawase.Text = sr.ReadToEnd()
                sr.Close()
            End If

        Catch ex As System.IO.IOException
            ' Also receives the IOException that setIryokikanInfo rethrows with its MWMA0100E
            ' message, so an unreadable basic info file ends the program here.
            Dim sEx As WelSystemException = New WelSystemException(ex)
            Me.Finalize()
            End

        Catch ex As Exception

            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End

        Finally
            'プロセス制御ログ出力【終了】
            Dim ary() As String = {Me.Text}
            ' Closes the load log with MWMA0004I and the form title once the Try block finishes.
            logs.MsgLog("MWMA0004I", ary, "")
        End Try

    End Sub

    ''' <summary>
    ''' 新規登録ボタン押下時
    ''' </summary>
    Private Sub cmdEntryData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewEntry.Click
        Try

            ' On False, setSeikyuNengappi has already written MWMA0236E to rtbMessage, so nothing
            ' is logged and no dialog opens.
            If setSeikyuNengappi() Then
                'プロセス制御ログ出力【開始】
                Dim args() As String = {logs.getMsgLogBtnName(Me.Text, btnNewEntry.Text), frmEditData.Text}
                logs.MsgLog("MWMA0005I", args, "")

                Dim frmEdit As New frmEditData
                ' The mode is assigned through the type name rather than through frmEdit, and
                ' before ShowDialog, so it is already set when the dialog opens.
                frmEditData.EditData_FormType = frmEditData.EditFormType.s_add

                ' ShowDialog is modal, so the menu waits here until the edit form closes.
                frmEdit.ShowDialog()

            End If

        Catch ex As Exception
            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End

        End Try
    End Sub

    ''' <summary>
    ''' 検索・訂正ボタン押下時
    ''' </summary>
    Private Sub cmdEditData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try

            'プロセス制御ログ出力【開始】
            Dim args() As String = {logs.getMsgLogBtnName(Me.Text, btnSearch.Text), frmSearchData.Text}
            ' Unlike the new-entry handler, this one logs the click before the year-month check,
            ' so the log line is written even when no month is selected.
            logs.MsgLog("MWMA0005I", args, "")

            If setSeikyuNengappi() Then
                ' This local has the same name as the form type and shadows its default instance
                ' for the rest of the block.
                Dim frmSearchData As New frmSearchData
                frmSearchData.ShowDialog()

            End If

        Catch ex As Exception
            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End

        End Try
    End Sub

    ''' <summary>
    ''' 請求データファイル作成ボタン押下時
    ''' </summary>
    Private Sub cmdMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Try

            'プロセス制御ログ出力【開始】
            Dim args() As String = {logs.getMsgLogBtnName(Me.Text, btnMakeFile.Text), frmMakeFile.Text}
            logs.MsgLog("MWMA0005I", args, "")

            If setSeikyuNengappi() Then

                Dim frmMakeFile As New frmMakeFile
                frmMakeFile.ShowDialog()
            End If

        Catch ex As Exception
            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End

        End Try
    End Sub

    ''' <summary>
    ''' 医療機関等基本情報ボタン押下
    ''' </summary>
    Private Sub cmdMedicalInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMedicalInfo.Click
        Try

            'プロセス制御ログ出力【開始】
            Dim args() As String = {logs.getMsgLogBtnName(Me.Text, btnMedicalInfo.Text), frmMedicalInfo.Text}
            logs.MsgLog("MWMA0005I", args, "")

            Dim result As System.Windows.Forms.DialogResult
            ' The year-month must be valid even to open the basic info dialog, and the check also
            ' refreshes CommInfo.SeikyuNenGetu.
            If setSeikyuNengappi() Then

                Dim frmMedicalInfo As New frmMedicalInfo()
                ' Only an OK result reloads the shared basic info fields; any other result leaves
                ' the menu unchanged.
                result = frmMedicalInfo.ShowDialog()
                'OKの場合
                If result = System.Windows.Forms.DialogResult.OK Then
                    ' The file is read again because the dialog may have changed it, then the
                    ' controls disabled at load are enabled and the old error message is cleared.
                    setIryokikanInfo()
                    'ボタン等の活性制御
                    setEnabledFlg(True)
                    Dim com As CommErr = New CommErr()
                    com.resetErrorMsg(rtbMessage)
                End If
            End If

        Catch ex As System.IO.IOException
            Dim sEx As WelSystemException = New WelSystemException(ex)
            Me.Finalize()
            End

        Catch ex As Exception
            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End

        End Try
    End Sub

    ''' <summary>
    ''' 終了ボタン押下
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                        Handles btnFinish.Click

        ' MWMA0004I with the title, then MWMA0002I with no arguments, mirror the MWMA0001I and
        ' MWMA0003I pair logged at load, in reverse order.
        Try
            'プロセス制御ログ出力【終了】
            Dim args() As String = {Me.Text}
            logs.MsgLog("MWMA0004I", args, "")
            args = Nothing
            logs.MsgLog("MWMA0002I", args, "")
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End
        End Try

    End Sub

    ''' <summary>
    ''' 元号選択時
    ''' </summary>
    Private Sub cmbSeikyuGen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmbSeikyuGengo.TextChanged, cmbSeikyuGengo.SelectedValueChanged

        Try
            ' While a DataSource is being bound, SelectedValue can still be the bound DataRowView,
            ' whose ToString is its type name. Those events are skipped so the year list is only
            ' rebuilt from a real era value.
            If cmbSeikyuGengo.SelectedValue.ToString() <> "System.Data.DataRowView" Then
                Dim st As Publics.Share.Util.Common.nengappi_status = New Publics.Share.Util.Common.nengappi_status
                st.gengo = CStr(cmbSeikyuGengo.SelectedValue)
                ' Rebuilding the years raises cmbSeikyuNen's change events, which in turn rebuild
                ' the month list.
                Publics.Share.Util.Common.setComboBoxKijyunNenData(cmbSeikyuNen, st.gengo)
            End If
        Catch ex As Exception

            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End

        End Try
    End Sub

    ''' <summary>
    ''' 年選択時
    ''' </summary>
    Private Sub cmbSeikyuNen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmbSeikyuNen.TextChanged, cmbSeikyuNen.SelectedValueChanged

        Try
            ' Same DataRowView guard as the era handler, so the month list is only rebuilt for a
            ' real year value.
            If cmbSeikyuNen.SelectedValue.ToString() <> "System.Data.DataRowView" Then
                Dim st As Publics.Share.Util.Common.nengappi_status = New Publics.Share.Util.Common.nengappi_status
                st.gengo = CStr(cmbSeikyuGengo.SelectedValue)
                st.year = CStr(cmbSeikyuNen.SelectedValue)

                ' The months depend on both era and year, so the current era is read together with
                ' the year.
                Publics.Share.Util.Common.setComboBoxKijyunMonthData(cmbSeikyuTuki, st, False)

            End If
        Catch ex As Exception

            Dim args() As String = {SYSTEM_ERR_MESSAGE}
            Dim sEx As WelSystemException = New WelSystemException("MWMA9999E", New System.Exception(ex.ToString()), args)
            Me.Finalize()
            End

        End Try
    End Sub

    ''' <summary>
    ''' 医療機関等基本情報取得
    ''' </summary>
    Private Sub setIryokikanInfo()

        ' The name of this process is logged as the argument of the MWMA0001D and MWMA0002D debug
        ' pair that brackets this method.
        Dim strProcessName As String = "医療機関等基本情報取得処理"
        Dim msgarg() As String = {strProcessName}
        logs.DebugMsgLog("MWMA0001D", msgarg, "")
        'エラー処理
        Try
            'インポートファイル取得時--------------------------------------------------
            Dim importinfo As String = Publics.Share.WM.Util.CommWMInfo.MedicalInfoDirectory + _
                                      "\" + Publics.Share.WM.Util.CommWMInfo.MedicalInfoFileID


            ' Each usable line overwrites the same shared CommWMInfo fields, so when the file
            ' holds several data lines the last one wins.
            Using sr As StreamReader = New StreamReader(importinfo, Common.ENCODING)
            Dim str As String
            Dim arr() As String
            While (sr.EndOfStream <> True)
                str = sr.ReadLine

                ' Empty lines and lines starting with an apostrophe are skipped.
                If Not Common.isEmpty(str) Then
                    If Not str.StartsWith("'") Then
                        arr = str.Split(",")

                        ' The code names are looked up with getCodeName under code classes CWBA000
                        ' and CWBA002 right after their codes are stored.
                        Publics.Share.WM.Util.CommWMInfo.TodofukenCd = arr(0)
                        '都道府県名称取得
                        Publics.Share.WM.Util.CommWMInfo.TodofukenName = _
                            Common.getCodeName("CWBA000", Publics.Share.WM.Util.CommWMInfo.TodofukenCd)
                        Publics.Share.WM.Util.CommWMInfo.IryoKikanCd = arr(1)
                        '医療機関等名
                        Publics.Share.WM.Util.CommWMInfo.IryoKikanName = arr(4)
                        Publics.Share.WM.Util.CommWMInfo.KabetsuCd = arr(2)
                        '被保険者票別名取得
                        Publics.Share.WM.Util.CommWMInfo.KabetsuName = _
                            Common.getCodeName("CWBA002", Publics.Share.WM.Util.CommWMInfo.KabetsuCd)
                        Publics.Share.WM.Util.CommWMInfo.BunbenKikanNo = arr(3)
                    End If
                End If
            End While
            sr.Close()
            End Using

        Catch ioexp As System.IO.IOException
            Dim arg() As String = {"医療機関等基本情報ファイル"}
            Dim err As CommErr.err_object = objCommErr.setErrorMessage("MWMA0100E", "", arg)
            ' Read errors become a new IOException carrying the MWMA0100E message for the basic
            ' info file, and the callers' IOException handlers end the program with it.
            Throw New IOException(err.errMessage)
        End Try

        logs.DebugMsgLog("MWMA0002D", msgarg, "")
    End Sub


    ''' <summary>
    ''' Validates the selected year-month and returns True or False for the button handlers. Only a
    ''' True result stores the converted value in CommInfo.SeikyuNenGetu for the dialogs to use.
    ''' </summary>
    Private Function setSeikyuNengappi()

        Dim st As Publics.Share.Util.Common.nengappi_status = New Publics.Share.Util.Common.nengappi_status
        ' Clears old messages so only this check's result is shown.
        Me.rtbMessage.Lines = {}
        st.gengo = CStr(cmbSeikyuGengo.SelectedValue)
        st.year = CStr(cmbSeikyuNen.SelectedValue)
        st.month = CStr(cmbSeikyuTuki.SelectedValue)

        ' A Nothing SelectedValue also fails this test, because VB compares a Nothing string as
        ' equal to "".
        If st.month = "" Then
            Dim e As CommErr.err_object = objCommErr.setErrorObject("MWMA0236E", Nothing, Nothing)
            objCommErr.setErrorMsg(e, rtbMessage, False)
            Return False
        End If
        ' GetSeireki_YM turns the era, year and month held in st into the year-month stored in
        ' CommInfo.
        CommInfo.SeikyuNenGetu = Common.GetSeireki_YM(st)

        Return True

    End Function

    ''' <summary>
    ''' ボタン等の活性制限
    ''' </summary>
    Private Sub setEnabledFlg(ByVal EnabledFlg As Boolean)
        ' Enables or disables the three date combos and the three data buttons together.
        ' btnMedicalInfo and btnFinish are not touched, so the user can always fix the basic info
        ' or exit.
        Me.cmbSeikyuGengo.Enabled = EnabledFlg
        Me.cmbSeikyuNen.Enabled = EnabledFlg
        Me.cmbSeikyuTuki.Enabled = EnabledFlg

        Me.btnMakeFile.Enabled = EnabledFlg
        Me.btnNewEntry.Enabled = EnabledFlg
        Me.btnSearch.Enabled = EnabledFlg
    End Sub

    Private Sub txtToiawase_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txtToiawase.LinkClicked
        ' Mono opens no link through shell execute: on Unix xdg-open opens it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The link is wrapped in quotes so a link containing spaces reaches xdg-open as one
            ' argument.
            Process.Start("xdg-open", """" & e.LinkText & """")
        Else
            Process.Start(e.LinkText)
        End If
    End Sub

    '
    ' デフォルトの画面配色を設定する
    '
    Private Sub DefualtColorEdit()

        ' CommInfo colours are copied only for the MAIN or SUB colour version; any other value
        ' leaves them unchanged.
        Dim color As String = Publics.Share.WM.Util.CommWMInfo.ColorVersion

        If Publics.Share.WM.Util.CodeIdWMConstants.SYSTEM_COLOR_MAIN.Equals(color) Then
            CommInfo.WindowBaseColor = Publics.Share.WM.Util.CommWMInfo.WindowBaseColor_Main                  '画面のベース色
            CommInfo.WindowGroupTitleFontColor = Publics.Share.WM.Util.CommWMInfo.WindowGroupTitleFontColor_Main    '枠のタイトル文字色
            CommInfo.WindowGroupFontColor = Publics.Share.WM.Util.CommWMInfo.WindowGroupFontColor_Main         '画面のベースの文字色
            CommInfo.ButtonFontColor = Publics.Share.WM.Util.CommWMInfo.ButtonFontColor_Main              'ボタンの文字色
            CommInfo.ButtonBackColor = Publics.Share.WM.Util.CommWMInfo.ButtonBackColor_Main                  'ボタンのベースの色
            CommInfo.TableColumnColor = Publics.Share.WM.Util.CommWMInfo.TableColumnColor_Main   'テーブルヘッダーの色
            CommInfo.TableHeaderFontColor = Publics.Share.WM.Util.CommWMInfo.TableHeaderFontColor_Main 'テーブルヘッダーの文字色
            CommInfo.TableRowColor = Publics.Share.WM.Util.CommWMInfo.TableRowColor_Main   'テーブル行1行目テーブルのベースの色
            CommInfo.TableFontColor = Publics.Share.WM.Util.CommWMInfo.TableFontColor_Main 'テーブルのベースの文字色

        ElseIf Publics.Share.WM.Util.CodeIdWMConstants.SYSTEM_COLOR_SUB.Equals(color) Then

            CommInfo.WindowBaseColor = Publics.Share.WM.Util.CommWMInfo.WindowBaseColor_Sub                   '画面のベース色
            CommInfo.WindowGroupTitleFontColor = Publics.Share.WM.Util.CommWMInfo.WindowGroupTitleFontColor_Sub     '枠のタイトル文字色
            CommInfo.WindowGroupFontColor = Publics.Share.WM.Util.CommWMInfo.WindowGroupFontColor_Sub          '画面のベースの文字色
            CommInfo.ButtonFontColor = Publics.Share.WM.Util.CommWMInfo.ButtonFontColor_Sub               'ボタンの文字色
            CommInfo.ButtonBackColor = Publics.Share.WM.Util.CommWMInfo.ButtonBackColor_Sub                   'ボタンのベースの色

            CommInfo.TableColumnColor = Publics.Share.WM.Util.CommWMInfo.TableColumnColor_Sub   'テーブルヘッダーの色
            CommInfo.TableHeaderFontColor = Publics.Share.WM.Util.CommWMInfo.TableHeaderFontColor_Sub 'テーブルヘッダーの文字色
            CommInfo.TableRowColor = Publics.Share.WM.Util.CommWMInfo.TableRowColor_Sub   'テーブル行1行目テーブルのベースの色
            CommInfo.TableFontColor = Publics.Share.WM.Util.CommWMInfo.TableFontColor_Sub 'テーブルのベースの文字色

        End If

    End Sub
    '
    ' 画面の各コントロールの色を設定
    '
    Private Sub WindowColorEdit()

        ' Controls keep their designer colours when ColorVersion is DEFAULT. Otherwise each
        ' control's colour is resolved by name from the CommInfo strings filled by
        ' DefualtColorEdit.
        If Not Publics.Share.WM.Util.CodeIdWMConstants.SYSTEM_COLOR_DEFAULT.Equals(Publics.Share.WM.Util.CommWMInfo.ColorVersion) Then

            '-------------------------------------------------------------
            '　コントロールの色
            '-------------------------------------------------------------
            '　ベース色
            Me.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.GroupBox1.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.GroupBox2.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.GroupBox3.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.txtToiawase.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.gpbMessage.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.rtbMessage.BackColor = Color.FromName(CommInfo.WindowBaseColor)
            Me.UserStatusBar1.BackGroundColor = Color.FromName(CommInfo.WindowBaseColor)

            '　ボタン色
            Me.btnNewEntry.ForeColor = Color.FromName(CommInfo.ButtonFontColor)
            Me.btnSearch.ForeColor = Color.FromName(CommInfo.ButtonFontColor)
            Me.btnMakeFile.ForeColor = Color.FromName(CommInfo.ButtonFontColor)
            Me.btnMedicalInfo.ForeColor = Color.FromName(CommInfo.ButtonFontColor)
            Me.btnFinish.ForeColor = Color.FromName(CommInfo.ButtonFontColor)

            Me.btnNewEntry.BackColor = Color.FromName(CommInfo.ButtonBackColor)
            Me.btnSearch.BackColor = Color.FromName(CommInfo.ButtonBackColor)
            Me.btnMakeFile.BackColor = Color.FromName(CommInfo.ButtonBackColor)
            Me.btnMedicalInfo.BackColor = Color.FromName(CommInfo.ButtonBackColor)
            Me.btnFinish.BackColor = Color.FromName(CommInfo.ButtonBackColor)


            Me.GroupBox1.ForeColor = Color.FromName(CommInfo.WindowGroupTitleFontColor)
            Me.GroupBox2.ForeColor = Color.FromName(CommInfo.WindowGroupTitleFontColor)
            Me.GroupBox3.ForeColor = Color.FromName(CommInfo.WindowGroupTitleFontColor)
            Me.gpbMessage.ForeColor = Color.FromName(CommInfo.WindowGroupTitleFontColor)
            '　文字色
            Me.lblSeikyuNen.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.lblSeikyuNenGetu.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.lblSeikyuTuki.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
            Me.txtToiawase.ForeColor = Color.FromName(CommInfo.WindowGroupFontColor)
        End If

    End Sub
End Class
