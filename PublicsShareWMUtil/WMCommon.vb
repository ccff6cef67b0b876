' Builds the paths and names of receipt and billing data files from the directories and the
' department and institution codes in CommWMInfo, and fills the submission-destination combo box.
' Each path function resolves an empty month to CommInfo.SeikyuNenGetu. The combined path function
' passes that resolved month to both helpers, so the directory and the name agree.
Imports Publics.Share.Util
Imports System.Windows.Forms

Public Module WMCommon

    ''' <summary>
    ''' レセプトファイルパスの取得
    ''' </summary>
    ''' <param name="seikyuNengetu"></param>
    ''' <returns>パス</returns>
    ''' <remarks></remarks>
    Public Function getRezeptFilePath(Optional seikyuNengetu As String = "") As String
        If Common.isEmpty(seikyuNengetu) Then
            seikyuNengetu = CommInfo.SeikyuNenGetu
        End If
        Dim RezeptFilePath As String = ""
        ' Joins with a backslash, e.g. root D:\rezept and month 201704 give
        ' D:\rezept\201704\FWBA001_201704_....csv.
        RezeptFilePath = getRezeptFileDirectory(seikyuNengetu) + "\" + getRezeptFileName(seikyuNengetu)
        Return RezeptFilePath
    End Function

    ''' <summary>
    ''' レセプトファイル名の取得
    ''' </summary>
    ''' <param name="seikyuNengetu"></param>
    ''' <returns>ファイル名</returns>
    ''' <remarks></remarks>
    Public Function getRezeptFileName(Optional seikyuNengetu As String = "") As String
        If Common.isEmpty(seikyuNengetu) Then
            seikyuNengetu = CommInfo.SeikyuNenGetu
        End If
        Dim RezeptFileName As String = ""
        ' CInt then CStr drops leading zeros from the department code, and a non-numeric or empty
        ' code throws; e.g. month 201704, KabetsuCd 01 and IryoKikanCd 1234567 give
        ' FWBA001_201704_11234567_2.csv.
        RezeptFileName = "FWBA001_" + seikyuNengetu + "_" + CStr(CInt(CommWMInfo.KabetsuCd)) + CommWMInfo.IryoKikanCd + "_2.csv"
        Return RezeptFileName
    End Function

    ''' <summary>
    ''' レセプトファイルディレクトリの取得
    ''' </summary>
    ''' <param name="seikyuNengetu"></param>
    ''' <returns>パス</returns>
    ''' <remarks></remarks>
    Public Function getRezeptFileDirectory(Optional seikyuNengetu As String = "") As String
        If Common.isEmpty(seikyuNengetu) Then
            seikyuNengetu = CommInfo.SeikyuNenGetu
        End If
        Dim RezeptFileDirectory As String = ""
        RezeptFileDirectory = CommWMInfo.RezeptDataDirectory + "\" + seikyuNengetu
        Return RezeptFileDirectory
    End Function

    ''' <summary>
    ''' 請求書ファイル名の取得
    ''' </summary>
    ''' <returns>請求書ファイル名</returns>
    ''' <remarks></remarks>
    Public Function getSeikyuFileName(teisyutusakiCd As String) As String
        Dim SeikyuFileName As String = ""
        If TEISYUTU_CD_KIKIN.Equals(teisyutusakiCd) OrElse TEISYUTU_CD_KOKUHO.Equals(teisyutusakiCd) Then
            ' Here KabetsuCd is used as is, unlike in the receipt file name, so its leading zeros
            ' stay in the name.
            SeikyuFileName = CommWMInfo.KabetsuCd + CommWMInfo.IryoKikanCd + FILE_EXT_UKE

        ElseIf TEISYUTU_CD_KOKUHO25.Equals(teisyutusakiCd) OrElse TEISYUTU_CD_KIKIN25.Equals(teisyutusakiCd) Then
            ' For the two 25 destinations the department code becomes a fixed prefix, 1 giving 3
            ' and 0 giving 4. Any other code, or any other destination, leaves the result empty.
            If "1".Equals(CommWMInfo.KabetsuCd) Then
                SeikyuFileName = "3" + CommWMInfo.IryoKikanCd + FILE_EXT_UKE
            ElseIf "0".Equals(CommWMInfo.KabetsuCd) Then
                SeikyuFileName = "4" + CommWMInfo.IryoKikanCd + FILE_EXT_UKE
            End If
        End If

        Return SeikyuFileName
    End Function

    ''' <summary>
    ''' 請求データファイルディレクトリの取得
    ''' </summary>
    ''' <param name="teisyutusakiCd"></param>
    ''' <param name="seikyuNengetu"></param>
    ''' <returns>パス</returns>
    ''' <remarks></remarks>
    Public Function getSeikyuDataFileDirectory(Optional teisyutusakiCd As String = TEISYUTU_CD_KOKUHO, Optional seikyuNengetu As String = "") As String
        If Common.isEmpty(seikyuNengetu) Then
            seikyuNengetu = CommInfo.SeikyuNenGetu
        End If

        Dim SeikyuDataFileDirectory As String

        Dim subDirectoryName As String = ""

        If TEISYUTU_CD_KIKIN.Equals(teisyutusakiCd) Then
            subDirectoryName = "kikin"
        ElseIf TEISYUTU_CD_KOKUHO.Equals(teisyutusakiCd) Then
            subDirectoryName = "kokuho"
        ElseIf TEISYUTU_CD_KOKUHO25.Equals(teisyutusakiCd) Then
            subDirectoryName = "kokuho25"
        ElseIf TEISYUTU_CD_KIKIN25.Equals(teisyutusakiCd) Then
            subDirectoryName = "kikin25"
        End If

        SeikyuDataFileDirectory = ""

        ' The subdirectory is appended straight after the month with no separator, e.g. root
        ' D:\seikyu, month 201704 and the kikin destination give D:\seikyu\201704kikin; an
        ' unmatched destination gives just D:\seikyu\201704.
        SeikyuDataFileDirectory = CommWMInfo.SeikyuDataDirectory + "\" + seikyuNengetu + subDirectoryName

        Return SeikyuDataFileDirectory
    End Function

    ''' <summary>
    ''' 提出先コンボボックスの設定
    ''' </summary>
    ''' <param name="comboBox"></param>
    ''' <param name="SeikyuNenGetu"></param>
    ''' <remarks></remarks>
    Public Sub setTEISYUTSUSAKIComboBox(comboBox As ComboBox, SeikyuNenGetu As String)

        'コード一覧のリスト取得
        Dim teisyutsuSakicdList As List(Of Common.codeProparties)
        ' Loads the destination codes, narrows them by billing month, then binds them to the combo
        ' box.
        teisyutsuSakicdList = Common.getCodeList("CWBA009", "0", "1")

        '請求年月が2017年4月より前の場合、提出先コード「4」を除外する
        If SeikyuNenGetu < DATA_CHECK_YYYYMM_2017 Then
            ' The month test above compares strings, so it orders months correctly only when both
            ' are digit strings of the same length, such as yyyyMM.
            teisyutsuSakicdList = Common.delCodeList(teisyutsuSakicdList, TEISYUTU_CD_KIKIN25)
        End If

        '「提出先」コンボボックスに値を設定
        Common.setComboBoxData(comboBox, teisyutsuSakicdList, False, TEISYUTU_CD_KOKUHO)

    End Sub

    '合計取得用の構造体
    Public Structure total_seikyu_object
        ''' <summary>総件数</summary>
        ''' <remarks></remarks>
        Dim totalKensu As Double
        ''' <summary>総種類数</summary>
        ''' <remarks></remarks>
        Dim totalSyusanSu As Double
        ''' <summary>総代理受取額</summary>
        ''' <remarks></remarks>
        Dim totalDairiUkeTotal As Double
    End Structure

    ''' <summary>
    ''' These indexes equal the ordinals of TEISYUTSUSAKI_CD (0), SHUSAN_SU (15) and
    ''' DAIRI_UKETORIGAK (29) in RezeptDataEnum. They are strings, so callers must convert them, and
    ''' they must change if that enum is reordered.
    ''' </summary>
    Public Const TEISYUTU_CD_POSITION As String = "0"
    Public Const SYUSAN_SU_POSITION As String = "15"
    Public Const DAIRIUKETORI_GAKU_POSITION As String = "29"

End Module
