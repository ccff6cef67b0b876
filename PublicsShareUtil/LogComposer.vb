' Writes timestamped lines to a daily Shift-JIS log file under a monthly folder, with the folder,
' environment, debug flag, function ID and user ID taken from CommInfo when the instance is built.
' Log and DebugLog write free text, while MsgLog and DebugMsgLog resolve a message ID through
' Message.GetMessage and add a level tag from FormatLogLvl; the Debug variants write nothing
' unless the debug flag is set. WritePrintSql and debugSqlPrint dump an OracleCommand's text and
' parameters. Every write goes through Common.WriteAdd in append mode, and errors from message
' lookup or writing reach the caller.
Imports System.Text
Imports Publics.Share.Util.Message
Imports System.IO
Imports System.Data.OracleClient

Public Class LogComposer

    Private m_Debug As Boolean = False
    Private m_FuncId As String = ""
    Private m_UserId As String = ""
    Private m_Env As String = ""
    Private m_logFileDir As String = ""
    Private m_logFilePath As String = ""
    Private m_Encoding As Encoding = Encoding.GetEncoding("Shift-Jis")
    ''' <summary>
    ''' No member changes this, so every write appends to the existing file.
    ''' </summary>
    Private m_append As Boolean = True
    Public Sub New()

        ' The date is read only here, so the file name is fixed when the instance is built: an
        ' instance created before midnight keeps writing to the earlier day's file.
        Dim dtToday As String = Format(Now, "yyyyMMdd")
        Dim dtTodayMonth As String = Format(Now, "yyyyMM")

        '環境
        m_Env = CommInfo.Env
        'デバックモード
        m_Debug = CommInfo.DebugMode.Equals(SystemConfigConstants.DEBUG_MODE_DEBUG)
        '機能ID
        m_FuncId = CommInfo.FuncID
        'ユーザーID
        m_UserId = CommInfo.UserID

        ' The result is <LogFileDirectory>\yyyyMM as the folder and yyyyMMdd_<Env>.log inside it,
        ' so each month gets its own folder and each environment its own daily file.
        m_logFileDir = CommInfo.LogFileDirectory + "\" + dtTodayMonth
        m_logFilePath = m_logFileDir & "\" & dtToday & "_" & m_Env & ".log"
        ' Folder calls take the platform's separator (see Common.CheckFileExist).
        m_logFileDir = m_logFileDir.Replace("\", Path.DirectorySeparatorChar)


        ' CreateDirectory also creates missing parent folders; if it fails, the constructor throws
        ' and no logger is made.
        If Not Directory.Exists(m_logFileDir) Then
            Directory.CreateDirectory(m_logFileDir)
        End If


    End Sub


    ''' <summary>{デバックモード}</summary>
    ''' <value>{デバックモード}</value>
    Public WriteOnly Property Debug() As Boolean
        Set(ByVal Value As Boolean)
            ' Replaces the value read from CommInfo and affects only later DebugLog and
            ' DebugMsgLog calls.
            Me.m_Debug = Value
        End Set

    End Property

    ''' <summary>
    ''' Overrides the function ID from CommInfo; it appears only in MsgLog and DebugMsgLog lines.
    ''' </summary>
    Public WriteOnly Property FuncId() As String
        Set(ByVal Value As String)
            Me.m_FuncId = Value
        End Set

    End Property

    ''' <summary>
    ''' Overrides the user ID from CommInfo; it is printed only outside the IRYOKIKAN environment.
    ''' </summary>
    Public WriteOnly Property UserId() As String
        Set(ByVal Value As String)
            Me.m_UserId = Value
        End Set

    End Property

    Public Sub Log(ByVal strLog As String)
        ' Milliseconds follow the seconds with no separator, so 12:34:56 and 789 ms print as
        ' 12:34:56789.
        Dim dtToday = Format(Now, "yyyy/MM/dd HH:mm:ssfff")
        Dim strLogContents = ""
        Try

            'ログ内容
            strLogContents = dtToday & " " & strLog

            'ログ内容を書き込む

            Common.WriteAdd(m_logFilePath, strLogContents, m_append, m_Encoding, "")


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DebugLog(ByVal strDebugLog As String)
        Dim dtToday = Format(Now, "yyyy/MM/dd HH:mm:ssfff")
        ' The timestamp above is computed even when the flag is off and nothing is written.
        If m_Debug Then
            Dim strLogContents = ""
            Try

                'ログ内容
                strLogContents = dtToday & " " & strDebugLog

                'ログ内容を書き込む

                Common.WriteAdd(m_logFilePath, strLogContents, m_append, m_Encoding, "")


            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    Public Sub MsgLog(ByVal strMsgId As String, Optional ByVal strValue() As String = Nothing, Optional ByVal strErrorInf As String = "")

        Dim dtToday = Format(Now, "yyyy/MM/dd HH:mm:ssfff")

        Dim strLvl As String = ""
        Dim strLogContents As String = ""

        Try
            ' GetMessage throws for an unknown ID or a wrong substitution count, and that error
            ' propagates from here.
            Dim srtInf As srtMsg = GetMessage(strMsgId, strValue)

            'ログレベルのフォーマット
            strLvl = FormatLogLvl(srtInf)

            'ログ内容
            If CommInfo.Env = SystemConfigConstants.EXE_FLG_IRYOKIKAN Then
                ' Gives "<time> [ERROR] [<version>] [<func>] <id>：<text>" in the IRYOKIKAN
                ' environment and adds "[<user>]" before the function ID otherwise; strErrorInf is
                ' appended directly with no separator.
                strLogContents = dtToday & " " & strLvl & " [" & CommInfo.VersionNo & "] [" & m_FuncId & "] " & srtInf.MsgId & "：" & srtInf.MsgVal & strErrorInf
            Else
                strLogContents = dtToday & " " & strLvl & " [" & CommInfo.VersionNo & "] [" & m_UserId & "] [" & m_FuncId & "] " & srtInf.MsgId & "：" & srtInf.MsgVal & strErrorInf
            End If
            'ログ内容を書き込む

            Common.WriteAdd(m_logFilePath, strLogContents, m_append, m_Encoding, "")


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub DebugMsgLog(ByVal strMsgId As String, Optional ByVal strValue() As String = Nothing, Optional ByVal strErrorInf As String = "")
        Dim dtToday = Format(Now, "yyyy/MM/dd HH:mm:ssfff")
        If m_Debug Then
            Dim strLvl As String = ""
            Dim strLogContents As String = ""

            Try
                Dim srtInf As srtMsg = GetMessage(strMsgId, strValue)

                'ログレベルのフォーマット
                strLvl = FormatLogLvl(srtInf)

                'ログ内容
                If CommInfo.Env = SystemConfigConstants.EXE_FLG_IRYOKIKAN Then
                    ' Unlike MsgLog, the version number is not included here.
                    strLogContents = dtToday & " " & strLvl & " [" & m_FuncId & "] " & srtInf.MsgId & "：" & srtInf.MsgVal & strErrorInf
                Else
                    strLogContents = dtToday & " " & strLvl & " [" & m_UserId & "] [" & m_FuncId & "] " & srtInf.MsgId & "：" & srtInf.MsgVal & strErrorInf
                End If
                'ログ内容を書き込む

                Common.WriteAdd(m_logFilePath, strLogContents, m_append, m_Encoding, "")


            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

    Public Function FormatLogLvl(ByVal srtMsg As srtMsg) As String

        If IsNothing(srtMsg) Then
            Return ""
        End If

        Dim strLogLvlId As String
        ' The level comes from the last character of the ID: an ID ending in "W" gives
        ' "[WARNING]", while a lowercase or other letter gives "" and the line then carries no
        ' tag.
        strLogLvlId = Right(srtMsg.MsgId, 1)

        Select Case strLogLvlId
            Case "I"
                Return "[INFO]"
            Case "W"
                Return "[WARNING]"
            Case "E"
                Return "[ERROR]"
            Case "D"
                Return "[DEBUG]"
            Case Else
                Return ""
        End Select
    End Function

    Public Function getMsgLogBtnName(ByVal displyName As String, ByVal btnName As String) As String
        ' For example, "Search" and "OK" give "Search[OK]".
        Dim strMsgLvl As String = displyName + "[" + btnName + "]"
        Return strMsgLvl
    End Function

    ''' <summary>
    ''' create print sql
    ''' </summary>
    ''' <param name="oraCommand">Oracle Command</param>
    ''' <remarks></remarks>
    Public Sub WritePrintSql(ByVal oraCommand As OracleCommand)
        Dim Sql As String = oraCommand.CommandText + vbCrLf
        Dim i As Integer
        For i = 0 To oraCommand.Parameters.Count - 1
            ' Each parameter is added as "(index)name:value" on its own line with a zero-based
            ' index, e.g. a parameter ID with value 5 gives "(0)ID:5"; the whole dump is written
            ' in one call with no timestamp.
            Sql = Sql & "(" & i & ")" & oraCommand.Parameters(i).ToString & ":" & oraCommand.Parameters(i).Value & vbCrLf
        Next
        Common.WriteAdd(m_logFilePath, Sql, m_append, m_Encoding, "")

    End Sub

    ''' <summary>
    ''' debugSqlPrint
    ''' </summary>
    ''' <param name="oraCommand">Oracle Command</param>
    ''' <param name="info"></param>
    ''' <remarks></remarks>
    Public Sub debugSqlPrint(ByVal oraCommand As OracleCommand, ByVal info As String)
        ' The info text is written first as a separate entry, then the SQL; neither depends on the
        ' debug flag.
        Common.WriteAdd(m_logFilePath, info, m_append, m_Encoding, "")
        WritePrintSql(oraCommand)
    End Sub

End Class
