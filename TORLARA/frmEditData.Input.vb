' Keeps the edit form's input area working as the user types: a change in any of ten fee boxes
' recomputes the total-burden field, ClearForm puts inputs back to their defaults, and an
' Enter-key handler moves focus like Tab. WindowColorEdit applies the configured color scheme to
' the form's groups, buttons and labels. The nested ImeTextBox raises events when IME conversion
' starts and ends. The form uses those events to set ImeModeFlg on txtNinpuSimei, and the Enter
' handler reads that flag so that Enter confirms a conversion there instead of leaving the box.
Imports Publics.Share.Util
Imports Publics.Share.WM.Util
Partial Public Class frmEditData
    Inherits Publics.Share.Util.CommonForm

    Public Enum EditFormType
        ''' <summary>新規フォーム</summary>
        s_add
        ''' <summary>編集フォーム</summary>
        s_edit
    End Enum

    ''' <summary>
    ''' Gives each enabled box the normal Window background and each disabled box the grey Control
    ''' background, for txtBunbenKaijoRyou and txtBunbenRyou. Nothing here reacts to Enabled
    ''' changing, so callers run this after toggling those boxes.
    ''' </summary>
    Public Sub ControlBackColor()

        If txtBunbenKaijoRyou.Enabled Then
            txtBunbenKaijoRyou.BackColor = System.Drawing.SystemColors.Window
        Else
            txtBunbenKaijoRyou.BackColor = System.Drawing.SystemColors.Control
        End If

        If txtBunbenRyou.Enabled Then
            txtBunbenRyou.BackColor = System.Drawing.SystemColors.Window
        Else
            txtBunbenRyou.BackColor = System.Drawing.SystemColors.Control
        End If
        If txtBunbenKaijoRyou.Enabled Then
            txtBunbenKaijoRyou.BackColor = System.Drawing.SystemColors.Window
        Else
            txtBunbenKaijoRyou.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub
    ''' <summary>
    ''' 合計計算
    ''' </summary>
    Private Sub SumTotal()
        ' When all ten fee boxes are empty, the total is blanked rather than shown as 0, so
        ' "nothing entered" looks different from a zero sum.
        If isEmpty(txtNyuinRyou.Text) And _
            isEmpty(txtSituryoSagaku.Text) And _
            isEmpty(txtBunbenKaijoRyou.Text) And _
            isEmpty(txtBunbenRyou.Text) And _
            isEmpty(txtSinseiKanriHoiku.Text) And _
            isEmpty(txtKensaYakzaiRyo.Text) And _
            isEmpty(txtSyochTeateRyou.Text) And _
            isEmpty(txtSankaIryoHosyo.Text) And _
            isEmpty(txtSonota.Text) And _
            isEmpty(txtIchibuFutanKin.Text) Then
            txtGokeiFutan.Value = ""
            Return
        End If

        ' Each empty box counts as 0 and every other box goes through CLng. Text that is not
        ' numeric makes CLng throw, and a sum beyond the Long range overflows. Example: NyuinRyou
        ' "1200" and Sonota "300" with the rest empty gives 1200 + 300 = 1500.
        Dim intTotal As Long = CLng(IIf(isEmpty(txtNyuinRyou.Text), 0, txtNyuinRyou.Text)) + _
            CLng(IIf(isEmpty(txtSituryoSagaku.Text), 0, txtSituryoSagaku.Text)) + _
            CLng(IIf(isEmpty(txtBunbenKaijoRyou.Text), 0, txtBunbenKaijoRyou.Text)) + _
            CLng(IIf(isEmpty(txtBunbenRyou.Text), 0, txtBunbenRyou.Text)) + _
            CLng(IIf(isEmpty(txtSinseiKanriHoiku.Text), 0, txtSinseiKanriHoiku.Text)) + _
            CLng(IIf(isEmpty(txtKensaYakzaiRyo.Text), 0, txtKensaYakzaiRyo.Text)) + _
            CLng(IIf(isEmpty(txtSyochTeateRyou.Text), 0, txtSyochTeateRyou.Text)) + _
            CLng(IIf(isEmpty(txtSankaIryoHosyo.Text), 0, txtSankaIryoHosyo.Text)) + _
            CLng(IIf(isEmpty(txtSonota.Text), 0, txtSonota.Text)) + _
            CLng(IIf(isEmpty(txtIchibuFutanKin.Text), 0, txtIchibuFutanKin.Text))

        ' The total is written back as text, so "1500" appears in txtGokeiFutan.
        txtGokeiFutan.Value = CStr(intTotal)
    End Sub
    ''' <summary>
    ''' Each fee box has a TextChanged handler that only calls SumTotal, so the total follows every
    ''' keystroke. A new fee box needs both a term in SumTotal and a handler like these.
    ''' </summary>
    Private Sub txtBunbenRyou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBunbenRyou.TextChanged
        SumTotal()
    End Sub
    Private Sub txtBunbenKaijoRyou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBunbenKaijoRyou.TextChanged
        SumTotal()
    End Sub

    Private Sub txtNyuinRyou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNyuinRyou.TextChanged
        SumTotal()
    End Sub

    Private Sub txtSituryoSagaku_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSituryoSagaku.TextChanged
        SumTotal()
    End Sub

    Private Sub txtSinseiKanriHoiku_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSinseiKanriHoiku.TextChanged
        SumTotal()
    End Sub

    Private Sub txtKensaYakzaiRyo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKensaYakzaiRyo.TextChanged
        SumTotal()
    End Sub

    Private Sub txtSyochTeateRyou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSyochTeateRyou.TextChanged
        SumTotal()
    End Sub

    Private Sub txtSankaIryoHosyo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSankaIryoHosyo.TextChanged
        SumTotal()
    End Sub

    Private Sub txtSonota_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSonota.TextChanged
        SumTotal()
    End Sub

    ''' <summary>
    ''' Last of the ten fee handlers; the list of handled boxes must match the boxes that SumTotal
    ''' reads.
    ''' </summary>
    Private Sub txtIchibuFutanKin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIchibuFutanKin.TextChanged
        SumTotal()
    End Sub

    ''' <summary>
    ''' フォームクリア
    ''' </summary>
    Public Sub ClearForm()
        ' The same message array is passed to both debug log calls, which bracket the clear.
        Dim strMsg As String = "入力フォームクリア処理"
        Dim msgID() As String = {strMsg}

        ' MWMA0001D marks the start of the clear and MWMA0002D below marks its end.
        logs.DebugMsgLog("MWMA0001D", msgID, "")

        '入力項目クリア処理
        Common.ClearInputControl(Me)

        'エラーメッセージクリア処理
        objCommErr.resetErrorMsg(rtbMessage)
        ' Both the message area and the error state on the form's controls are reset, so no error
        ' from an earlier input survives the clear.
        objCommErr.resetError(Me)

        ' The defaults are set after the generic clear, because ClearInputControl runs first and
        ' would otherwise wipe them.
        cmbShussanVol.SelectedValue = DEFAULT_SHUSAN_COUNT
        cmbShusanGengo.SelectedValue = dfltShussanNengetsu.gengo
        ' Year and month go through DispRemoveZeroValue, so a stored "05" shows as "5".
        txtShusanYear.Text = DispRemoveZeroValue(dfltShussanNengetsu.year)
        txtShusanMonth.Text = DispRemoveZeroValue(dfltShussanNengetsu.month)
        cmbTeisyutsusaki.SelectedValue = DEFAULT_TEISYUTU_CD

        logs.DebugMsgLog("MWMA0002D", msgID, "")
    End Sub

    ''' <summary>
    ''' Drops one leading zero from a two-character value and returns anything else unchanged: "07"
    ''' becomes "7", while "12", "0" and "123" stay as they are. A value of "00" becomes "0".
    ''' </summary>
    Private Function DispRemoveZeroValue(ByVal Value As String) As String

        If Not isEmpty(Value) And Value.Length = 2 Then
            If "0".Equals(Value.Substring(0, 1)) Then
                Value = Value.Substring(1, 1)
            End If
        End If

        Return Value
    End Function
    ''' <summary>
    ''' Enter moves focus forward and Shift+Enter moves it back, like Tab. Any other key is left
    ''' alone.
    ''' </summary>
    Private Sub frmEditData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then

            ' Focus moves when the name box is not focused, or when it is focused but no IME
            ' conversion is in progress. During a conversion Enter reaches the box and confirms
            ' the text.
            If Not txtNinpuSimei.Focused OrElse (txtNinpuSimei.Focused And Not txtNinpuSimei.ImeModeFlg) Then
                Dim forward As Boolean = True
                If e.Modifiers = Keys.Shift Then
                    forward = False
                End If
                ' SelectNextControl is called with tab-stop controls only, nested children
                ' included and wrap-around at the ends.
                SelectNextControl(Me.ActiveControl, forward, True, True, True)

                ' Marking the key as handled stops Enter from also being processed by the control
                ' that had focus.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the configured ColorVersion differs from the system default; with the default
    ''' scheme the designer's colors stay.
    ''' </summary>
    Private Sub WindowColorEdit()

        If CodeIdWMConstants.SYSTEM_COLOR_DEFAULT.Equals(CommWMInfo.ColorVersion) = False Then
            ' The form, its group boxes, the message box and the status bar share one base color.
            Me.BackColor = System.Drawing.Color.FromName(Publics.Share.Util.CommInfo.WindowBaseColor)
            gpbJyukyusyaJyoho.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            gpbSyusanJyoho.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            gpbSeikyuNaiyo.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            gpbBiko.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            gpbMessage.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            rtbMessage.BackColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)
            UserStatusBar1.BackGroundColor = Drawing.Color.FromName(CommInfo.WindowBaseColor)

            ' Button text and button background take two separate configured colors.
            btnUpdate.ForeColor = Drawing.Color.FromName(CommInfo.ButtonFontColor)
            btnClear.ForeColor = Drawing.Color.FromName(CommInfo.ButtonFontColor)
            btnDelete.ForeColor = Drawing.Color.FromName(CommInfo.ButtonFontColor)
            btnBack.ForeColor = Drawing.Color.FromName(CommInfo.ButtonFontColor)

            btnUpdate.BackColor = Drawing.Color.FromName(CommInfo.ButtonBackColor)
            btnClear.BackColor = Drawing.Color.FromName(CommInfo.ButtonBackColor)
            btnDelete.BackColor = Drawing.Color.FromName(CommInfo.ButtonBackColor)
            btnBack.BackColor = Drawing.Color.FromName(CommInfo.ButtonBackColor)

            ' Group box titles use the group-title font color, while the labels below use the
            ' group font color.
            gpbJyukyusyaJyoho.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupTitleFontColor)
            gpbSyusanJyoho.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupTitleFontColor)
            gpbSeikyuNaiyo.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupTitleFontColor)
            gpbBiko.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupTitleFontColor)
            gpbMessage.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupTitleFontColor)

            lblSeikyuNen.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSeikyuNenGetu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSeikyuGengo.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSeikyuTuki.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSeikyuNen1.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSeikyuTuki1.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)

            lblKabetu1.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblKikan1.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)

            lblTeisyutuSaki.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label12.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)

            lblJyukyuBango.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblWariaiKubun.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblJyukyusyaSimei.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label3.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSeinenGappi.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label4.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label6.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label13.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblHiHokensyaKigo.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblHiHokensyaBango.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)

            Label10.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label2.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label7.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label5.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label14.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label15.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label16.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label1.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label11.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label8.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblHokenSeikyuTensu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            Label9.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSyokujiKaisusu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblSyokujiFutanGaku.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)

            lblFukusiSeikyuTensu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblFukusiIryoSeikyuGaku.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblFukusiSyokujiKaisu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblFukusiSyokujiFutanGaku.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)

            lblKohi1SeikyuTensu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblKohi1KanjyaFutanGaku.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblKohi2SeikyuTensu.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
            lblKohi2KanjyaFutanGaku.ForeColor = Drawing.Color.FromName(CommInfo.WindowGroupFontColor)
        End If
    End Sub

    ''' <summary>
    ''' Fired by ImeTextBox when conversion starts; the flag stays True until the end event clears
    ''' it.
    ''' </summary>
    Private Sub ImeTextBox_onImeComposition() Handles txtNinpuSimei.onImeComposition
        txtNinpuSimei.ImeModeFlg = True
    End Sub
    ''' <summary>
    ''' Clearing the flag lets Enter move focus out of the name box again.
    ''' </summary>
    Private Sub ImeTextBox_onImeEndComposition() Handles txtNinpuSimei.OnImeEndComposition
        txtNinpuSimei.ImeModeFlg = False
    End Sub

    ''' <summary>
    ''' A TextBox that turns IME start and end window messages into events. The flag is stored here
    ''' but set by the owning form.
    ''' </summary>
    Public Class ImeTextBox
        Inherits System.Windows.Forms.TextBox
        ''' <summary>
        ''' The field is public as well as the property, so either one can change the same value.
        ''' </summary>
        Public _ImeModeFlg As Boolean
        Public Property ImeModeFlg() As Boolean
            Get
                Return _ImeModeFlg
            End Get
            Set(ByVal Value As Boolean)
                _ImeModeFlg = Value
            End Set
        End Property
        Public Event OnImeEndComposition()
        Public Event onImeComposition()

        ''' <summary>
        ''' 0x10D and 0x10E are the Windows WM_IME_STARTCOMPOSITION and WM_IME_ENDCOMPOSITION
        ''' messages.
        ''' </summary>
        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            Select Case m.Msg
                Case &H10D '変換開始したら 以下のイベントをコールする
                    RaiseEvent onImeComposition()
                Case &H10E '変換終了したら 以下のイベントをコールする
                    RaiseEvent OnImeEndComposition()
            End Select
            ' The base WndProc still runs for every message, including the IME ones, so normal
            ' TextBox input continues. The events fire before that base handling.
            MyBase.WndProc(m)
        End Sub
    End Class
End Class
