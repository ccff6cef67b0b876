Imports System.IO

''' <summary>
''' テキストファイルを1行ずつ読み込み、項目に分割する。
''' Separator が空の場合は FieldWidth（項目ごとに {開始位置, 桁数}）の固定長で分割する。
''' </summary>
Public Class FileReader

    ''' <summary>
    ''' An empty Separator switches Read to fixed-width mode, which then requires FieldWidth to be
    ''' set.
    ''' </summary>
    Public Separator As String = ","
    Public FieldWidth As List(Of Integer())

    Private m_reader As TextReader
    Private m_fields As String() = {}
    Private m_line As Integer = 0

    Public Sub New(ByVal reader As TextReader)
        m_reader = reader
    End Sub

    ''' <summary>直前に読み込んだ行の行番号（1から）</summary>
    Public ReadOnly Property Line() As Integer
        Get
            Return m_line
        End Get
    End Property

    ''' <summary>直前に読み込んだ行の項目数</summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return m_fields.Length
        End Get
    End Property

    ''' <summary>
    ''' 次の行を読み込む。ファイルの終わりでは False を返す。
    ''' </summary>
    Public Function Read() As Boolean
        Dim text As String = m_reader.ReadLine()
        If text Is Nothing Then
            ' At end of file the fields are emptied so Count returns 0, while Line keeps the last
            ' line number.
            m_fields = New String() {}
            Return False
        End If
        m_line += 1

        If Separator = "" Then
            Dim fields As New List(Of String)
            For Each width As Integer() In FieldWidth
                ' Mid counts from 1, so width(0) is a 0-based start: {3, 4} on "ABCDEFGHIJ" gives
                ' "DEFG", and a short line yields a shorter or empty field.
                fields.Add(Mid(text, width(0) + 1, width(1)))
            Next
            m_fields = fields.ToArray()
        Else
            ' StringSplitOptions.None keeps empty fields, so "a,,b" gives three fields.
            m_fields = text.Split(New String() {Separator}, StringSplitOptions.None)
        End If
        Return True
    End Function

    Public Function GetString(ByVal i As Integer) As String
        Return m_fields(i)
    End Function

    Public Sub close()
        m_reader.Close()
    End Sub

End Class
