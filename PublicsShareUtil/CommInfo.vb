' Defines an application exception that carries an optional message ID with parameters and a
' growing block of diagnostic text, plus a holder of shared session values and settings read from
' app configuration. Callers catch or create a CommException, add context through the SetAddInfo*
' methods, then call OutputErrInfo. OutputErrInfo shows the message in a RichTextBox through
' CommErr, writes a message log, and writes a full exception log through LogComposer. The
' LogComposer copies CommInfo.FuncID and CommInfo.UserID when the exception is constructed, so
' those shared values must be set before any exception is created.
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Configuration


''' <summary>
''' CommException
''' </summary>
Public Class CommException
    Inherits Exception

    ''' <summary>
    ''' メッセージID
    ''' </summary>
    Protected m_messageIdValue As String = ""

    ''' <summary>
    ''' メッセージパラメータ
    ''' </summary>
    Protected m_messageSubValue As String() = Nothing

    ''' <summary>
    ''' 追加情報
    ''' </summary>
    Protected m_addInfoValue As String = ""

    ''' <summary>
    ''' LogComposerクラスのインスタンス
    ''' </summary>
    Protected m_logs As LogComposer

    ''' <summary>
    ''' Holds an empty string unless a constructor was given a message ID that Common.isEmpty does
    ''' not treat as empty.
    ''' </summary>
    Public Overridable ReadOnly Property messageId() As String
        Get
            Return m_messageIdValue
        End Get
    End Property

    ''' <summary>
    ''' Returns the stored array reference itself, so changes made through it alter what is later
    ''' displayed and logged.
    ''' </summary>
    Public Overridable ReadOnly Property MessageSub() As String()
        Get
            Return m_messageSubValue
        End Get
    End Property

    Public Overridable Property AddInfo() As String
        Set(ByVal value As String)
            ' Empty values are ignored, so assigning an empty string never clears text already
            ' gathered.
            If Not Common.isEmpty(value) Then
                m_addInfoValue = value
            End If
        End Set
        Get
            Return m_addInfoValue
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="exMessage">エラー情報</param>
    ''' <param name="inner">例外</param>
    ''' <param name="addInfo">追加情報</param>
    Public Sub New(ByVal exMessage As String, ByVal inner As Exception, Optional ByVal addInfo As String = "")
        MyBase.New(exMessage, inner)
        initObj(addInfo)
    End Sub

    ''' <summary>
    ''' 引数ありコンストラクタ
    ''' </summary>
    ''' <param name="inner">例外</param>
    ''' <param name="addInfo">追加情報</param>
    Public Sub New(ByVal inner As Exception, Optional ByVal addInfo As String = "")
        ' This constructor and the next pass the same fixed generic text as Exception.Message;
        ' which message is shown depends on the stored message ID instead.
        MyBase.New("想定外のエラーが発生しました。", inner)
        initObj(addInfo)
    End Sub

    ''' <summary>
    ''' 引数ありコンストラクタ
    ''' </summary>
    ''' <param name="messageId">メッセージID</param>
    ''' <param name="messageSub">メッセージパラメータ</param>
    ''' <param name="inner">例外</param>
    ''' <param name="addInfo">追加情報</param>
    Public Sub New(ByVal messageId As String, ByVal messageSub As String(), ByVal inner As Exception, Optional ByVal addInfo As String = "")
        MyBase.New("想定外のエラーが発生しました。", inner)
        setMessageID(messageId, messageSub)
        initObj(addInfo)
    End Sub

    ''' <summary>
    ''' 初期化処理。
    ''' </summary>
    ''' <param name="addInfo">追加情報</param>
    Protected Sub initObj(ByVal addInfo As String)

        ' A line break is always appended, so each block added later by the SetAddInfo* methods
        ' starts on its own line.
        Me.AddInfo = addInfo & vbCrLf

        ' Every instance owns its own LogComposer, which loggingExceptionInfo later writes
        ' through.
        m_logs = New LogComposer()

        ' FuncID and UserID are copied at construction, so changing CommInfo afterwards does not
        ' affect this exception's log.
        m_logs.FuncId = CommInfo.FuncID
        m_logs.UserId = CommInfo.UserID

    End Sub

    ''' <summary>
    ''' MessageID、MessageSubを格納
    ''' </summary>
    ''' <param name="messageId">メッセージID</param>
    ''' <param name="subs">メッセージパラメータ</param>
    Protected Sub setMessageID(ByVal messageId As String, ByVal subs As String())

        ' When the ID is empty, the ID and parameters keep their defaults, so setDispMsg falls
        ' back to its generic message.
        If Not Common.isEmpty(messageId) Then

            m_messageIdValue = messageId
            m_messageSubValue = subs

        End If

    End Sub

    ''' <summary>
    ''' 例外のエラー情報をログに出力します。
    ''' </summary>
    Protected Overridable Sub loggingExceptionInfo()

        Dim logs As New List(Of String)
        Dim logText As String = ""

        Try
            ' Builds one framed block: a header, ToString (message, inner exception and stack
            ' trace), the AddInfo section if present, and a closing rule.
            logText &= "【ExceptionInformation】" &
                "-------------------------------------------------------------------------------------------------------" & vbCrLf

            logText &= Me.ToString & vbCrLf
            If Not Common.isEmpty(m_addInfoValue) Then
                logText &= "<AddInformation>" &
                "--------------------------------------------------------------------------------------------------------------------------------------" & vbCrLf
                logText &= m_addInfoValue
            End If
            logText &= "-----------------------------------------------------------------------------------------------------------------------------------------------------"
            ' Any failure here propagates to OutputErrInfo, which catches it and shows a message
            ' box.
            m_logs.Log(logText)

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' ログを出力します。
    ''' </summary>
    ''' <param name="messageId">メッセージID</param>
    ''' <param name="messageSub">メッセージパラメータ</param>
    Protected Sub loggingMsg(ByVal messageId As String, ByVal messageSub As String())
        Try

            ' A message log is written only when a message ID was stored; ID-less exceptions rely
            ' on the exception log alone.
            If Not Common.isEmpty(messageId) Then

                Dim logs As New LogComposer

                logs.MsgLog(messageId, messageSub, "")

            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' エラーメッセージを表示します。
    ''' </summary>
    ''' <param name="rtbMessage">エラーメッセージを表示するRichTextBox</param>
    Protected Sub setDispMsg(ByRef rtbMessage As RichTextBox)

        Dim comErr As New CommErr
        Try
            ' With no stored ID, the fixed code MWMA9999E and its single fixed parameter are shown
            ' instead.
            If Not Common.isEmpty(m_messageIdValue) Then
                comErr.setErrorMsg( _
                    comErr.setErrorObject(m_messageIdValue, Nothing, m_messageSubValue), rtbMessage, True)
            Else
                comErr.setErrorMsg( _
                    comErr.setErrorObject("MWMA9999E", Nothing, {"処理中に想定外のエラ－が発生しました。ログを参照し、"}), rtbMessage, True)
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Clearing the local reference only drops this method's variable.
            comErr = Nothing
        End Try

    End Sub

