' Loads message definitions from a CSV file into a shared Hashtable keyed by message ID and
' returns them with placeholders filled in. GetMessage loads the table on first use through
' GetMsgInf, which builds each entry with setLineData; the table is shared by every caller in the
' process. LogComposer's message methods take their text and level from it.
Imports System.Text.RegularExpressions

Public Class Message

    '/// <summary>メッセージコードの配列</summary>
    Public Shared htMsg As Hashtable
    '/// <summary>Region情報置き換え文字列</summary>
    Public Shared REPLACEMARK() As String = {"｛0｝", "｛1｝", "｛2｝", "｛3｝"}

    '/// <summary>Fileのパス</summary>
    Public Shared MsgMasterPath As String = CommInfo.MsgPropertyDirectory & "\" & CommInfo.MsgPropertyFileID

    ''' <summary>
    ''' The members take values 0 to 3 in declaration order and setLineData passes them to
    ''' Common.SetData, so reordering them changes the argument each field is read with.
    ''' </summary>
    Public Enum MsgEnum
        MsgId
        MsgVal
        MsgSub
        MsgDel
    End Enum

    Public Structure srtMsg

        Public MsgId As String
        Public MsgVal As String
        ''' <summary>
        ''' Holds the placeholder count as text; GetMessage compares it numerically, so non-numeric
        ''' text makes that comparison throw.
        ''' </summary>
        Public MsgSub As String
        Public MsgDel As String
    End Structure

    ''' <summary>
    ''' メッセージプロパティ読込処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub GetMsgInf()

        ' htMsg is set before any reading and set back to Nothing when the load fails, so the
        ' next GetMessage loads again.
        htMsg = New Hashtable

        Try

            Dim Fr As FileReader = Common.OpenCSVFile(MsgMasterPath)

            '1行ずつ取得
            While Fr.Read

                Dim srtInf As srtMsg
                ' Rows flagged deleted ("1"), rows with an empty ID and repeated IDs are skipped,
                ' so the first row for an ID wins.
                srtInf = setLineData(Fr)

                '削除フラグをチェックして入れる

                If srtInf.MsgDel = "1" Or
                    srtInf.MsgId = "" Or
                    htMsg.ContainsKey(srtInf.MsgId) Then
                Else
                    '/// <summary>値の設定</summary>
                    htMsg.Add(srtInf.MsgId, srtInf)
                End If
            End While

        Catch ex As Exception
            htMsg = Nothing
            ' Any failure, including a bad row, becomes this one generic exception, and the
            ' original error is not attached.
            Throw New Exception("メッセージファイルの読込に失敗しました。")
        End Try

    End Sub

    ''' <summary>
    ''' メッセージ取得処理
    ''' </summary>
    '''<param name="MsgId">メッセージID</param>
    '''<param name="strSub">置換文字列の配列</param>
    Public Shared Function GetMessage(ByVal MsgId As String, Optional ByVal strSub() As String = Nothing) As srtMsg

        If IsNothing(htMsg) Then
            GetMsgInf()
        End If

        ' A missing key yields Nothing, which becomes a default srtMsg whose MsgId is Nothing;
        ' unboxing copies the structure, so the replacements below never change the cached entry.
        Dim srtInf As srtMsg = htMsg.Item(MsgId)
        If IsNothing(srtInf.MsgId) Then
            Throw New Exception("対応するメッセージIDが存在しません。")
        End If

        ' With MsgSub "2" and {"a","b"}, ｛0｝ becomes a and ｛1｝ becomes b; with no array and MsgSub
        ' "2" the count error is thrown; an empty array with MsgSub "0" passes the second check
        ' and returns unchanged.
        If IsNothing(strSub) And srtInf.MsgSub = 0 Then
            '/// <summary>戻り値の設定</summary>
            Return srtInf
        End If

        If Not IsNothing(strSub) AndAlso strSub.Length = srtInf.MsgSub Then

            '/// <summary>文字列の置き換え</summary>
            For i As Integer = 0 To strSub.Length - 1
                ' Only four markers exist, so substitution indexes run from 0 to 3; each marker is
                ' replaced everywhere it appears.
                srtInf.MsgVal = srtInf.MsgVal.Replace(REPLACEMARK(i), strSub(i))
            Next
            '/// <summary>戻り値の設定</summary>
            Return srtInf
        Else
            Throw New Exception("設定する引数の数が不正です。")
        End If

    End Function

    ''' <summary>
    ''' 行データ設定処理
    ''' </summary>
    ''' <param name="fr">読込ファイルクラス</param>
    Private Shared Function setLineData(ByVal fr As FileReader) As srtMsg

        Dim Inf As srtMsg
        Inf = New srtMsg
        Inf.MsgId = Common.SetData(fr, MsgEnum.MsgId)
        Inf.MsgVal = Common.SetData(fr, MsgEnum.MsgVal)
        Inf.MsgSub = Common.SetData(fr, MsgEnum.MsgSub)
        Inf.MsgDel = Common.SetData(fr, MsgEnum.MsgDel)

        Return Inf

    End Function

End Class
