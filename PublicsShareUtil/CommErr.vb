' Gathers input values from a Windows Forms screen into check objects, turns check failures into
' error records with message text, and shows those errors to the user. getSeikyuDataCheckObject
' walks the form's direct controls and one level into group boxes, copying each control's value
' into the check slot whose CheckId equals the control name. During that walk it also collects
' era, year, month and day parts into three instance fields, which setNengappiData then converts
' into dates stored in fixed slots. The setErrorMessage family builds err_object records from a
' message id. setErrorMsg and alertErrorMsg display those records, while setError and resetError
' paint and unpaint the matching controls pink.
Imports Publics.Share.Util.SeikyuDataCheckConstants
''' <summary>
''' Holds no state except the three date buffers filled during getSeikyuDataCheckObject; these are
''' never cleared, so parts from an earlier scan remain when a later form lacks those controls.
''' </summary>
Public Class CommErr


    '/*************************************************************************************************************************/
    '/*  Desc：画面入力項目のエラーリスト情報を設定し、返却する
    '/*************************************************************************************************************************/
    Public Structure err_object
        Public errObjectId As String
        Public errMessageId As String
        Public errMessage As String
        Public errObjectName As String
        Public errObjectValue As String
        Public errHenreiCd As String
        Public errHenreiJiyu As String
        ''' <summary>
        ''' setError paints every control named in this list; setErrorMessages fills it with
        ''' checkObjectId alone when the caller passes no list.
        ''' </summary>
        Public errObjectIdList As List(Of String)

    End Structure
    ''' <summary>
    ''' getCheckObjectItemValue returns these strings for a checked and an unchecked CheckBox.
    ''' </summary>
    Private Const CHECKED_VALUE As String = "1"
    Private Const UNCHECKED_VALUE As String = "0"
    ''' <summary>
    ''' Date parts are written by tmpNengappiData during a scan and read by setNengappiData once the
    ''' scan ends.
    ''' </summary>
    Private seinengappiNengappi As Common.nengappi_status
    Private shussanNengappi As Common.nengappi_status
    Private seikyuNengappi As Common.nengappi_status
    Public Sub New()
    End Sub

    ''' <summary>
    ''' FormにcheckObjectクラスをセットする
    ''' </summary>
    ''' <param name="form">チェック元クラス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getSeikyuDataCheckObject(form As Control) As SeikyuDataCheckObject
        ' The check object is used by position; the loops below assume slots 0 through 30 exist
        ' and each has a CheckId to compare against.
        Dim checkObject As SeikyuDataCheckObject = New SeikyuDataCheckObject
        Dim err_check_object As FormatCheckMod.err_check_object = New FormatCheckMod.err_check_object
        'ｸﾗｽにチェックオブジェクトをセット
        Dim controlMenber As System.Windows.Forms.Control.ControlCollection
        controlMenber = form.Controls
        Dim enableOB As Control
        Dim cMenberSub As System.Windows.Forms.Control.ControlCollection
        ' Only the form's direct children and the direct children of its group boxes are visited;
        ' controls nested inside panels or deeper containers are never read.
        For k As Integer = 0 To controlMenber.Count - 1
            If TypeOf (controlMenber(k)) Is System.Windows.Forms.GroupBox Then
                cMenberSub = controlMenber(k).Controls
                For i As Integer = 0 To cMenberSub.Count - 1
                    enableOB = cMenberSub(i)
                    ' Every visited control is offered to the date buffers, whether or not it also
                    ' matches a check slot.
                    tmpNengappiData(enableOB)
                    ' Linear search of the 31 slots; the first slot whose CheckId equals the
                    ' control name receives the value, which is stored back through the indexer
                    ' before the search stops.
                    For j As Integer = 0 To 30
                        err_check_object = checkObject(j)
                        If enableOB.Name.Equals(err_check_object.CheckId) Then
                            err_check_object.CheckValue = getCheckObjectItemValue(enableOB)
                            checkObject(j) = err_check_object
                            Exit For
                        End If
                    Next j
                Next i
            Else
                ' A control outside any group box gets the same buffering and slot lookup as one
                ' inside.
                enableOB = controlMenber(k)
                tmpNengappiData(enableOB)
                For j As Integer = 0 To 30
                    err_check_object = checkObject(j)
                    If enableOB.Name.Equals(err_check_object.CheckId) Then
                        err_check_object.CheckValue = getCheckObjectItemValue(enableOB)
                        checkObject(j) = err_check_object
                        Exit For
                    End If
                Next j
            End If
        Next k
        ' Dates are converted only after the whole scan, because their era, year, month and day
        ' controls may appear in any order on the form.
        checkObject = setNengappiData(checkObject)
        Return checkObject
    End Function
    ''' <summary>
    ''' 年号、年月日のデータを一時保持する
    ''' </summary>
    ''' <param name="c"></param>
    Private Sub tmpNengappiData(c As Control)
        ' Routes a control into one of three date buffers by its exact name; a name matching no
        ' case is ignored.
        Dim cname As String = c.Name
        Select Case cname
            Case "cmbSeinenGengo"
                seinengappiNengappi.gengo = getCheckObjectItemValue(c)
            Case "txtSeinenYear"
                ' Year, month and day are each passed through Common.ZERO_SUPRESS with width 2
                ' before being stored.
                seinengappiNengappi.year = Common.ZERO_SUPRESS(c.Text, 2)
            Case "txtSeinenMonth"
                seinengappiNengappi.month = Common.ZERO_SUPRESS(c.Text, 2)
            Case "txtSeinenDay"
                seinengappiNengappi.day = Common.ZERO_SUPRESS(c.Text, 2)
            Case "cmbShusanGengo"
                shussanNengappi.gengo = getCheckObjectItemValue(c)
            Case "txtShusanYear"
                shussanNengappi.year = Common.ZERO_SUPRESS(c.Text, 2)
            Case "txtShusanMonth"
                shussanNengappi.month = Common.ZERO_SUPRESS(c.Text, 2)
            Case "txtShusanDay"
                shussanNengappi.day = Common.ZERO_SUPRESS(c.Text, 2)
            Case "lblSeikyuGengo"
                ' This era is read from the control and then passed through Common.GetJGengoCd,
                ' unlike the other two eras, which are stored as read; this date has no day part.
                seikyuNengappi.gengo = getCheckObjectItemValue(c)
                seikyuNengappi.gengo = Common.GetJGengoCd(seikyuNengappi.gengo)
            Case "lblSeikyuNen"
                ' These parts come from getCheckObjectItemValue, which for a Label is its Text.
                seikyuNengappi.year = Common.ZERO_SUPRESS(getCheckObjectItemValue(c), 2)
            Case "lblSeikyuTuki"
                seikyuNengappi.month = Common.ZERO_SUPRESS(getCheckObjectItemValue(c), 2)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Writes converted dates into fixed slots: seinengappiNengappi into 11, shussanNengappi into
    ''' 13 and seikyuNengappi into 2. A date with any empty part is skipped, and its slot keeps
    ''' whatever the scan put there.
    ''' </summary>
    Private Function setNengappiData(seikyuData As SeikyuDataCheckObject) As SeikyuDataCheckObject
        Dim err_check_object As FormatCheckMod.err_check_object = New FormatCheckMod.err_check_object
        If Not Common.isEmpty(seinengappiNengappi.gengo) _
                AndAlso Not Common.isEmpty(seinengappiNengappi.year) _
                AndAlso Not Common.isEmpty(seinengappiNengappi.month) _
                AndAlso Not Common.isEmpty(seinengappiNengappi.day) Then
            ' Only a date that FormatCheckMod.isWaDate accepts is converted; a rejected one leaves
            ' slot 11 unchanged.
            If FormatCheckMod.isWaDate(seinengappiNengappi) Then
                err_check_object = seikyuData(11)
                ' The slot gets the string built by Common.GetSeireki_YMD, and its era code is
                ' kept separately in CheckEra.
                err_check_object.CheckValue = Common.GetSeireki_YMD(seinengappiNengappi)
                err_check_object.CheckEra = seinengappiNengappi.gengo
                seikyuData(11) = err_check_object
            End If

        End If
        If Not Common.isEmpty(shussanNengappi.gengo) _
                AndAlso Not Common.isEmpty(shussanNengappi.year) _
                AndAlso Not Common.isEmpty(shussanNengappi.month) _
                AndAlso Not Common.isEmpty(shussanNengappi.day) Then
            If FormatCheckMod.isWaDate(shussanNengappi) Then
                err_check_object = seikyuData(13)
                err_check_object.CheckValue = Common.GetSeireki_YMD(shussanNengappi)
                err_check_object.CheckEra = shussanNengappi.gengo
                seikyuData(13) = err_check_object
            End If
        End If
        ' This date needs only era, year and month. Unlike the other two it is not tested with
        ' isWaDate, it is built by Common.GetSeireki_YM, and no CheckEra is set.
        If Not Common.isEmpty(seikyuNengappi.gengo) _
                AndAlso Not Common.isEmpty(seikyuNengappi.year) _
                AndAlso Not Common.isEmpty(seikyuNengappi.month) Then

            err_check_object = seikyuData(2)
            err_check_object.CheckValue = Common.GetSeireki_YM(seikyuNengappi)
            seikyuData(2) = err_check_object
        End If
        Return seikyuData
    End Function

    ''' <summary>
    ''' 対象のエラーメッセージをダイアログにより表示する
    ''' </summary>
    ''' <param name="errObject"></param>
    ''' <param name="subs"></param>
    ''' <remarks></remarks>
    Public Sub alertErrorMsg(ByVal errObject As CommErr.err_object, Optional ByVal subs() As String = Nothing)
        ' When errMessage is Nothing the text is looked up by errMessageId with subs substituted;
        ' otherwise the stored text is shown as is and subs is ignored. In both cases the dialog
        ' style comes from the message id.
        Dim msgBuff As String = ""
        If IsNothing(errObject.errMessage) Then
            msgBuff = Message.GetMessage(errObject.errMessageId, subs).MsgVal.ToString
        Else
            msgBuff = errObject.errMessage.ToString
        End If
        'メッセージの表示
        MsgBox(msgBuff, Common.getMsgBoxStyleType(errObject.errMessageId))

    End Sub
    ''' <summary>
    ''' 対象のエラーメッセージを指定したメッセージボックスに表示します。
    ''' </summary>
    ''' <param name="errObjectList"></param>
    ''' <param name="errMessageBox"></param>
    ''' <param name="Addmode"></param>
    ''' <remarks></remarks>
    Public Sub setErrorMsg(ByVal errObject As CommErr.err_object, ByVal errMessageBox As System.Windows.Forms.RichTextBox, Optional ByVal Addmode As Boolean = False)
        Dim msgBuff As String

        ' Each line is the id, a full-width colon, then the text; both fields must be non-Nothing,
        ' since ToString is called on them.
        msgBuff = errObject.errMessageId.ToString + "：" + errObject.errMessage.ToString
        If Addmode = False Then
            'メッセージが上書きモードの場合
            errMessageBox.Lines = {}
            errMessageBox.Text = msgBuff
        Else
            'メッセージが追記モードの場合
            If errMessageBox.Text = "" Then
                errMessageBox.AppendText(msgBuff)
            Else
                errMessageBox.AppendText(vbCrLf & msgBuff)
            End If
        End If

    End Sub
    ''' <summary>
    ''' リストの対象を取得し、エラー項目の背景色を設定する
    ''' </summary>
    ''' <param name="errObjectList"></param>
    ''' <param name="form"></param>
    ''' <remarks></remarks>
    Public Sub setError(ByVal errObject As CommErr.err_object, ByVal form As Control)
        ' Paints the control of each id in errObjectIdList pink, restarting the search from the
        ' form's top level for every id; errObjectIdList must not be Nothing.
        Dim errObjectId As String
        For i As Integer = 0 To errObject.errObjectIdList.Count - 1

            errObjectId = errObject.errObjectIdList(i).ToString

            Dim cMenber As System.Windows.Forms.Control.ControlCollection
            cMenber = form.Controls

            setErrorBackColor(cMenber, errObjectId)

        Next


    End Sub
    ''' <summary>
    ''' 対象のエラーメッセージをすべて表示します。
    ''' </summary>
    ''' <param name="errObjectList"></param>
    ''' <param name="errMessageBox"></param>
    ''' <remarks></remarks>
    Public Sub setErrorMsg(ByVal errObjectList As List(Of CommErr.err_object), ByVal errMessageBox As System.Windows.Forms.RichTextBox)
        ' Replaces the box contents with one line per error, in list order; an empty list declares
        ' an array with upper bound -1, that is zero elements, which clears the box.
        Dim msgBuff(errObjectList.Count - 1) As String
        For k As Integer = 0 To errObjectList.Count - 1
            msgBuff(k) = errObjectList(k).errMessageId.ToString + "：" + errObjectList(k).errMessage.ToString

        Next k
        errMessageBox.Lines = msgBuff
    End Sub
    ''' <summary>
    ''' リストの対象を取得し、エラー項目の背景色を設定する
    ''' </summary>
    ''' <param name="errObjectList"></param>
    ''' <param name="form"></param>
    ''' <remarks></remarks>
    Public Sub setError(ByVal errObjectList As List(Of CommErr.err_object), ByVal form As Control)
        ' For every error and every id in its list, searches the form for the control of that
        ' name; an id shared by two errors is simply painted twice.
        Dim errObjectId As String
        For i As Integer = 0 To errObjectList.Count - 1
            For j As Integer = 0 To errObjectList(i).errObjectIdList.Count - 1
                errObjectId = errObjectList(i).errObjectIdList(j).ToString
                Dim cMenber As System.Windows.Forms.Control.ControlCollection
                cMenber = form.Controls
                setErrorBackColor(cMenber, errObjectId)
            Next
        Next
    End Sub

    ''' <summary>
    ''' 対象の項目名の背景色をピンク色に設定する
    ''' </summary>
    ''' <param name="cMenber">form.controls</param>
    ''' <param name="errObjectId">項目個所が分かる項目ID</param>
    ''' <remarks></remarks>
    Private Sub setErrorBackColor(cMenber As System.Windows.Forms.Control.ControlCollection, ByVal errObjectId As String)
        'エラー項目を取得
        Dim enableOB As Control
        Dim cMenberSub As System.Windows.Forms.Control.ControlCollection
        ' Stops at the first control whose name matches, so only one control per id turns pink; it
        ' searches the same two levels that getSeikyuDataCheckObject reads.
        For i As Integer = 0 To cMenber.Count - 1

            If TypeOf (cMenber(i)) Is System.Windows.Forms.GroupBox Then
                '取得したコントロールがグループボックスの場合
                cMenberSub = cMenber(i).Controls

                For j As Integer = 0 To cMenberSub.Count - 1

                    enableOB = cMenberSub(j)

                    If enableOB.Name.Equals(errObjectId) Then
                        '取得したコントロールがエラー項目の場合
                        enableOB.BackColor = Color.Pink
                        Exit Sub
                    End If
                Next j
            Else
                '取得したコントロールがグループボックス以外の場合
                enableOB = cMenber(i)

                If enableOB.Name.Equals(errObjectId) Then
                    '取得したコントロールがエラー項目の場合
                    enableOB.BackColor = Color.Pink
                    Exit Sub
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' 対象のエラーメッセージをリセットします
    ''' </summary>
    ''' <param name="errMessageBox"></param>
    ''' <remarks></remarks>
    Public Sub resetErrorMsg(ByVal errMessageBox As System.Windows.Forms.RichTextBox)

        ' Assigning an empty Lines array empties the box.
        errMessageBox.Lines = {}

    End Sub
    ''' <summary>
    ''' エラー項目の背景色を設定する
    ''' </summary>
    ''' <param name="form"></param>
    ''' <remarks></remarks>
    Public Sub resetError(ByVal form As Control)

        Dim cMenber As System.Windows.Forms.Control.ControlCollection
        cMenber = form.Controls

        resetErrorBackColor(cMenber)

    End Sub
    ''' <summary>
    ''' Undoes setErrorBackColor over the same two levels, touching only controls that are currently
    ''' pink, so other custom colors survive. An enabled CheckBox or any disabled control gets
    ''' SystemColors.Control; every other enabled control gets SystemColors.Window.
    ''' </summary>
    Private Sub resetErrorBackColor(cMenber As System.Windows.Forms.Control.ControlCollection)
        'エラー項目を取得
        Dim enableOB As Control
        Dim cMenberSub As System.Windows.Forms.Control.ControlCollection
        For i As Integer = 0 To cMenber.Count - 1

            If TypeOf (cMenber(i)) Is System.Windows.Forms.GroupBox Then
                cMenberSub = cMenber(i).Controls

                For j As Integer = 0 To cMenberSub.Count - 1
                    enableOB = cMenberSub(j)
                    If enableOB.BackColor = Color.Pink Then
                        If enableOB.Enabled Then
                            If TypeOf (enableOB) Is System.Windows.Forms.CheckBox Then
                                enableOB.BackColor = SystemColors.Control
                            Else
                                enableOB.BackColor = SystemColors.Window
                            End If
                        Else
                            enableOB.BackColor = SystemColors.Control
                        End If

                    End If
                Next j
            Else

                enableOB = cMenber(i)
                ' A top-level control follows the same restore rules as one inside a group box.
                If enableOB.BackColor = Color.Pink Then
                    If enableOB.Enabled Then
                        If TypeOf (enableOB) Is System.Windows.Forms.CheckBox Then
                            enableOB.BackColor = SystemColors.Control
                        Else
                            enableOB.BackColor = SystemColors.Window
                        End If
                    Else
                        enableOB.BackColor = SystemColors.Control
                    End If
                End If
            End If
        Next i


    End Sub
    ''' <summary>
    ''' エラー情報を設定し、返却する
    ''' </summary>
    ''' <param name="msgId">メッセージID</param>
    ''' <param name="checkObject">チェックオブジェクトクラス</param>
    ''' <param name="subs">置換対象文字列</param>
    ''' <returns>エラー情報クラス</returns>
    ''' <remarks>点の位置が異なる場合はnothingを返却する</remarks>
    Public Function setErrorObject(ByVal msgId As String, _
                                    ByVal checkObject As FormatCheckMod.err_check_object, _
                                    Optional ByVal subs() As String = Nothing) As CommErr.err_object

        ' When Common.isEmpty reports subs as empty, it is replaced with a zero-length array
        ' before the message lookup.
        If Common.isEmpty(subs) Then
            subs = {}
        End If

        ' No id list is passed on, so the record highlights only checkObject.CheckId.
        Dim errObj As err_object = setErrorObjects(msgId, checkObject, subs)
        Return errObj

    End Function

    ''' <summary>
    ''' エラー情報を設定し、返却する
    ''' </summary>
    ''' <param name="msgId">メッセージID</param>
    ''' <param name="checkObject">チェックオブジェクトクラス</param>
    ''' <param name="subs">置換対象文字列</param>
    ''' <returns>エラー情報クラス</returns>
    ''' <remarks>点の位置が異なる場合はnothingを返却する</remarks>
    Public Function setErrorObjects(ByVal msgId As String, _
                                    ByVal checkObject As FormatCheckMod.err_check_object, _
                                    ByVal subs() As String, _
                                    Optional ByVal errObjectIds As List(Of String) = Nothing) As CommErr.err_object
        ' The message and id list come from setErrorMessages, keyed by the check's CheckId.
        Dim errObj As err_object = setErrorMessages(msgId, checkObject.CheckId, subs, errObjectIds)

        ' When CommInfo.Env equals SystemConfigConstants.EXE_FLG_IRYOKIKAN, the record is returned
        ' without the item name and value; in any other environment both are copied from the check
        ' object.
        If CommInfo.Env = SystemConfigConstants.EXE_FLG_IRYOKIKAN Then
            Return errObj
        End If

        errObj.errObjectName = checkObject.CheckName
        errObj.errObjectValue = checkObject.CheckValue

        Return errObj

    End Function

    ''' <summary>
    ''' エラー情報を設定し、返却する
    ''' </summary>
    ''' <param name="msgId">メッセージID</param>
    ''' <param name="checkObjectId">チェックオブジェクトID</param>
    ''' <param name="subs">置換対象文字列</param>
    ''' <returns>エラー情報クラス</returns>
    ''' <remarks></remarks>
    Public Function setErrorMessage(ByVal msgId As String, _
                                    ByVal checkObjectId As String, _
                                    Optional ByVal subs() As String = Nothing) As CommErr.err_object
        ' A subs value that Common.isEmpty reports as empty becomes a zero-length array, as in
        ' setErrorObject.
        If Common.isEmpty(subs) Then
            subs = {}
        End If

        ' Only an id is known here, so errObjectName and errObjectValue stay Nothing.
        Dim errObj As err_object = setErrorMessages(msgId, checkObjectId, subs)

        Return errObj

    End Function
    ''' <summary>
    ''' エラー情報を設定し、返却する
    ''' </summary>
    ''' <param name="msgId">メッセージID</param>
    ''' <param name="checkObjectId">チェックオブジェクトクラス</param>
    ''' <param name="subs">置換対象文字列</param>
    ''' <returns>エラー情報クラス</returns>
    ''' <remarks></remarks>
    Public Function setErrorMessages(ByVal msgId As String, _
                                    ByVal checkObjectId As String, _
                                     ByVal subs() As String, _
                                    Optional ByVal errObjectIds As List(Of String) = Nothing) As CommErr.err_object

        ' errMessageId is taken from the message that was looked up, not from msgId, so the record
        ' carries whatever id Message.GetMessage reports.
        Dim errObj As err_object = New err_object()
        Dim errMessage As Message.srtMsg = Message.GetMessage(msgId, subs)

        errObj.errObjectId = checkObjectId
        errObj.errMessageId = errMessage.MsgId
        errObj.errMessage = errMessage.MsgVal

        ' When Common.isEmpty reports no id list, a one-element list holding checkObjectId is
        ' used; a supplied list is stored by reference, so later changes to it show in the record.
        If Common.isEmpty(errObjectIds) Then
            errObjectIds = New List(Of String)
            errObjectIds.Add(checkObjectId)
        End If

        errObj.errObjectIdList = errObjectIds
        Return errObj

    End Function

    ''' <summary>
    ''' FormにcheckObjectクラスをセットする
    ''' </summary>
    ''' <param name="form">チェック元クラス</param>
    ''' <param name="itemName">対象項目名</param>
    ''' <returns>項目クラス</returns>
    ''' <remarks></remarks>
    Public Function getCheckObject(ByVal targetControl As Control, ByVal itemName As String) As FormatCheckMod.err_check_object

        ' Builds a single check from one control: its name as CheckId, the given display name as
        ' CheckName, and its current value.
        Dim checkObject As FormatCheckMod.err_check_object = New FormatCheckMod.err_check_object

        checkObject.CheckId = targetControl.Name
        checkObject.CheckName = itemName
        checkObject.CheckValue = getCheckObjectItemValue(targetControl)

        Return checkObject

    End Function
    ''' <summary>
    ''' Formからチェック対象の項目値を返却する
    ''' </summary>
    ''' <param name="form"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getCheckObjectItemValue(ByVal targetControl As Control) As String
        ' Any control type not matched below yields the empty string.
        Dim value As String = ""

        ' The first matching TypeOf wins, and the custom numeric boxes are tested ahead of
        ' TextBox, so reordering these branches can change which property is read.
        If TypeOf (targetControl) Is UserTextBox_NumOnly Then
            Dim ctrl As UserTextBox_NumOnly = CType(targetControl, UserTextBox_NumOnly)
            value = ctrl.Value

        ElseIf TypeOf (targetControl) Is UserTextBox_NumOnly_ForZero Then
            Dim ctrl As UserTextBox_NumOnly_ForZero = CType(targetControl, UserTextBox_NumOnly_ForZero)
            value = ctrl.Value

        ElseIf TypeOf (targetControl) Is System.Windows.Forms.TextBox Then
            Dim ctrl As System.Windows.Forms.TextBox = CType(targetControl, System.Windows.Forms.TextBox)
            value = ctrl.Text
        ElseIf TypeOf (targetControl) Is System.Windows.Forms.ComboBox Then
            Dim ctrl As System.Windows.Forms.ComboBox = CType(targetControl, System.Windows.Forms.ComboBox)
            ' SelectedValue is an Object assigned to a String, so with nothing selected the result
            ' is Nothing rather than the empty string.
            value = ctrl.SelectedValue
        ElseIf TypeOf (targetControl) Is System.Windows.Forms.Label Then
            Dim ctrl As System.Windows.Forms.Label = CType(targetControl, System.Windows.Forms.Label)
            value = ctrl.Text
        ElseIf TypeOf (targetControl) Is System.Windows.Forms.MaskedTextBox Then
            Dim ctrl As System.Windows.Forms.MaskedTextBox = CType(targetControl, System.Windows.Forms.MaskedTextBox)
            value = ctrl.Text
        ElseIf TypeOf (targetControl) Is System.Windows.Forms.CheckBox Then
            Dim ctrl As System.Windows.Forms.CheckBox = CType(targetControl, System.Windows.Forms.CheckBox)
            ' A CheckBox always yields "1" when checked and "0" otherwise, never the empty string.
            value = UNCHECKED_VALUE
            If ctrl.Checked = True Then
                value = CHECKED_VALUE
            End If

        End If
        Return value
    End Function
End Class
