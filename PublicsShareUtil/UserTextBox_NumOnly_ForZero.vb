' Filters a text box's typed and pasted characters to a permitted set, digits by default, and
' displays its number with thousands separators when it is not being edited. WndProc routes
' WM_CHAR through OnChar and WM_PASTE through OnPaste, and both rely on HasPermitChars. GotFocus
' removes the commas, and Leave copies the plain text into m_Value and formats it again. Unlike
' UserTextBox_NumOnly, a zero result stays visible as 0.
Imports System.Text.RegularExpressions

Public Class UserTextBox_NumOnly_ForZero

    Private m_Value As String = ""
    ''' <summary>
    ''' This array can be replaced through PermitChars. An empty array turns off paste filtering in
    ''' WndProc, yet makes OnChar reject all non-control characters.
    ''' </summary>
    Private _PermitChars As Char() = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}
    Private KANMA_FORMAT As String = "#,0."
    Private STR_KAMMA As String = ","
    Private BLANK As String = ""


    Public Property Value() As String
        Get
            Return m_Value
        End Get
        Set(ByVal Value As String)
            m_Value = Value
            ' Text follows only a numeric value, formatted so that 9876 becomes 9,876, or an empty
            ' one. Other strings are stored in m_Value without touching Text.
            If (IsNumeric(Value)) Then
                Me.Text = Format(Val(Value), KANMA_FORMAT)
            ElseIf (Value = "") Then
                Me.Text = ""
            End If
        End Set
    End Property

    Public Property PermitChars() As Char()
        Get
            Return _PermitChars
        End Get
        Set(ByVal Value As Char())
            _PermitChars = Value
        End Set
    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim KPEArgs As System.Windows.Forms.KeyPressEventArgs

        'WM_PASTE:クリップボードからコピーされたデータをコントロールにペーストしようとする(貼り付け)
        'WM_KEYFIRST:キーストロークがキーイベントハンドラによって処理される(文字入力)
        Select Case m.Msg
            ' WM_CHAR: WParam holds the character. A handled key returns without reaching
            ' MyBase.WndProc and so is never inserted.
            Case &H102
                'WM_CHARのとき

                'KeyPressメソッドが実行される
                KPEArgs = New System.Windows.Forms.KeyPressEventArgs(ChrW(m.WParam.ToInt32))
                'KeyCodeが変化したとき
                OnChar(KPEArgs)
                'Handledプロパティの値がTrueのときは飲み込む
                If KPEArgs.Handled Then
                    Return
                End If

            ' WM_PASTE: the filtered OnPaste takes over only when permitted characters exist.
            ' Otherwise the base control performs its normal paste.
            Case &H302

                '入力可能文字を規定している場合
                If PermitChars IsNot Nothing AndAlso PermitChars.Length > 0 Then

                    'OnPasteメソッドが実行される
                    OnPaste(New EventArgs)
                    Return

                End If

        End Select

        MyBase.WndProc(m)

    End Sub
    '-------------------------------------------------------------
    ' 機能　：クリップボードからコピーされたデータをコントロールにペーストしようとする(貼り付け)
    ' 返り値：なし
    ' 機能説明：コントロールに入力された文字が許可されていない文字の場合、貼り付けを行わない
    '-------------------------------------------------------------
    Protected Overridable Sub OnPaste(ByVal e As System.EventArgs)
        'クリップボードのデータを取得する
        Dim stText As String = TryCast(Clipboard.GetDataObject.GetData(DataFormats.Text), String)

        ' Nothing here means the clipboard held no text, so the paste is dropped. Pasting 12-34
        ' over a selection inserts 1234.
        If stText IsNot Nothing Then

            'Clipboardデータと許可された文字列とを比較し、ひとつひとつ確認する。
            'SelectedTextプロパティに設定する。（この時点で許可された文字以外は消される）
            SelectedText = GetPermitedString(stText, PermitChars)

        End If
    End Sub

    '-------------------------------------------------------------
    ' 機能　：キー文字判定
    ' 返り値：なし
    ' 機能説明：コントロールに入力されようとしている文字が許可されていない文字の場合、e.Handled値をtureに
    '-------------------------------------------------------------
    Protected Overridable Sub OnChar(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Enter,BS,削除キーなどの制御文字は無視
        If Char.IsControl(e.KeyChar) Then
            Return
        End If

        '入力された文字が許可された文字かチェック
        If Not HasPermitChars(e.KeyChar, PermitChars) Then

            '入力された文字が許可された文字でない場合、Handled値をtrueにする
            e.Handled = True

        End If
    End Sub


    '-------------------------------------------------------------
    ' 機能　：許可された文字(_PermitChars)かどうかを調べる
    ' 返り値：bool
    ' 機能説明：対象となる文字(chTarget)が許可された文字かどうかを調べる
    '-------------------------------------------------------------
    Private Shared Function HasPermitChars(ByVal chTarget As Char, ByVal chPermits() As Char) As Boolean
        Dim chPermit As Char

        '許可された文字数だけ繰り返す
        For Each chPermit In chPermits

            ' 1文字ずつ許可された文字かどうか調べる
            If chTarget = chPermit Then
                ' The first equal Char ends the scan, and an empty array never matches.
                Return True
            End If

        Next

        Return False

    End Function


    '-------------------------------------------------------------
    ' 機能　：許可された文字(_PermitChars)のみの文字
    ' 返り値：String
    ' 機能説明：入力された文字列のうち許可されていない文字は空にする
    '-------------------------------------------------------------
    Private Shared Function GetPermitedString(ByVal stTarget As String, ByVal chPermits() As Char) As String
        Dim stOK As String = String.Empty
        Dim chCheck As Char

        '入力された文字数だけ繰り返す
        For Each chCheck In stTarget
            '入力された文字が許可されていたら連結する
            If HasPermitChars(chCheck, chPermits) Then
                ' Order is kept and rejected characters are dropped, so input without any
                ' permitted character yields an empty string.
                stOK &= chCheck
            End If
        Next

        Return stOK

    End Function

    Private Sub UserTextBox_NumOnly_ForZero_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled Then
            Me.BackColor = System.Drawing.SystemColors.Window
        Else
            Me.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub

    Private Sub UserTextBox_NumOnly_ForZero_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        ' Removes commas before editing, so 9,876 becomes 9876, and then puts the caret at the
        ' end.
        Me.Text = Regex.Replace(Me.Text, STR_KAMMA, BLANK)
        Me.SelectionStart = Me.Text.Length
    End Sub

    Private Sub UserTextBox_NumOnly_ForZero_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        ' m_Value receives the comma-free text before formatting, so after typing 000, Value stays
        ' 000 while the box shows 0.
        m_Value = Me.Text
        If (IsNumeric(m_Value)) Then
            Me.Text = Format(CDec(Me.Text), KANMA_FORMAT)
        End If
        ' The caret goes to the end of the formatted text.
        Me.SelectionStart = Me.Text.Length
    End Sub
End Class