#Region "AddInfo追加処理群"

    ''' <summary>
    ''' 発生個所、指定文字列を追記します。
    ''' </summary>
    ''' <param name="addInfo">追記したい情報</param>
    Public Sub SetAddInfo(ByVal addInfo As String)

        ' Frame 1 is the method that called SetAddInfo, so the header names the caller's type and
        ' method, e.g. 【MyApp.Form1.btnSave_Click】.
        Dim stackFrame As System.Diagnostics.StackFrame = New System.Diagnostics.StackFrame(1)
        Dim method As System.Reflection.MethodBase = stackFrame.GetMethod()

        Dim addInfoHead As String = "【" & method.DeclaringType.FullName & "." & method.Name & "】" & vbCrLf & addInfo

        ' The header is built unconditionally but appended only when the text is non-empty.
        ' Writing m_addInfoValue directly bypasses the property setter.
        If Not Common.isEmpty(addInfo) Then
            m_addInfoValue &= addInfoHead & vbCrLf
        End If

    End Sub

    ''' <summary>
    ''' エラーチェック定数オブジェクトの情報を追記します。
    ''' </summary>
    ''' <param name="errChkObj">エラーチェック定数オブジェクト</param>
    Public Sub SetAddInfoErrChkObj(ByVal errChkObj As err_check_object, Optional ByVal etcInfo As String = "")

        Dim errChkObjInfo As String = ""

        Try

            ' IIf evaluates both branches, so each field is read whatever the test result. An
            ' empty value is written as an empty bracket pair.
            Dim tChildId As String = CStr(IIf(Common.isEmpty(errChkObj.CheckId), "", errChkObj.CheckId))
            Dim tChildName As String = CStr(IIf(Common.isEmpty(errChkObj.CheckName), "", errChkObj.CheckName))
            Dim tValue As String = CStr(IIf(Common.isEmpty(errChkObj.CheckValue), "", errChkObj.CheckValue))

            ' Frame 1 is the caller. When SetAddInfoErrChkObjList makes this call, the header
            ' names that list method rather than the original caller.
            Dim stackFrame As System.Diagnostics.StackFrame = New System.Diagnostics.StackFrame(1)
            Dim method As System.Reflection.MethodBase = stackFrame.GetMethod()

            errChkObjInfo &= "【" & method.DeclaringType.FullName & "." & method.Name & "】" &
                                                   "-- errCheckObject -- "

            errChkObjInfo &= " *CheckId：[" & tChildId & "] "
            errChkObjInfo &= " *CheckName：[" & tChildName & "] "
            errChkObjInfo &= " *CheckValue：[" & tValue & "] "

            errChkObjInfo &= vbCrLf
            If Not Common.isEmpty(etcInfo) Then
                errChkObjInfo &= etcInfo & vbCrLf
            End If
        Catch ex As Exception
            ' If anything above throws, the whole block is dropped, so a partial line is never
            ' appended.
            errChkObjInfo = ""
        End Try

        ' Appending through the property goes through its setter. An empty block leaves the
        ' existing text unchanged.
        Me.AddInfo &= errChkObjInfo

    End Sub

    ''' <summary>
    ''' エラーチェック定数オブジェクトの情報を追記します。
    ''' </summary>
    ''' <param name="checkObjectList">エラーチェック定数オブジェクトのリスト</param>
    Public Sub SetAddInfoErrChkObjList(ByVal checkObjectList As List(Of err_check_object), Optional ByVal etcInfo As String = "")

        Dim chkObjInfo As String = ""
        Dim existFlg As Boolean = False

        Try
            Dim stackFrame As System.Diagnostics.StackFrame = New System.Diagnostics.StackFrame(1)
            Dim method As System.Reflection.MethodBase = stackFrame.GetMethod()

            chkObjInfo &= "【" & method.DeclaringType.FullName & "." & method.Name & "】" &
                                                        "-- errCheckObjectList -- "


            ' An empty list still produces one header line with empty placeholders. A non-empty
            ' list gets a bare header, and its items are appended afterwards.
            If Common.isEmpty(checkObjectList) OrElse checkObjectList.Count = 0 Then
                chkObjInfo &= " *CheckId：[] "
                chkObjInfo &= " *CheckName：[] "
                chkObjInfo &= " *CheckValue：[] "
            Else
                existFlg = True
            End If
            chkObjInfo &= vbCrLf

            If Not Common.isEmpty(etcInfo) Then
                chkObjInfo &= etcInfo & vbCrLf
            End If
        Catch ex As Exception
            chkObjInfo = ""
        End Try

        ' The list header and etcInfo are appended before the items, so etcInfo appears once,
        ' above the per-item lines.
        Me.AddInfo &= chkObjInfo

        If existFlg Then
            ' Each item is appended through SetAddInfoErrChkObj without etcInfo. A two-item list
            ' yields the list header plus two item lines, each naming this method as caller.
            For i = 0 To checkObjectList.Count - 1
                SetAddInfoErrChkObj(checkObjectList(i))
            Next
        End If

    End Sub

    ''' <summary>
    ''' DataTableの情報を追記します。
    ''' </summary>
    ''' <param name="dr">追記したいDataRow</param>
    Public Sub SetAddInfoDR(ByVal dr As DataRow, Optional ByVal etcInfo As String = "")

        '入力が有効なら追記
        If Not (Common.isEmpty(dr) OrElse dr.Table.Columns.Count = 0) Then

            ' Rows from tables with no columns were skipped by the guard above, so a column loop
            ' always has at least one entry here.
            Dim drInfo As String = ""

            Try
                Dim stackFrame As System.Diagnostics.StackFrame = New System.Diagnostics.StackFrame(1)
                Dim method As System.Reflection.MethodBase = stackFrame.GetMethod()

                drInfo &= "【" & method.DeclaringType.FullName & "." & method.Name & "】*DataTableName：[" & dr.Table.TableName & "]" & vbCrLf
                For i = 0 To dr.Table.Columns.Count - 1
                    ' Columns are numbered from 1 and kept on one line, e.g. a row with ID 5 and
                    ' NAME abc gives "1.ID：[5] 2.NAME：[abc] ". A DBNull value shows as empty
                    ' brackets.
                    drInfo &= (i + 1).ToString & "." & dr.Table.Columns(i).ColumnName & "：[" & dr(i).ToString & "] "
                Next
                drInfo &= vbCrLf
                If Not Common.isEmpty(etcInfo) Then
                    drInfo &= etcInfo & vbCrLf
                End If
            Catch ex As Exception
                drInfo = ""
            End Try

            Me.AddInfo &= drInfo

        End If

    End Sub

    ''' <summary>
    ''' OraCommandの情報を追記します。
    ''' </summary>
    ''' <param name="oraCmd">追記したいOraCommand</param>
    Public Sub SetAddInfoSQL(ByVal oraCmd As OracleClient.OracleCommand, Optional ByVal etcInfo As String = "")

        '入力が有効なら追記
        If Not Common.isEmpty(oraCmd) Then

            Dim sqlInfo As String = ""
            Try
                Dim stackFrame As System.Diagnostics.StackFrame = New System.Diagnostics.StackFrame(1)
                Dim method As System.Reflection.MethodBase = stackFrame.GetMethod()

                ' The SQL text goes on its own line below the caller header.
                sqlInfo &= "【" & method.DeclaringType.FullName & "." & method.Name & "】*SQL：" & vbCrLf _
                    & oraCmd.CommandText.ToString() & vbCrLf
                For i = 0 To oraCmd.Parameters.Count - 1
                    ' The parameter heading is written only before the first parameter, so a
                    ' command with no parameters has none.
                    If i = 0 Then
                        sqlInfo &= "--SQLParameters--：" & vbCrLf
                    End If

                    ' Any exception while formatting, such as a parameter with no value, drops the
                    ' whole SQL block via the catch below.
                    sqlInfo &= (i + 1).ToString & "." & oraCmd.Parameters(i).ParameterName.ToString & "：[" & oraCmd.Parameters(i).Value.ToString & "] "
                Next
                sqlInfo &= vbCrLf
                If Not Common.isEmpty(etcInfo) Then
                    sqlInfo &= etcInfo & vbCrLf
                End If
            Catch ex As Exception
                sqlInfo = ""
            End Try

            Me.AddInfo &= sqlInfo

        End If

    End Sub

    ''' <summary>
    ''' OraDataReaderの情報を追記します。
    ''' </summary>
    ''' <param name="oraReader">追記したいOraDataReader</param>
    Public Sub SetAddInfoOraReader(ByVal oraReader As OracleClient.OracleDataReader, Optional ByVal etcInfo As String = "")

        '入力が有効なら追記
        If Not Common.isEmpty(oraReader) AndAlso Not oraReader.IsClosed AndAlso oraReader.HasRows Then

            Dim readerInfo As String = ""

            Try
                Dim stackFrame As System.Diagnostics.StackFrame = New System.Diagnostics.StackFrame(1)
                Dim method As System.Reflection.MethodBase = stackFrame.GetMethod()

                readerInfo &= "【" & method.DeclaringType.FullName & "." & method.Name & "】*ResaultTable：" & vbCrLf

                ' Values come from the row the reader is currently on, so the caller must already
                ' have called Read. Otherwise GetValue throws and the catch leaves nothing
                ' appended.
                For i = 0 To oraReader.FieldCount - 1
                    readerInfo &= (i + 1).ToString & "." & oraReader.GetName(i) & "：[" & oraReader.GetValue(i).ToString & "] "
                Next
                readerInfo &= vbCrLf
                If Not Common.isEmpty(etcInfo) Then
                    readerInfo &= etcInfo & vbCrLf
                End If
            Catch ex As Exception
                readerInfo = ""
            End Try

            Me.AddInfo &= readerInfo

        End If

    End Sub

#End Region


    ''' <summary>
    ''' エラ－情報を表示、ログ出力します。
    ''' </summary>
    ''' <param name="rtbMessage">エラ－メッセージを表示するRichTextBox</param>
    ''' <param name="msgLogFlg">メッセージログを出力するかどうか</param>
    Public Overridable Sub OutputErrInfo(ByRef rtbMessage As RichTextBox, Optional ByVal msgLogFlg As Boolean = True)

        ' Order is display, then message log, then exception log. A failure in an earlier step
        ' skips the later ones.
        Try
            setDispMsg(rtbMessage)

            If msgLogFlg Then
                loggingMsg(Me.m_messageIdValue, m_messageSubValue)
            End If

            loggingExceptionInfo()

        Catch ex As Exception
            ' Every failure is caught and reported in a critical message box with the stored ID
            ' and the error text, so this method does not throw to its caller.
            Dim msg As String
            msg = "エラ－情報出力中に例外が発生しました。システム管理者にご連絡ください。" & vbCrLf
            msg &= "ExceptionInformation：" & vbCrLf & "SetMessageId：" & m_messageIdValue & vbCrLf & "StuckTrace：" & ex.ToString

            MsgBox(msg, MsgBoxStyle.Critical, "")
        End Try

    End Sub

    ''' <summary>
    ''' エラ－情報を表示、ログ出力します。
    ''' </summary>
    ''' <param name="msgLogFlg">メッセージログを出力するかどうか</param>
    Public Overridable Sub OutputErrInfo(Optional ByVal msgLogFlg As Boolean = True)

        ' Same as the overload above but with no on-screen display, for callers without a
        ' RichTextBox. Logging order and failure handling are unchanged.
        Try
            If msgLogFlg Then
                loggingMsg(Me.m_messageIdValue, m_messageSubValue)
            End If

            loggingExceptionInfo()

        Catch ex As Exception

            Dim msg As String
            msg = "エラ－情報出力中に例外が発生しました。システム管理者にご連絡ください。" & vbCrLf
            msg &= "ExceptionInformation：" & vbCrLf & "SetMessageId：" & m_messageIdValue & vbCrLf & "StuckTrace：" & ex.ToString

            MsgBox(msg, MsgBoxStyle.Critical, "")

        End Try

    End Sub

End Class


''' <summary>
''' All members are Shared, so they form one process-wide copy. The configuration-based fields are
''' read once, when the class is first used.
''' </summary>
Public Class CommInfo
    Public Shared UserID As String = ""
    Public Shared FuncID As String = ""
    Public Shared SeikyuNenGetu As String = ""  '請求年月
    Public Shared SinryoNenGetu As String = ""  '診療年月

    ''' <summary>
    ''' AppSettings returns Nothing for a missing key, so these string settings may be Nothing
    ''' rather than empty.
    ''' </summary>
    Public Shared DebugMode As String = ConfigurationManager.AppSettings("Mode")
    Public Shared Env As String = ConfigurationManager.AppSettings("ExeFlg")
    Public Shared TmplateDirectory As String = ConfigurationManager.AppSettings("TmplateDirectory")
    Public Shared LogFileDirectory As String = ConfigurationManager.AppSettings("LogFileDirectory")
    Public Shared CodePropetyDirectory As String = ConfigurationManager.AppSettings("CodePropertyDirectory")
    Public Shared MsgPropertyDirectory As String = ConfigurationManager.AppSettings("MsgPropertyDirectory")
    Public Shared MsgPropertyFileID As String = ConfigurationManager.AppSettings("MsgPropertyFileID")
    Public Shared VersionNo As String = ConfigurationManager.AppSettings("Version")

    ''' <summary>
    ''' A missing or non-numeric value here or below makes the conversion throw during type
    ''' initialization, which surfaces as a TypeInitializationException on first use of CommInfo.
    ''' </summary>
    Public Shared ExtPrmCount As Integer = CType(ConfigurationManager.AppSettings("ExtPrmCount"), Integer)
    ''' <summary>
    ''' A VB array declaration takes the upper bound, so ExtPrmCount 3 gives four slots, indices 0
    ''' through 3.
    ''' </summary>
    Public Shared ExtPrmXXX(ExtPrmCount) As String


    ''' <summary>
    ''' Converting to Integer and back normalises the text, e.g. a setting of " 05" is stored as
    ''' "5".
    ''' </summary>
    Public Shared RetroactivityYear As String = CStr(CInt(ConfigurationManager.AppSettings("RetroactivityYear")))
    Public Shared MaxAge As String = CStr(CInt(ConfigurationManager.AppSettings("MaxAge")))
    Public Shared SubmissionDeadline As String = CStr(CInt(ConfigurationManager.AppSettings("SubmissionDeadline")))

    ''' <summary>
    ''' These display colours start as empty strings. The class does not assign them itself.
    ''' </summary>
    Public Shared WindowBaseColor As String = ""                    'フォームカラー
    Public Shared WindowGroupTitleFontColor As String = ""          'フレームフォントカラー
    Public Shared WindowGroupFontColor As String = ""               'ラベルフォントカラー
    Public Shared ButtonFontColor As String = ""                    'ボタンフォントカラー
    Public Shared ButtonBackColor As String = ""                    'ボタンバックカラー
    Public Shared TableColumnColor As String = ""                   'テーブル列名の背景色
    Public Shared TableHeaderFontColor As String = ""               'テーブル列名の文字色
    Public Shared TableRowColor As String = ""                      'テーブル行の背景色
    Public Shared TableFontColor As String = ""                     'テーブル行の文字色
End Class
