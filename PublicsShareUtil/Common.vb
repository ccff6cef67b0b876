' Shared helpers for a Windows Forms program: Japanese era (wareki) and Western date conversion,
' code-master lookup from a comma-separated properties file, combo box filling, Shift-JIS file and
' byte utilities, and message boxes. When the module initializes, regJpnEras is built by
' getRegJpnEras, which also loads CodeMaster.properties into PROPERTIES_DATA_ALL; the era name
' lookups, the era-bound helpers and getCodeList/getCodeName all read these two shared lists.
' Calendar work goes through getFormatInfo, which creates a fresh ja-JP JapaneseCalendar on each
' call and, only on runtimes before version 4, patches its era tables by reflection from
' regJpnEras. Era-coded strings use the gyyMM / gyyMMdd layout (era code, two-digit era year,
' month, day) and Western ones yyyyMM / yyyyMMdd, and most helpers slice them by fixed positions.
' Combo helpers build a three-column Value/Text/SortNo DataTable, sort it by SortNo and bind it,
' so a blank row carrying SortNo −1 comes first.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Data.OleDb

''' <summary>
''' Being a Module, every member is Shared, so regJpnEras, PROPERTIES_DATA_ALL and ENCODING are
''' process-wide state that any caller can read or replace.
''' </summary>
Public Module Common

    ''' <summary>
    ''' 加入制度区分：社保
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KANYUSEIDO_KBN_SYAHO As String = "1"

    ''' <summary>
    ''' 加入制度区分：国保
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KANYUSEIDO_KBN_KOKUHO As String = "2"

    ''' <summary>
    ''' 保険者が「被扶養」に該当するか
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HOKEN_NO_HOBETU As String = "00,67"

    ''' <summary>
    ''' 分娩区分：「正常」
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BUNBEN_KBN_NORMAL As String = "1"

    ''' <summary>
    ''' 分娩区分：「異常」
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BUNBEN_KBN_UNNORMAL As String = "2"

    ''' <summary>
    ''' 死産有無：「3」(混在)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SHIZAN_UM_KONZAI As String = "3"

    ''' <summary>
    ''' 産科医療補償制度加算料：分娩区分「1」(対象)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SANKAIRYO_BUNBENKBN_TAISYO As String = "1"

    ''' <summary>
    ''' 産科医療補償制度加算料：分娩区分「2」(対象外)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SANKAIRYO_BUNBENKBN_NOTTAISYO As String = "2"

    ''' <summary>
    ''' 産科医療補償制度加算料：分娩区分「3」(混在)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SANKAIRYO_BUNBENKBN_KONZAI As String = "3"

    ''' <summary>
    ''' レコード区分：管理情報
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RECORD_KBN_CONTROL As String = "1"

    ''' <summary>
    ''' レコード区分：レコード情報
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RECORD_KBN_DATA As String = "2"

    ''' <summary>
    ''' レコード区分：終了レコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RECORD_KBN_END As String = "3"

    ''' <summary>
    ''' 提出区分：基金
    ''' </summary>
    ''' <remarks>クラスからこちらへ移行</remarks>
    Public Const TEISYUTU_CD_KIKIN As String = "1"

    ''' <summary>
    ''' 提出区分：国保
    ''' </summary>
    ''' <remarks>クラスからこちらへ移行</remarks>
    Public Const TEISYUTU_CD_KOKUHO As String = "2"

    ''' <summary>
    ''' 提出区分：国保
    ''' </summary>
    ''' <remarks>クラスからこちらへ移行</remarks>
    Public Const TEISYUTU_CD_KOKUHO25 As String = "3"

    ''' <summary>
    ''' 提出区分：基金
    ''' </summary>
    ''' <remarks>クラスからこちらへ移行</remarks>
    Public Const TEISYUTU_CD_KIKIN25 As String = "4"

    ''' <summary>
    ''' データレコードコード（７１１１）　新規作成・変更用　請求情報⑨：国際識別番号１
    ''' </summary>
    ''' <remarks>
    ''' 通信種別により、データレコード種別も異なる
    ''' </remarks>
    Public Const DATA_RECODE_SEIKYU_KOKANSIKIBETU_BANGO_1 As String = "7111"


    ''' <summary>
    ''' データレコードコード（７１１２）　新規作成・変更用　請求情報⑨：国際識別番号２
    ''' </summary>
    ''' <remarks>
    ''' 通信種別により、データレコード種別も異なる
    ''' </remarks>
    Public Const DATA_RECODE_SEIKYU_KOKANSIKIBETU_BANGO_2 As String = "7112"


    ''' <summary>
    ''' データレコードコード（７１２１）　新規作成・変更用　個別診療情報①：国際識別番号１
    ''' </summary>
    ''' <remarks>
    ''' 通信種別により、データレコード種別も異なる
    ''' </remarks>
    Public Const DATA_RECODE_MEISAI_KOKANSIKIBETU_BANGO_1 As String = "7121"


    ''' <summary>
    ''' データレコードコード（７１２２）　新規作成・変更用　個別診療情報①：国際識別番号２
    ''' </summary>
    ''' <remarks>
    ''' 通信種別により、データレコード種別も異なる
    ''' </remarks>
    Public Const DATA_RECODE_MEISAI_KOKANSIKIBETU_BANGO_2 As String = "7122"


    ''' <summary>
    ''' データ作成の基準日となる「請求対象年月(請求年月）」の「基準日」
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KIJYUN_DAY_IRYOKIKAN As String = "25"

    ''' <summary>対象データの判定年月（2017年4月）</summary>
    ''' <remarks></remarks>
    Public Const DATA_CHECK_YYYYMM_2017 As String = "201704"

    ''' <summary>
    ''' Month text "13" is what adding one to December gives in getDefaultMonthPlus; getDefaultYear
    ''' treats it as a step into the next year and getAdjustmentMonth maps it to MONTH_START_AFTER.
    ''' </summary>
    Public Const MONTH_START_BEFORE As String = "13"

    ''' <summary>
    ''' Month text "00" is what subtracting one from January gives in setComboBoxSinryoMonthData and
    ''' setComboBoxShinryoNenData; getAdjustmentMonth turns it into MONTH_END_AFTER.
    ''' getKijyunNenComboData also passes this constant to Integer.ToString as a numeric format, so
    ''' it fixes the two-digit width of era-year values there too.
    ''' </summary>
    Public Const MONTH_END_BEFORE As String = "00"
    ''' <summary>
    ''' "01" also serves as the default day returned by GetWarekisDay and as the first entry of day
    ''' and month lists in getNengappiComboData.
    ''' </summary>
    Public Const MONTH_START_AFTER As String = "01"
    Public Const MONTH_END_AFTER As String = "12"

    ''' <summary>
    ''' Joins CommInfo.CodePropetyDirectory and the file name in readCodeTbl; it is a fixed
    ''' backslash, independent of Path.DirectorySeparatorChar.
    ''' </summary>
    Public Const DIRECTORY_SEPARATER As String = "\"
    Public Const FILE_EXT_CSV As String = ".csv"
    Public Const FILE_EXT_PDF As String = ".pdf"
    Public Const FILE_EXT_EXCEL As String = ".xls"
    Public Const FILE_EXT_LOG As String = ".log"
    Public Const FILE_EXT_UKE As String = ".UKE"
    ''' <summary>
    ''' KANMA is the field separator parsePropertiesAllInfo splits code-master lines on; SLASH marks
    ''' comment lines there and is stripped from date strings before they are sliced by position.
    ''' </summary>
    Public Const KANMA As String = ","
    Public Const SLASH As String = "/"
    Public Const YEN As String = "\"
    Public Const UNDER_BAR As String = "_"
    ''' <summary>
    ''' BRANK is both the Value and the Text of the blank combo row and is what MidB returns for
    ''' empty input.
    ''' </summary>
    Public Const BRANK As String = ""
    Public Const BACKUP As String = "bk"
    Public Const ERR As String = "err"

    Public Const NUMBER_FORMAT As String = "#,0."

    ''' <summary>
    ''' Shift-JIS byte widths; chkEiSu treats any character that encodes to NARROW_BYTE_COUNT bytes
    ''' as half-width.
    ''' </summary>
    Private Const NARROW_BYTE_COUNT As Short = 1
    Private Const WIDE_BYTE_COUNT As Short = 2
    ''' <summary>
    ''' Shared code-master rows, replaced by setPropertiesDataAll; getRegJpnEras fills it while the
    ''' module initializes, and getCodeList and getCodeName read it afterwards. Its initializer,
    ''' like ENCODING's, has to run before regJpnEras's, which holds because module fields
    ''' initialize in declaration order.
    ''' </summary>
    Private PROPERTIES_DATA_ALL As List(Of codeProparties) = New List(Of codeProparties)
    Public Enum SetComboType As Integer
        Nen = 1
        Tuki = 2
        Hi = 3
    End Enum
    ''' <summary>
    ''' Holds era code, year, month and day as text, used two ways: GetSeireki and its overloads
    ''' read an era code and a two-digit era year, while GetWareki_CD(nengappi_status) reads year
    ''' and month as Western yyyy and MM. The default property maps indexes 0 to 3 onto the four
    ''' fields and throws NullReferenceException for any other index.
    ''' </summary>
    Public Structure nengappi_status
        Dim gengo As String
        Dim year As String
        Dim month As String
        Dim day As String

        Default Property item(ByVal index As Integer) As String
            Get
                Select Case index
                    Case 0 : Return Me.gengo
                    Case 1 : Return Me.year
                    Case 2 : Return Me.month
                    Case 3 : Return Me.day
                    Case Else : Throw New NullReferenceException
                End Select
            End Get
            Set(ByVal value As String)
                Select Case index
                    Case 0 : Me.gengo = value
                    Case 1 : Me.year = value
                    Case 2 : Me.month = value
                    Case 3 : Me.day = value
                    Case Else : Throw New NullReferenceException
                End Select
            End Set
        End Property
    End Structure


#Region "コンボ用（独自）"

    ''' <summary>
    ''' Caller-built combo entry; getComboSelectionDataTable converts cmbSortNo to an Integer when
    ''' it builds the row, so a non-numeric sort number makes that method fall back to an empty
    ''' DataView.
    ''' </summary>
    Public Structure combo_statues
        Dim cmbValue As String
        Dim cmbText As String
        Dim cmbSortNo As String

        Default Property item(ByVal index As Integer) As String
            Get
                Select Case index
                    Case 0 : Return Me.cmbValue
                    Case 1 : Return Me.cmbText
                    Case 2 : Return Me.cmbSortNo
                    Case Else : Throw New NullReferenceException
                End Select
            End Get
            Set(ByVal value As String)
                Select Case index
                    Case 0 : Me.cmbValue = value
                    Case 1 : Me.cmbText = value
                    Case 2 : Me.cmbSortNo = value
                    Case Else : Throw New NullReferenceException
                End Select
            End Set
        End Property
    End Structure
#End Region

#Region "各種項目"

    ''' <summary>
    ''' One parsed code-master line: codeId is the group key, codeVlue the stored value,
    ''' codeName/codeSinp1/codeSinp2 alternative display texts and sortNo1 to sortNo4 numeric sort
    ''' columns. parsePropertiesAllInfo fills columns 0 to 8 and leaves yoto and delFlg unset;
    ''' getPropertiesDispSelectInfo treats a chosen sort column of 0 as hiding the row.
    ''' </summary>
    Public Structure codeProparties
        Dim codeId As String
        Dim codeVlue As String
        Dim codeName As String
        Dim codeSinp1 As String
        Dim codeSinp2 As String
        Dim yoto As String
        Dim sortNo1 As Int32
        Dim sortNo2 As Int32
        Dim sortNo3 As Int32
        Dim sortNo4 As Int32
        Dim delFlg As String
    End Structure
    Public Structure comboData
        Dim value As String
        Dim text As String
        Dim etc As String
    End Structure
    ''' <summary>
    ''' These names are shared by getComboDataTable, getComboRowData and every
    ''' ValueMember/DisplayMember assignment, so renaming one means changing all of them together.
    ''' </summary>
    Public Const COLUM_VALUE As String = "Value"
    Public Const COLUM_TEXT As String = "Text"
    Public Const COLUM_SORT_NO As String = "SortNo"
    ''' <summary>
    ''' Display keys choose which text getPropertiesDispSelectInfo copies into codeName; sort keys
    ''' choose which sortNo column becomes sortNo1. CODE_SHINP1_KEY's "1" is also the delete-flag
    ''' value that parsePropertiesAllInfo drops.
    ''' </summary>
    Public Const CODE_NAME_KEY As String = "0"
    Public Const CODE_SHINP1_KEY As String = "1"
    Public Const CODE_SHINP2_KEY As String = "2"
    Public Const SORT_NO1_KEY As String = "1"
    Public Const SORT_NO2_KEY As String = "2"
    Public Const SORT_NO3_KEY As String = "3"
    Public Const SORT_NO4_KEY As String = "4"
    Public Const COMBO_DEFAULT_BRANK As String = "0"
    Public Const COMBO_BRANK_USE As Boolean = True
    Public Const COMBO_BRANK_NOTUSE As Boolean = False
    Public Const EMPTY_STR As String = ""
    ''' <summary>
    ''' Shift-JIS is used for every file read and write here and for the byte counting in MidB and
    ''' chkEiSu; as a public mutable field, replacing it changes all of them at once. It is declared
    ''' before regJpnEras so it already exists when getRegJpnEras reads the code master.
    ''' </summary>
    Public ENCODING As Encoding = Encoding.GetEncoding("Shift-Jis")
#End Region



#Region "和暦西暦変換処理"

    ''' <summary>
    ''' Era bounds as text: years four digits, months and days zero-padded to two by
    ''' setWarekiStEdData; all fields stay Nothing when no era matches.
    ''' </summary>
    Public Structure warekiStartEndDate
        Dim warekiStartYear As String
        Dim warekiStartMonth As String
        Dim warekiStartDay As String
        Dim warekiEndYear As String
        Dim warekiEndMonth As String
        Dim warekiEndDay As String
    End Structure

    ''' <summary>
    ''' An era row: codeVlue is the era code, codeName and codeSinp2 the texts GetJGengo and
    ''' GetGengo substitute, startDate and endDate the covered range. Unlike file rows, sortNo1 to
    ''' sortNo3 here are 0/1 flags computed in getRegJpnEras and sortNo4 stays 0.
    ''' </summary>
    Public Structure regJpnEra
        Dim codeVlue As String
        Dim codeName As String
        Dim codeSinp1 As String
        Dim codeSinp2 As String
        Dim startDate As Date
        Dim endDate As Date
        Dim sortNo1 As Int32
        Dim sortNo2 As Int32
        Dim sortNo3 As Int32
        Dim sortNo4 As Int32
    End Structure
    ''' <summary>
    ''' Built once when the module initializes; an exception inside getRegJpnEras, such as a missing
    ''' code-master file or an unparsable start date, surfaces as a TypeInitializationException on
    ''' the first use of any member of this module.
    ''' </summary>
    Public regJpnEras As List(Of regJpnEra) = getRegJpnEras()

    ''' <summary>
    ''' Acts only on runtimes older than version 4: it replaces three private era-name arrays of the
    ''' DateTimeFormatInfo through reflection with columns 0 to 2 of NewEraInfoParameter, which
    ''' getFormatInfo fills with codeName, codeSinp1 and codeSinp2.
    ''' </summary>
    Private Sub UpdateJapaneseEra(ByVal DateTimeFormatInfo As DateTimeFormatInfo, ByVal NewEraInfoParameter As Object(,))

        ''=============================================================================================================
        ''Name         : UpdateJapaneseEra
        ''Summary      : .NET 3.x系，元号を追加するためのサブルーチン（DateTimeパラメータ専用）
        ''Note         :
        ''=============================================================================================================

        '2010.5.20 .NET Framework 4.0対応
        If Environment.Version.Major >= 4 Then
            Exit Sub
        End If

        Dim EraVariableCounter As Integer
        Dim EraVariableCounterTotal As Integer
        Dim NewEraValues As String()
        Dim NewEraAbbreviationName As String()
        Dim NewEraEnglishAbbreviationName As String()
        Dim emInstanceTypeInfo As Type
        Dim emFieldInfoEraNames As FieldInfo
        Dim emFieldInfoAbbreviation As FieldInfo
        Dim emFieldInfoEnglishAbbreviation As FieldInfo

        EraVariableCounterTotal = NewEraInfoParameter.GetLength(0)
        ' ReDim with upper bound EraVariableCounterTotal gives Total+1 slots; the loop below fills
        ' indexes 0 to Total−1, walking backwards, so the final slot stays Nothing.
        ReDim NewEraValues(EraVariableCounterTotal)
        ReDim NewEraAbbreviationName(EraVariableCounterTotal)
        ReDim NewEraEnglishAbbreviationName(EraVariableCounterTotal)
        For EraVariableCounter = EraVariableCounterTotal - 1 To 0 Step -1
            NewEraValues(EraVariableCounter) = NewEraInfoParameter.GetValue(EraVariableCounter, 0).ToString
            NewEraAbbreviationName(EraVariableCounter) = NewEraInfoParameter.GetValue(EraVariableCounter, 1).ToString
            NewEraEnglishAbbreviationName(EraVariableCounter) = NewEraInfoParameter.GetValue(EraVariableCounter, 2).ToString
        Next

        ' Each of the three arrays replaces the existing one wholesale, so NewEraInfoParameter
        ' must contain every era, not only the new ones.
        emInstanceTypeInfo = DateTimeFormatInfo.GetType()
        emFieldInfoEraNames = emInstanceTypeInfo.GetField("m_eraNames", BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic)
        emFieldInfoEraNames.SetValue(DateTimeFormatInfo, NewEraValues)
        emFieldInfoAbbreviation = emInstanceTypeInfo.GetField("m_abbrevEraNames", BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic)
        emFieldInfoAbbreviation.SetValue(DateTimeFormatInfo, NewEraAbbreviationName)
        emFieldInfoEnglishAbbreviation = emInstanceTypeInfo.GetField("m_abbrevEnglishEraNames", BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic)
        emFieldInfoEnglishAbbreviation.SetValue(DateTimeFormatInfo, NewEraEnglishAbbreviationName)

    End Sub

    ''' <summary>
    ''' Also only for runtimes before version 4: reads the calendar's private helper and its
    ''' era-info array through reflection, builds a new array of the same element type from rows
    ''' whose columns 3 to 5 hold start year, month and day, and writes it and a matching era-number
    ''' array back. A row's era number is its index plus one and the last row is placed first, so
    ''' rows must be ordered oldest first.
    ''' </summary>
    Private Sub UpdateJapaneseEra(ByVal JapaneseCalendar As JapaneseCalendar, ByVal NewEraInfoParameter As Object(,))

        ''=============================================================================================================
        ''Name         : UpdateJapaneseEra
        ''Summary      : .NET 3.x系，元号を追加するためのサブルーチン（Calendarパラメータ専用）
        ''Note         :
        ''=============================================================================================================
        '2010.5.20 .NET Framework 4.0対応
        If Environment.Version.Major >= 4 Then
            Exit Sub
        End If
        Dim EraVariableCounter As Integer
        Dim EraVariableCounterTotal As Integer
        Dim JapaneseCalendarType As Type
        Dim emJapaneseCalendarInstance As Object
        Dim JapaneseCalendarHelperType As Type
        Dim emFieldInfoEraHelper As FieldInfo
        Dim emFieldInfoEraInfo As FieldInfo
        Dim emFieldInfoEraCountDown As FieldInfo
        Dim emEraInfoField As Array
        Dim EraInformationType As Type
        Dim EraMonthCounter As Integer
        Dim EraLastDisplayYear As Integer
        Dim EraRawTicks As Integer
        Dim EraRawStartYear As Integer
        Dim EraRawMonth As Integer
        Dim EraRawDay As Integer

        JapaneseCalendarType = JapaneseCalendar.GetType()
        emFieldInfoEraHelper = JapaneseCalendarType.GetField("helper", BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic)
        emJapaneseCalendarInstance = emFieldInfoEraHelper.GetValue(JapaneseCalendar)
        JapaneseCalendarHelperType = emJapaneseCalendarInstance.GetType()
        emFieldInfoEraInfo = JapaneseCalendarHelperType.GetField("m_EraInfo", BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic)
        emEraInfoField = emFieldInfoEraInfo.GetValue(emJapaneseCalendarInstance)
        ' The element type is taken from the existing entry at index 0, so the calendar must
        ' already hold at least one era; new entries are then created through that type's
        ' non-public constructor.
        EraInformationType = emEraInfoField.GetValue(0).GetType()

        EraVariableCounterTotal = NewEraInfoParameter.GetLength(0)
        Dim emerainfo As Array
        emerainfo = Array.CreateInstance(EraInformationType, EraVariableCounterTotal)

        Dim emeras(EraVariableCounterTotal) As Integer

        ' EraRawTicks serves as the output slot index, not as ticks: it starts at 0 and grows
        ' while the loop walks rows from newest to oldest, so the new array ends up newest-first.
        EraRawTicks = 0
        EraMonthCounter = 1
        EraLastDisplayYear = 9999
        For EraVariableCounter = NewEraInfoParameter.GetLength(0) - 1 To 0 Step -1

            EraRawStartYear = Integer.Parse(NewEraInfoParameter.GetValue(EraVariableCounter, 3))
            EraRawMonth = Integer.Parse(NewEraInfoParameter.GetValue(EraVariableCounter, 4))
            EraRawDay = Integer.Parse(NewEraInfoParameter.GetValue(EraVariableCounter, 5))

            ' The newest row's last display year is 9999 − start year − 1; every older row runs up
            ' to the next row's start year inclusive. With rows starting in 2000 and 2010, the
            ' 2010 row gets 9999−2010−1 = 7988 and the 2000 row gets 2010−2000+1 = 11.
            If EraRawTicks = 0 Then
                EraLastDisplayYear = 9999 - EraRawStartYear - 1
            Else
                EraLastDisplayYear = Integer.Parse(NewEraInfoParameter.GetValue(EraVariableCounter + 1, 3)) - EraRawStartYear + 1
            End If

            ' Arguments passed, in order: the era number (row index + 1), the start date's ticks,
            ' start year − 1, EraMonthCounter (held at 1) and the last display year computed
            ' above.
            emerainfo.SetValue(EraInformationType.Assembly.CreateInstance( _
                EraInformationType.FullName, False, _
                BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance, Nothing, _
                New Object() {EraVariableCounter + 1, New Date(EraRawStartYear, EraRawMonth, EraRawDay).Ticks, EraRawStartYear - 1, EraMonthCounter, EraLastDisplayYear}, _
                Nothing, Nothing), EraRawTicks)

            ' Era numbers are stored descending: with three rows, indexes 0, 1, 2 receive 3, 2, 1,
            ' and the extra slot created by the Dim upper bound keeps 0.
            emeras(EraVariableCounter) = EraVariableCounterTotal - EraVariableCounter

            EraRawTicks = EraRawTicks + 1


        Next

        emFieldInfoEraInfo.SetValue(emJapaneseCalendarInstance, emerainfo)

        emFieldInfoEraCountDown = JapaneseCalendarHelperType.GetField("m_eras", BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic)
        emFieldInfoEraCountDown.SetValue(emJapaneseCalendarInstance, emeras)

    End Sub

    ''' <summary>
    ''' Returns a new ja-JP DateTimeFormatInfo with a new JapaneseCalendar on every call, so callers
    ''' never share formatting state. On runtimes before version 4 it first copies regJpnEras into a
    ''' six-column table and patches both the calendar and the format info; on later runtimes the
    ''' calendar's own era table drives formatting, while regJpnEras still drives the name lookups
    ''' and GetWarekisDay.
    ''' </summary>
    Private Function getFormatInfo() As DateTimeFormatInfo

        Dim formatInfo As DateTimeFormatInfo = New CultureInfo("ja-JP").DateTimeFormat

        ' A DateTimeFormatInfo taken from a newly constructed CultureInfo is writable, and
        ' JapaneseCalendar is among ja-JP's optional calendars, so this assignment is accepted.
        formatInfo.Calendar = New JapaneseCalendar()

        ' 2010/3/3 各PGで使われているLetters画面の関数を統合
        Dim myCal As JapaneseCalendar

        ' 2010/4/14 .NET4対応
        '           .Net3.x以前のみ元号補正
        If Environment.Version.Major < 4 Then
            ' Row layout per era: 0 codeName, 1 codeSinp1, 2 codeSinp2, then start year, month and
            ' day, matching the column indexes both UpdateJapaneseEra overloads read.
            Dim NewEraParameter(regJpnEras.Count - 1, 5) As Object
            For i As Integer = 0 To regJpnEras.Count - 1
                NewEraParameter(i, 0) = regJpnEras(i).codeName
                NewEraParameter(i, 1) = regJpnEras(i).codeSinp1
                NewEraParameter(i, 2) = regJpnEras(i).codeSinp2
                NewEraParameter(i, 3) = regJpnEras(i).startDate.Year
                NewEraParameter(i, 4) = regJpnEras(i).startDate.Month
                NewEraParameter(i, 5) = regJpnEras(i).startDate.Day
            Next i
            myCal = formatInfo.Calendar
            UpdateJapaneseEra(myCal, NewEraParameter)
            UpdateJapaneseEra(formatInfo, NewEraParameter)
        End If
        Return formatInfo

    End Function

    ''' <summary>
    ''' ゼロ詰め処理
    ''' </summary>
    ''' <param name="mainStr">対象文字列</param>
    ''' <param name="ketaInt">桁数</param>
    ''' <returns>ゼロ詰め後の文字列</returns>
    ''' <remarks></remarks>
    Public Function ZERO_SUPRESS(ByVal mainStr As String, ByVal ketaInt As Integer) As String

        ' Left-pads with "0" up to ketaInt characters: ("5", 2) gives "05", while a string already
        ' at or over the width, such as ("123", 2), comes back unchanged. A Nothing mainStr throws
        ' NullReferenceException on Length.
        Dim returnStr As String = mainStr
        For i As Integer = mainStr.Length To ketaInt - 1
            returnStr = "0" & returnStr
        Next
        Return returnStr
    End Function
    ''' <summary>
    ''' Builds the era table from code-master group "CWBA001", reading CodeMaster.properties and, as
    ''' a side effect, replacing PROPERTIES_DATA_ALL with every row of that file. Each row's sortNo1
    ''' to sortNo3 give the start year, month and day; the end date is the day before the next row's
    ''' start, so rows must be listed in ascending start order for the ranges to meet. The flags
    ''' then written into sortNo1 to sortNo3 mark whether the era falls inside the retroactivity,
    ''' maximum-age and submission-deadline windows from CommInfo.
    ''' </summary>
    Public Function getRegJpnEras() As List(Of regJpnEra)

        Dim regJpnEras As List(Of regJpnEra) = New List(Of regJpnEra)
        Dim propConditions As List(Of codeProparties)
        Dim startYmd As String
        Dim regJpnEra As regJpnEra
        Try
            '全コード半角カンマ区切り用Listデータの取得
            setPropertiesDataAll("CodeMaster.properties")
            propConditions = getPropertiesKeySelectData(PROPERTIES_DATA_ALL, "CWBA001")
            For i As Integer = 0 To propConditions.Count - 1
                regJpnEra = New regJpnEra
                regJpnEra.codeVlue = propConditions(i).codeVlue
                regJpnEra.codeName = propConditions(i).codeName
                regJpnEra.codeSinp1 = propConditions(i).codeSinp1
                regJpnEra.codeSinp2 = propConditions(i).codeSinp2
                ' Joining the numbers with spaces and then turning the spaces into slashes yields
                ' text such as "2019/5/1", which the implicit String-to-Date conversion parses
                ' with the current culture.
                startYmd = propConditions(i).sortNo1 & " " & propConditions(i).sortNo2 & " " & propConditions(i).sortNo3
                regJpnEra.startDate = Replace(startYmd, " ", "/", 1, -1, CompareMethod.Text)
                '終了期間は次レコードの開始日の前日となるため、次レコードの開始期間を取得し条件を設定する。
                If i < propConditions.Count - 1 Then
                    startYmd = propConditions(i + 1).sortNo1 & " " & propConditions(i + 1).sortNo2 & " " & propConditions(i + 1).sortNo3
                    Dim tmp As Date = Replace(startYmd, " ", "/", 1, -1, CompareMethod.Text)
                    regJpnEra.endDate = tmp.AddDays(-1)
                Else
                    ' The last row has no successor, so its end is set to 31 December of next
                    ' year; getKijyunNenComboData clamps era years to this end date.
                    regJpnEra.endDate = DateSerial(Date.Today.AddYears(1).Year, 12, 31)
                End If
                Dim sort As Integer() = {0, 0, 0, 0}
                '遡り年数のチェック
                If DateSerial(Now.AddYears(-1 * CommInfo.RetroactivityYear).Year, 1, 1) < regJpnEra.startDate Then
                    sort(0) += 1
                End If
                '最大年齢のチェック
                If DateSerial(Now.AddYears(-1 * CommInfo.MaxAge).Year, 1, 1) < regJpnEra.startDate Then
                    sort(1) += 1
                End If
                '提出期限のチェック
                If Now.AddMonths(-1 * CommInfo.SubmissionDeadline) < regJpnEra.endDate Then
                    sort(2) += 1
                End If
                regJpnEra.sortNo1 = sort(0)
                regJpnEra.sortNo2 = sort(1)
                regJpnEra.sortNo3 = sort(2)
                regJpnEra.sortNo4 = sort(3)
                regJpnEras.Add(regJpnEra)
            Next
        Catch ex As Exception
            Throw
        End Try
        Return regJpnEras
    End Function

    ''' <summary>
    ''' 元号コードを元号カナ名称に<br/>
    ''' 【例】4 ⇒ ヘイセイ
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetGengo(ByVal s As String) As String

        ' Replaces every era code found anywhere in s with that era's codeSinp2, era by era in
        ' list order; pass only the code, because digits inside a longer string such as a date
        ' would be replaced as well, and a later era's code can match characters an earlier
        ' replacement inserted. A code with no matching era comes back unchanged.
        For i As Integer = 0 To regJpnEras.Count - 1
            s = s.Replace(regJpnEras(i).codeVlue, regJpnEras(i).codeSinp2)
        Next
        Return s

    End Function

    ''' <summary>
    ''' 元号コードを和暦名称に<br/>
    ''' 【例】4 ⇒ 平成
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetJGengo(ByVal s As String) As String

        ' Same substitution as GetGengo but with codeName; callers often pass an Integer era
        ' number, which VB converts to text first, so 4 is looked up as "4".
        For i As Integer = 0 To regJpnEras.Count - 1
            s = s.Replace(regJpnEras(i).codeVlue, regJpnEras(i).codeName)
        Next
        Return s

    End Function


    ''' <summary>
    ''' 元号カナ名称を元号コードに<br/>
    ''' 【例】ヘイセイ ⇒ 4
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetGengoCd(ByVal s As String) As String

        ' Reverse substitution: each occurrence of a codeSinp2 text becomes its code. Input
        ' containing no codeSinp2 text comes back unchanged, which is why GetSeireki and
        ' getNengappiComboData run codes through it too.
        For i As Integer = 0 To regJpnEras.Count - 1
            s = s.Replace(regJpnEras(i).codeSinp2, regJpnEras(i).codeVlue)
        Next
        Return s
    End Function
    ''' <summary>
    ''' 和暦名称を元号コードに<br/>
    ''' 【例】平成 ⇒ 4
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetJGengoCd(ByVal s As String) As String

        ' Reverse of GetJGengo: each codeName occurrence becomes its code, in list order.
        For i As Integer = 0 To regJpnEras.Count - 1
            s = s.Replace(regJpnEras(i).codeName, regJpnEras(i).codeVlue)
        Next
        Return s

    End Function


    ''' <summary>
    ''' 指定した元号の開始日・終了日（西暦）を取得する
    ''' </summary>
    ''' <param name="gengo">元号コード</param>
    ''' <returns>元号の開始日・終了日</returns>
    ''' <remarks></remarks>
    Private Function setWarekiStEdData(ByVal gengo As String) As warekiStartEndDate
        ' Searches regJpnEras from the end for the first row whose codeVlue equals gengo and
        ' formats its bounds; when nothing matches, every field of the result is Nothing. An
        ' Integer argument is converted to text, so 5 matches the code "5" but not "05".
        Dim svWarekiStartEndDate As warekiStartEndDate = New warekiStartEndDate()
        ''和暦日付の取得
        For j As Integer = regJpnEras.Count - 1 To 0 Step -1
            If gengo = regJpnEras(j).codeVlue Then
                svWarekiStartEndDate.warekiStartYear = regJpnEras(j).startDate.Year.ToString()
                svWarekiStartEndDate.warekiStartMonth = ZERO_SUPRESS(regJpnEras(j).startDate.Month.ToString, 2)
                svWarekiStartEndDate.warekiStartDay = ZERO_SUPRESS(regJpnEras(j).startDate.Day.ToString, 2)
                svWarekiStartEndDate.warekiEndYear = regJpnEras(j).endDate.Year.ToString()
                svWarekiStartEndDate.warekiEndMonth = ZERO_SUPRESS(regJpnEras(j).endDate.Month.ToString, 2)
                svWarekiStartEndDate.warekiEndDay = ZERO_SUPRESS(regJpnEras(j).endDate.Day.ToString, 2)
                Exit For
            End If
        Next
        Return svWarekiStartEndDate
    End Function


    ''' <summary>
    ''' 改元年月の場合、元号の開始日（または終了日）を取得する。
    ''' </summary>
    ''' <param name="year"></param>
    ''' <param name="month"></param>
    ''' <param name="startEndFlg">戻り値判定（0:開始日を返す、1:終了日を返す）</param>
    ''' <returns>日（String）</returns>
    ''' <remarks></remarks>
    Public Function GetWarekisDay(ByVal year As Integer, ByVal month As Integer, Optional ByVal startEndFlg As Integer = 0) As String

        ' Walks era codes from Count down to 1, so it relies on the codes being the numbers
        ' 1..Count; a number with no matching row yields an empty structure and Integer.Parse then
        ' throws. With flag 0, when year and month equal an era's start month that era's start day
        ' is returned: for a row starting on the 8th of month M in year Y, (Y, M, 0) gives "08".
        ' Flag 1 matches end months instead, so the previous row ending on the 7th gives "07". No
        ' match, or any other flag, gives "01".
        Dim rtnDay As String = MONTH_START_AFTER       'デフォルト設定（01)

        For i As Integer = regJpnEras.Count To 1 Step -1
            Dim svWarekiStartEndDate As warekiStartEndDate = setWarekiStEdData(i)
            ''年月判定(開始日時の取得)
            If startEndFlg = 0 Then
                If year = Integer.Parse(svWarekiStartEndDate.warekiStartYear) AndAlso _
                   month = Integer.Parse(svWarekiStartEndDate.warekiStartMonth) Then
                    rtnDay = svWarekiStartEndDate.warekiStartDay
                    Exit For
                End If
                ''年月判定(終了日時の取得)
            ElseIf startEndFlg = 1 Then
                If year = Integer.Parse(svWarekiStartEndDate.warekiEndYear) AndAlso _
                   month = Integer.Parse(svWarekiStartEndDate.warekiEndMonth) Then
                    rtnDay = svWarekiStartEndDate.warekiEndDay
                    Exit For
                End If
            End If
        Next

        Return rtnDay
    End Function


    ''' <summary>
    ''' 西暦年月を和暦年月に変換する。
    ''' </summary>
    ''' <param name="i_strYYMM">西暦年月（yyyyMM形式）</param>
    ''' <returns>和暦年月値（gyyMM形式）</returns>
    ''' <remarks></remarks>
    Public Function GetWareki_CD(ByVal i_strYYMM As String, Optional ByVal startEndFlg As Integer = 0) As String
        ' Slices yyyyMM by position, then picks the day with GetWarekisDay so that in a month
        ' where two eras meet, flag 0 lands on the newer era's first day and flag 1 on the older
        ' era's last day. "gg" formats the era name, GetEra turns that name back into the era
        ' number, and "yyMM" adds the two-digit era year and month: "200104" yields "41304"
        ' because the calendar places that date in era 4, year 13.
        Dim year As Integer = Integer.Parse(i_strYYMM.Substring(0, 4))
        Dim month As Integer = Integer.Parse(i_strYYMM.Substring(4, 2))
        Dim tmp As DateTime = New DateTime(year, month, Integer.Parse(GetWarekisDay(year, month, startEndFlg)))
        Dim formatInfo As DateTimeFormatInfo = getFormatInfo()

        Return formatInfo.GetEra(tmp.ToString("gg", formatInfo)) & tmp.ToString("yyMM", formatInfo)

    End Function

    ''' <summary>
    ''' 年月日ステータスの西暦年月を和暦年月に変換する。
    ''' </summary>
    ''' <param name="i_strStatus">西暦年月日ステータス</param>
    ''' <returns>和暦年月値（gyyMM形式）</returns>
    ''' <remarks></remarks>
    Public Function GetWareki_CD(ByVal i_strStatus As nengappi_status) As String
        ' Concatenates the structure's year and month directly, so they must already be Western
        ' yyyy and two-digit MM; flag 0 is fixed, so a changeover month resolves to the newer era.
        Return GetWareki_CD(i_strStatus.year & i_strStatus.month, 0)
    End Function

    ''' <summary>
    ''' 西暦年月文字列を、和暦年月の各日付ステータスへ<br/>
    ''' 年月日ステータス（元号・年・月、日は空）
    ''' </summary>
    ''' <param name="i_strYYMM">西暦年月（yyyyMM形式）</param>
    ''' <returns>年月日ステータス（nengappi_status構造体）</returns>
    ''' <remarks></remarks>
    Public Function GetWareki_CD_YM_Status(ByVal i_strYYMM As String) As nengappi_status

        ' Converts through GetWareki_CD with flag 0 and cuts the gyyMM result into era code,
        ' two-digit year and month; day is set to the empty string rather than left Nothing.
        Dim returnNengappiStatus As nengappi_status
        Dim nengappiStr As String = GetWareki_CD(i_strYYMM)
        Dim gengo As String = nengappiStr.Substring(0, 1)
        Dim year As String = nengappiStr.Substring(1, 2)
        Dim month As String = nengappiStr.Substring(3, 2)
        Dim add_Day As String = ""

        returnNengappiStatus = Nothing
        With returnNengappiStatus
            .gengo = gengo
            .year = year
            .month = month
            .day = add_Day
        End With

        Return returnNengappiStatus

    End Function

    ''' <summary>
    ''' 和暦年月日文字列を、和暦年月日の各日付ステータスへ<br/>
    ''' 【例】"4130101" ⇒ 年月日ステータス（4,13,01,01）
    ''' </summary>
    ''' <param name="i_strYYMMDD">和暦年月日（gyyMMdd形式）</param>
    ''' <returns>年月日ステータス（nengappi_status構造体）</returns>
    ''' <remarks></remarks>
    Public Function SetWareki_CD_YMD_Status(ByVal i_strYYMMDD As String) As nengappi_status
        ' Seven spaces keep the fixed-position Substring calls below from throwing on empty or
        ' Nothing input, giving a structure of blank fields; a non-empty string shorter than seven
        ' characters still throws.
        If isEmpty(i_strYYMMDD) Then i_strYYMMDD = "       "
        Dim gengo As String = i_strYYMMDD.Substring(0, 1)
        Dim year As String = i_strYYMMDD.Substring(1, 2)
        Dim month As String = i_strYYMMDD.Substring(3, 2)
        Dim add_Day As String = i_strYYMMDD.Substring(5, 2)

        Dim returnNengappiStatus As nengappi_status

        returnNengappiStatus = Nothing
        With returnNengappiStatus
            .gengo = gengo
            .year = year
            .month = month
            .day = add_Day
        End With

        Return returnNengappiStatus

    End Function

    ''' <summary>
    ''' 和暦年月を和暦年月表示用文字列へ変換する。
    ''' </summary>
    ''' <param name="i_strYYMM">和暦年月（gyyMM形式）</param>
    ''' <returns>和暦年月表示用値（xx年xx月）</returns>
    ''' <remarks></remarks>
    Public Function GetWareki_JDISP(ByVal i_strYYMM As String) As String
        ' Only a five-character gyyMM (after removing slashes) is parsed; VB converts each slice
        ' to Integer, dropping leading zeros, so "41304" becomes the name for era code 4 followed
        ' by " 13年4月". Any other length leaves all three numbers at 0 and the text is built from
        ' zeros; a non-numeric slice throws.
        Dim returnStr As String = i_strYYMM.Replace(SLASH, BRANK)

        Dim sw_gengo As Integer
        Dim sw_year As Integer
        Dim sw_month As Integer

        sw_gengo = 0
        sw_year = 0
        sw_month = 0

        Select Case Len(returnStr)
            Case 5
                sw_gengo = returnStr.Substring(0, 1)
                sw_year = returnStr.Substring(1, 2)
                sw_month = returnStr.Substring(3, 2)
            Case Else
        End Select
        returnStr = GetJGengo(sw_gengo) & " " & sw_year.ToString() & "年" & sw_month.ToString() & "月"

        Return returnStr

    End Function


    ''' <summary>
    ''' 和暦年月（または西暦年月）を和暦年月表示用文字列へ変換する。<br/>
    ''' 【例】<br/>
    ''' 和暦の年月 41304 <br/>
    ''' ↓<br/><br/>
    ''' 画面表示 平成 13年 4月<br/>
    ''' 1桁の場合は半角スペースを追加
    ''' </summary>
    ''' <param name="i_strYYMM">和暦年月（gyyMM形式）または西暦年月（yyyyMM形式）</param>
    ''' <returns>和暦年月表示用値（xx年xx月）</returns>
    ''' <remarks></remarks>
    Public Function GetWareki_JDISP_S(ByVal i_strYYMM As String) As String

        ' Accepts gyyMM (five characters) or Western yyyyMM (six); the Western form is converted
        ' through the first day of that month, so a changeover month shows whichever era that day
        ' belongs to. Year and month below 10 get one leading space instead of a zero, so "200104"
        ' shows the name for era 4 followed by " 13年 4月". Any other length falls through with
        ' zeros.
        Dim returnStr As String = i_strYYMM.Replace(SLASH, BRANK)
        Dim sw_gengo As Integer
        Dim add_sw_year, add_sw_month As String
        Dim sw_year_int, sw_month_int As Integer

        sw_gengo = 0
        sw_year_int = 0
        sw_month_int = 0

        Select Case Len(returnStr)
            Case 5
                sw_gengo = returnStr.Substring(0, 1)
                sw_year_int = returnStr.Substring(1, 2)
                sw_month_int = returnStr.Substring(3, 2)
            Case 6
                Dim setJapanCalte As New DateTime(returnStr.Substring(0, 4), returnStr.Substring(4, 2), 1)

                Dim cal As JapaneseCalendar = getFormatInfo().Calendar

                sw_gengo = cal.GetEra(setJapanCalte)
                sw_year_int = cal.GetYear(setJapanCalte)
                sw_month_int = cal.GetMonth(setJapanCalte)

        End Select

        If sw_year_int < 10 Then
            add_sw_year = " " & sw_year_int.ToString
        Else
            add_sw_year = sw_year_int.ToString
        End If

        If sw_month_int < 10 Then
            add_sw_month = " " & sw_month_int.ToString
        Else
            add_sw_month = sw_month_int.ToString
        End If

        returnStr = GetJGengo(sw_gengo) & " " & add_sw_year & "年" & add_sw_month & "月"

        Return returnStr

    End Function
    Public Function GetWareki_JDISP_YMD_S(ByVal i_strYYMMDD As String) As String

        ' Adds an eight-character yyyyMMdd layout to those of GetWareki_JDISP_S and appends the
        ' day, space-padded below 10: "20010401" ends in " 1日", while for the five- and
        ' six-character layouts the day stays 0 and shows as " 0日".
        Dim returnStr As String = i_strYYMMDD.Replace("/", "")
        Dim sw_gengo, sw_day As Integer
        Dim add_sw_year, add_sw_month, add_sw_day As String
        Dim sw_year_int, sw_month_int As Integer

        sw_gengo = 0
        sw_year_int = 0
        sw_month_int = 0
        sw_day = 0

        Select Case Len(returnStr)
            Case 5
                sw_gengo = returnStr.Substring(0, 1)
                sw_year_int = returnStr.Substring(1, 2)
                sw_month_int = returnStr.Substring(3, 2)
            Case 6
                Dim setJapanCalte As New DateTime(returnStr.Substring(0, 4), returnStr.Substring(4, 2), 1)

                Dim cal As JapaneseCalendar = getFormatInfo().Calendar

                sw_gengo = cal.GetEra(setJapanCalte)
                sw_year_int = cal.GetYear(setJapanCalte)
                sw_month_int = cal.GetMonth(setJapanCalte)
            Case 8
                Dim setJapanCalte As New DateTime(returnStr.Substring(0, 4), returnStr.Substring(4, 2), returnStr.Substring(6, 2))

                Dim cal As JapaneseCalendar = getFormatInfo().Calendar

                sw_gengo = cal.GetEra(setJapanCalte)
                sw_year_int = cal.GetYear(setJapanCalte)
                sw_month_int = cal.GetMonth(setJapanCalte)
                sw_day = cal.GetDayOfMonth(setJapanCalte)

        End Select

        If sw_year_int < 10 Then
            add_sw_year = " " & sw_year_int.ToString
        Else
            add_sw_year = sw_year_int.ToString
        End If

        If sw_month_int < 10 Then
            add_sw_month = " " & sw_month_int.ToString
        Else
            add_sw_month = sw_month_int.ToString

        End If

        If sw_day < 10 Then
            add_sw_day = " " & sw_day.ToString
        Else
            add_sw_day = sw_day.ToString
        End If

        returnStr = GetJGengo(sw_gengo) & " " & add_sw_year & "年" & add_sw_month & "月" & add_sw_day & "日"
        Return returnStr
    End Function
    Public Function GetWareki_JDISP_Z(ByVal i_strYYMM As String) As String

        ' Like GetWareki_JDISP but pads year and month below 10 with a zero: "40104" becomes the
        ' name for era 4 followed by " 01年04月". Only the five-character gyyMM layout is parsed.
        Dim returnStr As String = i_strYYMM.Replace("/", "")
        Dim sw_gengo As Integer
        Dim sw_year As Integer
        Dim sw_month As Integer
        Dim add_sw_year As String
        Dim add_sw_month As String

        sw_gengo = 0
        sw_year = 0
        sw_month = 0

        Select Case Len(returnStr)
            Case 5
                sw_gengo = returnStr.Substring(0, 1)
                sw_year = returnStr.Substring(1, 2)
                sw_month = returnStr.Substring(3, 2)
            Case Else
        End Select

        If sw_year < 10 Then
            add_sw_year = "0" & sw_year.ToString
        Else
            add_sw_year = sw_year.ToString
        End If

        If sw_month < 10 Then
            add_sw_month = "0" & sw_month.ToString
        Else
            add_sw_month = sw_month.ToString
        End If

        returnStr = GetJGengo(sw_gengo) & " " & add_sw_year & "年" & add_sw_month & "月"

        Return returnStr


    End Function

    ''' <summary>
    ''' 和暦年月を和暦年月表示用文字列（全角）へ変換する。
    ''' </summary>
    ''' <param name="i_strYYMM">和暦年月（gyyMM形式）</param>
    ''' <returns>和暦年月表示用値（xx年xx月）</returns>
    ''' <remarks></remarks>
    Public Function GetWareki_JDISP_WIDE(ByVal i_strYYMM As String) As String

        ' StrConv with VbStrConv.Wide turns the half-width digits and spaces of GetWareki_JDISP's
        ' text into their full-width forms.
        Dim returnStr As String = GetWareki_JDISP(i_strYYMM)

        returnStr = StrConv(returnStr, VbStrConv.Wide)

        Return returnStr

    End Function


    ''' <summary>
    ''' 和暦年月を和暦年月表示用文字列（全角）へ変換する。
    ''' </summary>
    ''' <param name="i_strYYMM">和暦年月（gyyMM形式）</param>
    ''' <returns>和暦年月表示用値（xx年xx月）</returns>
    ''' <remarks></remarks>
    Public Function GetWareki_JDISP_WIDE_S(ByVal i_strYYMM As String) As String

        ' Full-width form of GetWareki_JDISP_S, so a Western yyyyMM is accepted here as well.
        Dim returnStr As String = GetWareki_JDISP_S(i_strYYMM)

        returnStr = StrConv(returnStr, VbStrConv.Wide)

        Return returnStr

    End Function
    Public Function GetWareki_JDISP_WIDE_Z(ByVal i_strYYMM As String) As String

        ' Full-width form of GetWareki_JDISP_Z, keeping its zero padding.
        Dim returnStr As String = GetWareki_JDISP_Z(i_strYYMM)

        returnStr = StrConv(returnStr, VbStrConv.Wide)

        Return returnStr

    End Function
    Public Function GetWareki_DISP(ByVal i_strYYMM As String) As String

        ' Same parsing as GetWareki_JDISP, but the era is rendered through GetGengo, i.e. as the
        ' codeSinp2 text instead of codeName.
        Dim returnStr As String = i_strYYMM.Replace(SLASH, BRANK)
        Dim sw_gengo As Integer
        Dim sw_year As Integer
        Dim sw_month As Integer

        sw_gengo = 0
        sw_year = 0
        sw_month = 0

        Select Case Len(returnStr)
            Case 5
                sw_gengo = returnStr.Substring(0, 1)
                sw_year = returnStr.Substring(1, 2)
                sw_month = returnStr.Substring(3, 2)
            Case Else
        End Select
        returnStr = GetGengo(sw_gengo) & " " & sw_year.ToString() & "年" & sw_month.ToString() & "月"

        Return returnStr

    End Function

    Public Function GetSeireki_YMD(ByVal i_strGYYMMDD As String) As String

        ' Treats the slash-free input as gyyMMdd: the first five characters become yyyyMM through
        ' GetSeireki_YM and characters six and seven are appended unchanged, so "4130401" becomes
        ' "20010401".
        Dim wMdl_strYYMMDD As String = i_strGYYMMDD.Replace(SLASH, BRANK)
        Dim returnStrYYMM As String
        Dim returnStrDD As String
        returnStrYYMM = GetSeireki_YM(wMdl_strYYMMDD.Substring(0, 5))
        returnStrDD = wMdl_strYYMMDD.Substring(5, 2)

        Return returnStrYYMM & returnStrDD
    End Function
    Public Function GetSeireki_YM(ByVal i_strGYYMM As String) As String

        ' Only the first three characters (era code and era year) are converted; the two month
        ' characters are copied as they are and are not checked against the era.
        Dim wMdl_strYYMM As String = i_strGYYMM.Replace(SLASH, BRANK)
        Dim returnStrYY As String
        Dim returnStrMM As String
        returnStrYY = GetSeireki(wMdl_strYYMM.Substring(0, 3))
        returnStrMM = wMdl_strYYMM.Substring(3, 2)

        Return returnStrYY & returnStrMM

    End Function
    Public Function GetSeireki(ByVal i_strGYY As String) As String

        ' The era code is passed through GetGengoCd, so a codeSinp2 text is accepted as well, then
        ' a date is built at the last month and last day of that era year and its Western year
        ' returned: "413" gives "2001". An era year outside the calendar's range for that era
        ' makes the calendar throw.
        Dim formatInfo As DateTimeFormatInfo = getFormatInfo()

        Dim wMdl_strYY As String = i_strGYY.Replace(SLASH, BRANK)

        Dim CaltureForGengo As JapaneseCalendar = formatInfo.Calendar
        Dim intDateGengoCD As Integer
        Dim intDateMonth As Integer
        Dim intDateDay As Integer
        Dim inputDay As DateTime

        Dim gengoStr As String = GetGengoCd(wMdl_strYY.Substring(0, 1))
        intDateGengoCD = Integer.Parse(GetGengoCd(gengoStr))

        intDateMonth = CaltureForGengo.GetMonthsInYear(Integer.Parse(wMdl_strYY.Substring(1, 2)), intDateGengoCD)
        intDateDay = CaltureForGengo.GetDaysInMonth(Integer.Parse(wMdl_strYY.Substring(1, 2)), intDateMonth, intDateGengoCD)
        inputDay = CaltureForGengo.ToDateTime(Integer.Parse(wMdl_strYY.Substring(1, 2)), intDateMonth, intDateDay, 0, 0, 0, 0, CInt(gengoStr))

        Dim returnStr As String = inputDay.Year.ToString

        Return returnStr

    End Function

    ''' <summary>
    ''' 年月日ステータスから西暦取得
    ''' </summary>
    ''' <param name="nengappiStatus"></param>
    ''' <returns>年月日</returns>
    ''' <remarks></remarks>
    Public Function GetSeireki_YMD(ByVal nengappiStatus As nengappi_status) As String

        ' The year comes from GetSeireki(nengappi_status) and month and day are appended as
        ' stored, so both must already be two-digit text for the result to be yyyyMMdd.
        Dim returnStrYYMM As String = GetSeireki_YM(nengappiStatus)
        Dim returnStrDD As String = nengappiStatus.day

        Return returnStrYYMM & returnStrDD

    End Function

    ''' <summary>
    ''' 年月日ステータスから西暦取得
    ''' </summary>
    ''' <param name="nengappiStatus"></param>
    ''' <returns>年月</returns>
    ''' <remarks></remarks>
    Public Function GetSeireki_YM(ByVal nengappiStatus As nengappi_status) As String

        Dim returnStrYY As String = GetSeireki(nengappiStatus)
        Dim returnStrMM As String = nengappiStatus.month

        Return returnStrYY & returnStrMM

    End Function

    ''' <summary>
    ''' 年月日ステータスから西暦取得
    ''' </summary>
    ''' <param name="nengappiStatus"></param>
    ''' <returns>年</returns>
    ''' <remarks></remarks>
    Public Function GetSeireki(ByVal nengappiStatus As nengappi_status) As String
        ' Same end-of-year construction as the string overload, reading era code and era year from
        ' the structure; the era may also be a codeSinp2 text because it passes through
        ' GetGengoCd.
        Dim formatInfo As DateTimeFormatInfo = getFormatInfo()

        Dim CaltureForGengo As JapaneseCalendar = formatInfo.Calendar
        Dim intDateGengoCD As Integer
        Dim intDateMonth As Integer
        Dim intDateDay As Integer
        Dim inputDay As DateTime

        Dim gengoStr As String = nengappiStatus.gengo
        intDateGengoCD = Integer.Parse(GetGengoCd(gengoStr))

        intDateMonth = CaltureForGengo.GetMonthsInYear(Integer.Parse(nengappiStatus.year), intDateGengoCD)
        intDateDay = CaltureForGengo.GetDaysInMonth(Integer.Parse(nengappiStatus.year), intDateMonth, intDateGengoCD)
        inputDay = CaltureForGengo.ToDateTime(Integer.Parse(nengappiStatus.year), intDateMonth, intDateDay, 0, 0, 0, 0, intDateGengoCD)

        Dim returnStr As String = inputDay.Year.ToString

        Return returnStr

    End Function

    Public Function GetSeireki_JDISP_YMD(ByVal i_strYYMMDD As String) As String

        Dim returnStrDD As Integer

        ' The first five characters go through GetSeireki_JDISP and the day is parsed to drop its
        ' leading zero: "4130401" gives "2001年4月1日".
        Dim strtemp As String = i_strYYMMDD.Substring(0, 5)
        returnStrDD = Integer.Parse(i_strYYMMDD.Substring(5, 2))

        Dim returnStr As String = GetSeireki_JDISP(strtemp)

        returnStr = returnStr & returnStrDD.ToString & "日"

        Return returnStr

    End Function

    Public Function GetSeireki_JDISP(ByVal i_strYYMM As String) As String

        ' Converts gyyMM to yyyyMM and reparses both parts so leading zeros vanish: "41304"
        ' becomes "2001年4月".
        Dim strtemp As String = GetSeireki_YM(i_strYYMM)

        Dim returnStrYY As Integer = Integer.Parse(strtemp.Substring(0, 4))
        Dim returnStrMM As Integer = Integer.Parse(strtemp.Substring(4, 2))

        Dim returnStr As String = returnStrYY.ToString & "年" & returnStrMM.ToString & "月"

        Return returnStr

    End Function

    ''' <summary>
    ''' 和暦年月日を西暦年月日表示用文字列へ変換する。
    ''' </summary>
    ''' <param name="nengappiStatus">和暦年月日ステータス</param>
    ''' <returns>西暦年月日表示用値（yyyy年MM月dd日）</returns>
    ''' <remarks></remarks>
    Public Function GetSeireki_JDISP_YMD(ByVal nengappiStatus As nengappi_status) As String

        Dim returnStrDD As Integer

        ' The day must be numeric text: "01" is shown as "1日", and an empty day makes
        ' Integer.Parse throw.
        returnStrDD = Integer.Parse(nengappiStatus.day)

        Dim returnStr As String = GetSeireki_JDISP(nengappiStatus)

        returnStr = returnStr & returnStrDD.ToString & "日"

        Return returnStr

    End Function


    ''' <summary>
    ''' 和暦年月を西暦年月表示用文字列へ変換する。
    ''' </summary>
    ''' <param name="nengappiStatus">和暦年月ステータス</param>
    ''' <returns>西暦年月表示用値（yyyy年MM月）</returns>
    ''' <remarks></remarks>
    Public Function GetSeireki_JDISP(ByVal nengappiStatus As nengappi_status) As String

        ' Same as the string overload, starting from the structure's era code, era year and month.
        Dim strtemp As String = GetSeireki_YM(nengappiStatus)

        Dim returnStrYY As Integer = Integer.Parse(strtemp.Substring(0, 4))
        Dim returnStrMM As Integer = Integer.Parse(strtemp.Substring(4, 2))

        Dim returnStr As String = returnStrYY.ToString & "年" & returnStrMM.ToString & "月"

        Return returnStr

    End Function


    ''' <summary>
    ''' 生年月日、指定日付の時点での年齢を返します
    ''' </summary>
    ''' <param name="sBirthday">生年月日（西暦）</param>
    ''' <param name="sDate">指定年月日（西暦）</param>
    ''' <returns>指定日の時点での年齢</returns>
    ''' <remarks></remarks>
    Public Function calcAge(ByVal sBirthday As String, ByVal sDate As String) As Integer

        ' Both strings must be eight-character yyyyMMdd; otherwise, or on any parse error (a
        ' Nothing argument included, since the check sits inside the Try), the result is 0. One
        ' year is subtracted while the birthday's month and day are not yet reached: birth
        ' 19800515 at 20200514 gives 2020−1980−1 = 39, and at 20200515 gives 40. A birth after the
        ' target date gives a negative age.
        Dim retInt As Integer = 0

        Try

            If sBirthday.Length = 8 And sDate.Length = 8 Then
                Dim intBirthYear As Integer = Integer.Parse(sBirthday.Substring(0, 4))
                Dim intBirthMonth As Integer = Integer.Parse(sBirthday.Substring(4, 2))
                Dim intBirthDay As Integer = Integer.Parse(sBirthday.Substring(6))
                Dim intDateYear As Integer = Integer.Parse(sDate.Substring(0, 4))
                Dim intDateMonth As Integer = Integer.Parse(sDate.Substring(4, 2))
                Dim intDateDay As Integer = Integer.Parse(sDate.Substring(6))

                Dim intAge As Integer

                intAge = 0

                If intBirthMonth > intDateMonth Or (intBirthMonth = intDateMonth And intBirthDay > intDateDay) Then
                    intAge = 1
                End If

                retInt = intDateYear - intBirthYear - intAge

            End If

        Catch ex As Exception
            retInt = 0
        End Try

        Return retInt

    End Function

    ''' <summary>
    ''' 年齢を入力するとその年齢になる年月日を返します
    ''' </summary>
    ''' <param name="sBirthday">生年月日をYYYYMMDDで入力</param>
    '''  <param name="sAge">年齢を入力</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getAgeComeDate(ByVal sBirthday As String, ByVal sAge As String) As String
        ' Adds the age to the birth year and keeps month and day; + binds before &, so 1980 + 20
        ' is summed before concatenation and "19800515" with "20" gives "20000515". The result is
        ' not checked as a calendar date, so "19800229" with age 1 gives "19810229". Input that is
        ' not eight characters, or has a non-numeric part, returns "".
        Dim returnDate As String = ""
        Try
            If sBirthday.Length = 8 Then
                Dim intBirthYear As Integer = Integer.Parse(sBirthday.Substring(0, 4))
                Dim intBirthMonth As Integer = Integer.Parse(sBirthday.Substring(4, 2))
                Dim intBirthDay As Integer = Integer.Parse(sBirthday.Substring(6))
                Dim age As Integer = Integer.Parse(sAge)
                returnDate = intBirthYear + age & intBirthMonth.ToString("00") & intBirthDay.ToString("00")
            End If
        Catch ex As Exception
            returnDate = ""
        End Try
        Return returnDate
    End Function
    ''' <summary>
    ''' 渡された変数に何らかのデータが格納されているかを判断するメソッド
    ''' </summary>
    ''' <param name="checkValue"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' データが何も格納されていない場合にTrueを返す。
    ''' 文字列の場合lengthが0の場合Trueを返す。
    ''' </remarks>
    Public Function isEmpty(ByVal checkValue As Object) As Boolean

        '＜DBNullや、Nothingの場合は成否問わず「空と判断する。」＞
        If IsDBNull(checkValue) Or IsNothing(checkValue) Then
            ' Only Nothing, DBNull and a zero-length String count as empty; a string of spaces, an
            ' empty List or a numeric 0 all return False. Length is looked up late-bound on the
            ' Object, but only after TypeOf has confirmed a String.
            Return True
        End If

        '＜文字列で空文字は「空と判断する。」＞
        If TypeOf checkValue Is String AndAlso checkValue.Length = 0 Then
            Return True
        Else
            '＜それ以外の場合は「空ではない」＞
            Return False
        End If

    End Function
    ''' <summary>
    ''' 渡された変数に何らかのデータが格納されているか、又は値が"0"または0であるかを判断するメソッド
    ''' </summary>
    ''' <param name="checkValue"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' データが何も格納されていない場合または値が"0"または0である場合にTrueを返す。
    ''' 文字列の場合lengthが0の場合Trueを返す。
    ''' </remarks>
    Public Function isEmptyAndZero(ByVal checkValue As Object) As Boolean

        ' Adds two zero cases to isEmpty: the exact string "0" and an Integer 0. "00", " 0", or a
        ' zero of another numeric type such as Long or Decimal still return False.
        If isEmpty(checkValue) Then
            Return True
        End If

        If TypeOf checkValue Is String Then

            If checkValue.Equals("0") Then
                Return True
            End If

        ElseIf TypeOf checkValue Is Integer Then
            If checkValue = 0 Then
                Return True
            End If

        End If

        Return False

    End Function
    ''' <summary>
    ''' 表示用和暦年月日取得
    ''' </summary>
    ''' <param name="warekiYMD">gyyMMdd形式</param>
    ''' <returns>和暦年月日表示用（平成１１年１月１日）<br/>
    ''' 例外の場合は"" </returns>
    ''' <remarks></remarks>
    Public Function GetDISP_GYYMMDD(ByVal warekiYMD As String) As String

        ' Slices gyyMMdd by position, converts each part with CInt to drop leading zeros, and pads
        ' year, month and day below 10 with one space: "4190801" gives the name for era 4 followed
        ' by " 19年 8月 1日". Any exception, such as a short string or a non-numeric part, returns
        ' "".
        Dim sHD As String
        Dim sHM As String
        Dim sHDD As String
        Dim nengappiStatus As nengappi_status
        Dim nT As String
        Dim resultTxt As String
        Dim nMM As String
        Dim nDD As String
        Dim nY As String

        Try
            '提示日付元号
            sHD = warekiYMD.Substring(0, 1)
            '提示日付年
            nY = warekiYMD.Substring(1, 2)
            '提示日付月
            sHM = warekiYMD.Substring(3, 2)
            '提示日付日
            sHDD = warekiYMD.Substring(5, 2)

            nengappiStatus = Nothing
            With nengappiStatus
                .gengo = sHD
                .year = nY
                .month = sHM
                .day = sHDD
            End With
            '
            sHD = CInt(nengappiStatus.gengo)
            ' The String variables now hold CInt results, and the < 10 tests below compare them
            ' after VB converts them back to numbers, not as text.
            nY = CInt(nengappiStatus.year)
            sHM = CInt(nengappiStatus.month)
            sHDD = CInt(nengappiStatus.day)
            '"平成19年8月1日" の形にします
            '***************************************
            nT = If(nY < 10, " " & nY.ToString, nY.ToString)
            nMM = If(sHM < 10, " " & sHM.ToString, sHM.ToString)
            nDD = If(sHDD < 10, " " & sHDD.ToString, sHDD.ToString)
            resultTxt = GetJGengo(sHD) & " " & nT & "年" & nMM & "月" & nDD & "日"

            Return resultTxt
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' 表示用和暦年月取得
    ''' </summary>
    ''' <param name="warekiYM">gyyMM形式</param>
    ''' <returns>和暦年月表示用（平成１１年１月）<br/>
    ''' 例外の場合は"" </returns>
    ''' <remarks></remarks>
    Public Function GetDISP_GYYMM(ByVal warekiYM As String) As String

        ' Five-character gyyMM counterpart of GetDISP_GYYMMDD: "41908" gives the name for era 4
        ' followed by " 19年 8月"; any exception returns "".
        Dim sHD As String
        Dim sHM As String
        Dim nengappiStatus As nengappi_status
        Dim nengappiStr As String
        Dim nT As String
        Dim nMM As String
        Dim nY As String

        Try
            '提示日付元号
            sHD = warekiYM.Substring(0, 1)
            '提示日付年
            nY = warekiYM.Substring(1, 2)
            '提示日付月
            sHM = warekiYM.Substring(3, 2)
            nengappiStatus = Nothing
            With nengappiStatus
                .gengo = sHD
                .year = nY
                .month = sHM
                .day = 1
            End With
            '
            sHD = CInt(nengappiStatus.gengo)
            nY = CInt(nengappiStatus.year)
            sHM = CInt(nengappiStatus.month)
            '"平成19年8月" の形にします
            '***************************************
            nT = If(nY < 10, " " & nY.ToString, nY.ToString)
            nMM = If(sHM < 10, " " & sHM.ToString, sHM.ToString)
            nengappiStr = GetJGengo(sHD) & " " & nT & "年" & nMM & "月"

            Return nengappiStr
        Catch ex As Exception
            Return ""
        End Try

    End Function


#End Region
    Public Function GetSysDate() As String

        ' DateString gives today's date in VB's fixed MM-dd-yyyy layout, not in the yyyyMMdd
        ' layout of GetSysDate_yyyyMMdd.
        Return DateString

    End Function
    Public Function GetSysDate_yyyyMMdd() As String

        ' InvariantCulture pins the Gregorian calendar and plain digits whatever the user's
        ' regional settings; GetSysYear, GetSysMonth and GetSysDay format one part each in the
        ' same way.
        Return Today.ToString("yyyyMMdd", CultureInfo.InvariantCulture)

    End Function
    Public Function GetSysYear() As String

        Return Today.ToString("yyyy", CultureInfo.InvariantCulture)

    End Function
    Public Function GetSysMonth() As String
        Return Today.ToString("MM", CultureInfo.InvariantCulture)
    End Function
    Public Function GetSysDay() As String
        Return Today.ToString("dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Byte-based Mid over Shift-JIS: Start is a 1-based byte position and Length a byte count,
    ''' with 0 or a too-large Length meaning to the end. Empty input, and Nothing too since VB
    ''' compares Nothing equal to "", returns "". Example: ("ABCDE", 2, 2) copies bytes 2 and 3 and
    ''' returns "BC".
    ''' </summary>
    Public Function MidB(ByVal str As String, ByVal Start As Int32, Optional ByVal Length As Int32 = 0) As String

        If str = BRANK Then Return BRANK
        '文字列からバイト数を取得
        Dim deta As Byte()


        ' posi2 is the number of bytes from Start to the end: five bytes and Start 2 give 4, which
        ' also caps Length.
        Dim posi2 As Integer = ENCODING.GetByteCount(str) - Start + 1

        If Length = 0 OrElse Length > posi2 Then
            Length = posi2
        End If

        deta = Nothing
        ReDim deta(Length - 1)
        Array.Copy(ENCODING.GetBytes(str), Start - 1, deta, 0, Length)
        'バイト配列から文字列

        Dim retStr As String = ENCODING.GetString(deta)
        ' posi is the decoded text's byte count minus (Start − 1); when the requested Length
        ' equals posi − 1 the last decoded character is dropped. For "ABCDE", Start 2, Length 2,
        ' the decoded "BC" gives posi 1, so nothing is dropped.
        Dim posi As Integer = ENCODING.GetByteCount(retStr) - Start + 1
        If Length = posi - 1 Then
            Return retStr.Substring(0, retStr.Length - 1)
        Else
            Return retStr
        End If

    End Function

    ''' <summary>
    ''' 指定されたフォーム上の入力系コントロールをクリアする
    ''' </summary>
    ''' <param name="form">対象フォーム（呼び出し元的に）</param>
    ''' <remarks></remarks>
    Public Sub ClearInputControl(ByVal form As Control)

        ' Only controls directly inside a GroupBox that itself sits directly on the given control
        ' are cleared; controls placed on the form itself, or nested in panels or inner group
        ' boxes, are left alone.
        Dim ctl As Control
        Dim ctls As Control.ControlCollection = form.Controls     ' フォーム上の全コントロール

        For ctlLoop As Integer = 0 To form.Controls.Count - 1     ' すべての要素に対してループ

            If TypeOf ctls(ctlLoop) Is GroupBox Then

                Dim grpBox As GroupBox = ctls(ctlLoop)
                Dim grpCtls As Control.ControlCollection = grpBox.Controls

                For grpCtlLoop As Integer = 0 To grpCtls.Count - 1
                    ctl = grpCtls(grpCtlLoop)
                    ' The two number-only text box types are tested first and have both Text and
                    ' Value cleared regardless of their Enabled state.
                    If TypeOf ctl Is UserTextBox_NumOnly Then
                        Dim txt As UserTextBox_NumOnly = ctl
                        txt.Text = ""
                        txt.Value = ""
                    ElseIf TypeOf ctl Is UserTextBox_NumOnly_ForZero Then
                        Dim txt As UserTextBox_NumOnly_ForZero = ctl
                        txt.Text = ""
                        txt.Value = ""
                    ElseIf (TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is RichTextBox) _
                       And ctl.Text <> "" And ctl.Enabled = True Then
                        ' Plain TextBox, ComboBox and RichTextBox are cleared only when enabled
                        ' and not already empty, so disabled fields keep their contents; check
                        ' boxes are unchecked even when disabled.
                        ctl.Text = ""
                    ElseIf TypeOf ctl Is CheckBox Then
                        Dim chk As CheckBox = ctl
                        chk.Checked = False
                    End If
                Next grpCtlLoop

            End If

        Next ctlLoop

    End Sub

    Public Sub SetLabelNengetu(ByVal strNengetu As String, ByRef lblGengo As Windows.Forms.Label, _
                                   ByRef lblNen As Windows.Forms.Label, ByRef lblTuki As Windows.Forms.Label)

        ' Takes Western yyyyMM, converts it with GetWareki_CD (flag 0) and shows era name, year
        ' and month, with Val dropping leading zeros: "200104" gives the era name, "13" and "4".
        ' An empty string leaves all three labels unchanged.
        Dim strWareki As String = ""

        If strNengetu <> "" Then
            strWareki = GetWareki_CD(strNengetu)
            lblGengo.Text = GetJGengo(Mid(strWareki, 1, 1))
            lblNen.Text = Val(Mid(strWareki, 2, 2))
            lblTuki.Text = Val(Mid(strWareki, 4, 2))
        End If

    End Sub


#Region "共通IF（名称）"

    Public Sub setDefaultColor(ByVal form As Control)

        form.BackColor = Color.White

    End Sub
#End Region

    ''' <summary>
    ''' コンボボックス表示用データテーブルの取得
    ''' </summary>
    ''' <param name="codeData">表示したいデータ</param>
    ''' <param name="brankFlg">ブランク表示フラグ（True：有り False：なし）</param>
    ''' <returns>コンボボックス表示用データテーブル</returns>
    ''' <remarks></remarks>
    Private Function getComboDataTable(ByVal codeData As List(Of codeProparties), ByVal brankFlg As Boolean) As DataView

        ' Only a Nothing list counts as empty here and produces a single blank row; an empty List
        ' with brankFlg False gives a view with no rows. The optional blank row uses SortNo −1 so
        ' the ascending sort puts it first; other rows sort by sortNo1. Any exception returns an
        ' empty DataView with no table.
        Dim comboData As DataTable = getComboDataTable()
        Dim dataview As DataView = New DataView()

        Try
            Dim iend As Integer

            If isEmpty(codeData) Then
                iend = 0
                comboData.Rows.Add(getComboRowData(comboData, BRANK, BRANK, 0))
            Else
                If brankFlg Then
                    comboData.Rows.Add(getComboRowData(comboData, BRANK, BRANK, -1))
                End If
                iend = codeData.Count - 1
                For i = 0 To iend
                    comboData.Rows.Add(getComboRowData(comboData, codeData(i).codeVlue, codeData(i).codeName, codeData(i).sortNo1))
                Next
            End If
            dataview = New DataView(comboData)
            'Listを昇順にソートする
            dataview.Sort = COLUM_SORT_NO
            Return dataview

        Catch ex As Exception

            dataview = New DataView()
            Return dataview

        End Try

    End Function

    ''' <summary>
    ''' コンボボックス表示用データテーブルの取得
    ''' </summary>
    ''' <param name="codeData">表示したいデータ</param>
    ''' <param name="brankFlg">ブランク表示フラグ（True：有り False：なし）</param>
    ''' <returns>コンボボックス表示用データテーブル</returns>
    ''' <remarks></remarks>
    Private Function getComboSelectionDataTable(ByVal codeData As List(Of combo_statues), ByVal brankFlg As Boolean) As DataView

        ' Same as getComboDataTable but sorted by cmbSortNo, which is converted from text to
        ' Integer; a non-numeric value throws inside the Try and the caller gets an empty
        ' DataView.
        Dim comboData As DataTable = getComboDataTable()
        Dim dataview As DataView = New DataView()

        Try
            Dim iend As Integer

            If isEmpty(codeData) Then
                iend = 0
                comboData.Rows.Add(getComboRowData(comboData, BRANK, BRANK, 0))
            Else
                If brankFlg Then
                    comboData.Rows.Add(getComboRowData(comboData, BRANK, BRANK, -1))
                End If
                iend = codeData.Count - 1
                For i = 0 To iend
                    comboData.Rows.Add(getComboRowData(comboData, codeData(i).cmbValue, codeData(i).cmbText, codeData(i).cmbSortNo))
                Next
            End If
            dataview = New DataView(comboData)
            'Listを昇順にソートする
            dataview.Sort = COLUM_SORT_NO
            Return dataview

        Catch ex As Exception

            dataview = New DataView()
            Return dataview

        End Try

    End Function

    ''' <summary>
    ''' コンボボックス表示用データテーブル行データの取得
    ''' </summary>
    ''' <param name="sValue">値</param>
    ''' <param name="sText">名称</param>
    ''' <param name="sSortNo">表示順</param>
    ''' <returns>コンボボックス表示用データテーブル行データ</returns>
    ''' <remarks></remarks>
    Private Function getComboRowData(ByVal dtable As DataTable, ByVal sValue As String, ByVal sText As String, ByVal sSortNo As Integer) As DataRow

        ' Creates a detached row with the table's schema; it is not added here, so callers call
        ' Rows.Add themselves. The sort value lands in the Int32 SortNo column, so ordering is
        ' numeric (2 before 10).
        Dim newRow As DataRow = dtable.NewRow()
        newRow(COLUM_VALUE) = sValue
        newRow(COLUM_TEXT) = sText
        newRow(COLUM_SORT_NO) = sSortNo

        Return newRow
    End Function

    ''' <summary>
    ''' コンボボックス表示用データテーブルの取得
    ''' </summary>
    ''' <returns>コンボボックス表示用データテーブル</returns>
    ''' <remarks></remarks>
    Private Function getComboDataTable() As DataTable

        ' SortNo is typed Int32 so that DataView.Sort orders numbers numerically; Value and Text
        ' are strings, so combo values are matched as text such as "05".
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Add(COLUM_VALUE, GetType(String))
        dataTable.Columns.Add(COLUM_TEXT, GetType(String))
        dataTable.Columns.Add(COLUM_SORT_NO, GetType(Int32))

        Return dataTable

    End Function

    ''' <summary>
    ''' コンボボックスへデータ設定
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <param name="codeData">設定データ</param>
    ''' <param name="brankFlg">ブランク表示（True:表示 False:非表示）</param>
    ''' <param name="deraultValue">デフォルト値</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxData(ByVal comboBox As ComboBox, ByVal codeData As List(Of codeProparties), ByVal brankFlg As Boolean, Optional ByVal deraultValue As String = "")

        ' DataSource is bound before ValueMember and DisplayMember are set, and the default is
        ' applied last, once the members exist; an empty default leaves the control's own initial
        ' selection.
        comboBox.Refresh()
        comboBox.DataSource = getComboDataTable(codeData, brankFlg)
        comboBox.ValueMember = COLUM_VALUE
        comboBox.DisplayMember = COLUM_TEXT

        If Not isEmpty(deraultValue) Then
            comboBox.SelectedValue = deraultValue
        End If

    End Sub
    Public Sub setComboBoxSelectionData(ByVal comboBox As ComboBox, ByVal codeData As List(Of combo_statues), ByVal brankFlg As Boolean, Optional ByVal deraultValue As String = "")

        ' Same binding order as setComboBoxData, using caller-built entries instead of code-master
        ' rows.
        comboBox.Refresh()
        comboBox.DataSource = getComboSelectionDataTable(codeData, brankFlg)
        comboBox.ValueMember = COLUM_VALUE
        comboBox.DisplayMember = COLUM_TEXT

        If Not isEmpty(deraultValue) Then
            comboBox.SelectedValue = deraultValue
        End If

    End Sub

    Public Sub setComboBoxNengappiData(ByVal defaultFlg As String, ByVal comboBox As ComboBox, ByVal nengappiData As nengappi_status, ByVal defaultValue As String, Optional ByVal brankFlg As Boolean = False)

        ' defaultFlg is text compared with False, so VB converts it to Boolean: "False" selects
        ' the blank value and "True" selects defaultValue. When that value is not in the list
        ' SelectedIndex becomes −1, and the last line then falls back to the first item, which is
        ' the blank row when one was added.
        comboBox.Refresh()
        comboBox.DataSource = getNengappiComboData(nengappiData, brankFlg)
        comboBox.ValueMember = COLUM_VALUE
        comboBox.DisplayMember = COLUM_TEXT

        If defaultFlg = False Then
            comboBox.SelectedValue = BRANK
        Else
            comboBox.SelectedValue = defaultValue
        End If
        comboBox.SelectedIndex = IIf(comboBox.SelectedIndex < 0, 0, comboBox.SelectedIndex)

    End Sub


    ''' <summary>
    ''' 基準日月の設定
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <param name="nengappiData">和暦年月（以前のものを設定する場合指定する。）</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxKijyunMonthData(ByVal comboBox As ComboBox, ByVal nengappiData As nengappi_status, ByVal defaultFlg As String)
        ' The default is today's target month from getAdjustmentMonth(""): on or before the 25th
        ' the current month, after it the next month, with "13" wrapped to "01". A blank row is
        ' included.
        setComboBoxNengappiData(defaultFlg, comboBox, nengappiData, getAdjustmentMonth(""), COMBO_BRANK_USE)
    End Sub

    ''' <summary>
    ''' 診療年月の設定
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <param name="nengappiData">和暦年月（以前のものを設定する場合指定する）</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxSinryoMonthData(ByVal comboBox As ComboBox, ByVal nengappiData As nengappi_status, ByVal seikyuDay As String)
        ' seikyuDay is used as a month number: one is subtracted and the result padded, so "05"
        ' defaults to "04" and "01" gives "00", which getAdjustmentMonth turns into "12". No blank
        ' row is added and the default is always applied.
        Dim tgtMonth As String = ZERO_SUPRESS((Integer.Parse(seikyuDay) - 1).ToString, 2)
        setComboBoxNengappiData(True, comboBox, nengappiData, getAdjustmentMonth(tgtMonth), COMBO_BRANK_NOTUSE)
    End Sub

    ''' <summary>
    ''' 基準日元号の設定
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxKijyunGengoData(ByVal comboBox As ComboBox, Optional ByVal brank As Boolean = False)

        '現在の元号を取得
        Dim now_era As String
        ' The era number the calendar reports for today is passed as both bounds; with brank True
        ' the list is getGengoComboDataBrank's single era plus the blank row, otherwise
        ' getGengoComboData's list built from the year window.
        Dim calture As JapaneseCalendar = getFormatInfo.Calendar
        now_era = calture.GetEra(Now).ToString()
        '設定
        setComboBoxGengoData(comboBox, now_era, now_era, brank)

    End Sub


    ''' <summary>
    ''' 元号コンボボックス編集
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <param name="minGengo">・・・</param>
    ''' <param name="maxGengo">・・・</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxGengoData(ByVal comboBox As ComboBox, ByVal minGengo As String, ByVal maxGengo As String, Optional ByVal brank As Boolean = False)

        comboBox.Refresh()
        ' With brank the items are the era codes from minGengo to maxGengo; without it they come
        ' from getGengoComboData's window of years around today. getDefaultYear2 returns "0"
        ' outside its single special case, in which case minGengo is selected.
        If brank Then
            comboBox.DataSource = getGengoComboDataBrank(minGengo, maxGengo)
        Else
            comboBox.DataSource = getGengoComboData(minGengo, maxGengo)
        End If
        comboBox.ValueMember = COLUM_VALUE
        comboBox.DisplayMember = COLUM_TEXT
        Dim defaultYear2 As String = getDefaultYear2()
        If defaultYear2 = "0" Then
            comboBox.SelectedValue = minGengo
        Else
            comboBox.SelectedValue = defaultYear2
        End If

    End Sub

    ''' <summary>
    ''' 元号コンボボックス編集
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <param name="minGengo">・・・</param>
    ''' <param name="maxGengo">・・・</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxGengoData(ByVal comboBox As ComboBox, ByVal minGengo As String, ByVal maxGengo As String, ByVal defaultValue As String)
        ' Reuses the Boolean overload with no blank row, then overrides its selection with
        ' defaultValue.
        setComboBoxGengoData(comboBox, minGengo, maxGengo, False)
        comboBox.SelectedValue = defaultValue

    End Sub
    ''' <summary>
    ''' 基準日年の設定
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <param name="kijyunGengo">表示する年の元号（0：システム日の元号）</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxKijyunNenData(ByVal comboBox As ComboBox, Optional ByVal kijyunGengo As Integer = 0)

        ' An era of 0 means today's era. After binding, getDefaultYear's two-digit year is turned
        ' into the space-padded display text ("05" becomes " 5"), and the value is selected only
        ' if FindStringExact finds that text, so a year outside the list leaves the binding's own
        ' selection.
        If kijyunGengo = 0 Then kijyunGengo = getFormatInfo().Calendar.GetEra(Now)
        comboBox.Refresh()
        comboBox.DataSource = getKijyunNenComboData(kijyunGengo)
        comboBox.ValueMember = COLUM_VALUE
        comboBox.DisplayMember = COLUM_TEXT

        Dim defaultYear As String = getDefaultYear()
        Dim defautYearInt As Integer = CInt(defaultYear)
        Dim defautYearStr As String = defautYearInt
        defautYearStr = defautYearStr.PadLeft(2, " ")
        Dim idx As Integer = comboBox.FindStringExact(defautYearStr)

        If idx <> -1 Then
            comboBox.SelectedValue = defaultYear
        End If

    End Sub
    ''' <summary>
    ''' 診療年の設定（初期値設定を含む）
    ''' </summary>
    ''' <param name="comboBox">設定するコンボボックス</param>
    ''' <param name="seikyuYear">（以前のものを設定する場合指定する）</param>
    ''' <param name="seikyuMonth">請求月のデフォルト値(請求月で初期値を変えたい場合必須)</param>
    ''' <remarks></remarks>
    Public Sub setComboBoxShinryoNenData(ByVal comboBox As ComboBox, ByVal seikyuMonth As String, Optional ByVal seikyuYear As String = "")
        ' The year defaults to getDefaultYear unless seikyuYear is given; the month is seikyuMonth
        ' − 1, and when that is "00" the year steps back one (year "05" with month "01" becomes
        ' "04"), while "13" steps it forward. The list is always built for today's era, and the
        ' computed year is then assigned over whatever setComboBoxKijyunNenData selected.
        Dim defaultYear As String
        Dim defaultMonth As String

        If isEmpty(seikyuYear) Then
            defaultYear = getDefaultYear()
        Else
            defaultYear = seikyuYear
        End If
        defaultMonth = ZERO_SUPRESS((Integer.Parse(seikyuMonth) - 1).ToString, 2)

        Dim kijyunZouGen As Integer = 0
        If defaultMonth.Equals(MONTH_END_BEFORE) Then
            kijyunZouGen = -1
            defaultYear = ZERO_SUPRESS((Integer.Parse(defaultYear) + kijyunZouGen).ToString, 2)
        ElseIf defaultMonth.Equals(MONTH_START_BEFORE) Then
            kijyunZouGen = 1
            defaultYear = ZERO_SUPRESS((Integer.Parse(defaultYear) + kijyunZouGen).ToString, 2)
        End If
        setComboBoxKijyunNenData(comboBox)
        comboBox.SelectedValue = defaultYear

    End Sub

    ''' <summary>
    ''' 和暦年月コンボボックス編集
    ''' </summary>
    ''' <param name="nengappiData">和暦年月</param>
    ''' <param name="brankFlg">ブランク表示フラグ（True：有り False：なし）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getNengappiComboData(ByVal nengappiData As nengappi_status, Optional ByVal brankFlg As Boolean = False) As DataView


        ' Chooses what to list from the filled fields: era, year and month list days; era and year
        ' list months; era alone lists era years; all empty lists 1 to 4; any other mix returns
        ' Nothing. Each input passes through GetGengoCd and the era bounds come from
        ' setWarekiStEdData. Values are zero-padded to the width of the upper bound's text, texts
        ' are unpadded numbers, and SortNo is the number itself.
        Dim formatInfo As DateTimeFormatInfo = getFormatInfo()
        Dim csCal As JapaneseCalendar = formatInfo.Calendar
        Dim comboData As DataTable = getComboDataTable()
        Dim dataview As DataView = New DataView()
        Dim min_year As String = "0"
        Dim min_month As String = "0"
        Dim min_day As String = "0"
        Dim max_year As String = "0"
        Dim max_month As String = "0"
        Dim max_day As String = "0"
        Dim inp_gengo As String = "0"
        Dim warekiSEDate As warekiStartEndDate
        Dim inp_month_seireki As String
        Dim inp_year As String = "0"
        Dim inp_month As String = "0"
        Dim inp_day As String = "0"
        Dim strToMonth As String = "0"
        Dim strFromMonth As String = MONTH_START_AFTER


        '**********************************************
        '元号・年・月の取得
        '**********************************************
        If Not isEmpty(nengappiData.gengo) Then
            inp_gengo = GetGengoCd(nengappiData.gengo)
        End If
        If Not isEmpty(nengappiData.year) Then
            inp_year = GetGengoCd(nengappiData.year)
        End If
        If Not isEmpty(nengappiData.month) Then
            inp_month = GetGengoCd(nengappiData.month)
        End If
        '**********************************************
        '元号の開始日・終了日の取得
        '**********************************************
        warekiSEDate = setWarekiStEdData(inp_gengo)
        min_year = warekiSEDate.warekiStartYear
        min_month = warekiSEDate.warekiStartMonth
        min_day = warekiSEDate.warekiStartDay
        max_year = warekiSEDate.warekiEndYear
        max_month = warekiSEDate.warekiEndMonth
        max_day = warekiSEDate.warekiEndDay
        '元号と年と月が指定されている場合（日の一覧）
        If Not (inp_gengo.Equals("0")) And Not (inp_year.Equals("0")) And Not (inp_month.Equals("0")) Then
            'Inputから西暦に変換(年)
            inp_month_seireki = GetSeireki(inp_gengo & inp_year)
            'Inputの対象月の日数を取り出す
            strToMonth = csCal.GetDaysInMonth(inp_year, inp_month, inp_gengo)
            '開始月に該当する場合
            If inp_month_seireki = min_year And inp_month = min_month Then
                ' These tests compare text: the Western year with the four-digit warekiStartYear
                ' and the month with the zero-padded start month, so inp_month must be two digits
                ' ("05", not "5") to match. For an era row starting on the 8th, asking for its
                ' first year and month lists days 08 onward.
                strFromMonth = min_day
            End If
            '終了月に該当する場合
            If inp_month_seireki = max_year And inp_month = max_month Then
                strToMonth = max_day
            End If
            ' The bounds are compared as text, which orders them correctly while both have two
            ' digits; when the lower bound exceeds the upper, the list restarts from "01".
            If strFromMonth > strToMonth Then
                strFromMonth = MONTH_START_AFTER
            End If


            '元号と年が指定されている場合（月の一覧）
        ElseIf Not (inp_gengo.Equals("0")) And Not (inp_year.Equals("0")) Then


            'Inputから西暦に変換(年)
            inp_month_seireki = GetSeireki(inp_gengo & inp_year)
            'Inputの対象年の月数を取り出す
            strToMonth = csCal.GetMonthsInYear(inp_year, inp_gengo)
            '開始年に該当する場合
            If inp_month_seireki = min_year Then
                ' In the era's first Western year the months start at its start month, and in its
                ' last year they end at its end month; an era starting in month 05 lists 05 to 12
                ' for its first year.
                strFromMonth = min_month
            End If
            '終了年に該当する場合
            If inp_month_seireki = max_year Then
                strToMonth = max_month
            End If
            If strFromMonth > strToMonth Then
                strFromMonth = MONTH_START_AFTER
            End If

            '元号のみ指定されている場合（年の一覧）
        ElseIf Not (inp_gengo.Equals("0")) Then

            ' Era years run from the era year of the start month (flag 0) to that of the end month
            ' (flag 1), each cut from the second and third characters of the gyyMM result; for an
            ' era spanning 31 era years this lists 01 to 31.
            strFromMonth = GetWareki_CD(min_year & min_month, 0).Substring(1, 2)
            strToMonth = GetWareki_CD(max_year & max_month, 1).Substring(1, 2)

            If strFromMonth > strToMonth Then
                strFromMonth = MONTH_START_AFTER
            End If

        ElseIf isEmpty(nengappiData.gengo) And isEmpty(nengappiData.year) And isEmpty(nengappiData.month) Then
            ' With no input the numbers 1 to 4 are listed, at width 1 because "4" has one
            ' character.
            strFromMonth = 1
            strToMonth = 4

        Else
            Return Nothing
        End If
        ' The padding width is the length of the upper bound's text: "31" gives 2, so values run
        ' "01" to "31" while texts show "1" to "31".
        Dim iend As Integer = strToMonth.Length
        If brankFlg Then
            comboData.Rows.Add(getComboRowData(comboData, BRANK, BRANK, -1))
        End If
        For i = Integer.Parse(strFromMonth) To Integer.Parse(strToMonth)
            Dim tmpMonth As String = i.ToString
            comboData.Rows.Add(getComboRowData(comboData, ZERO_SUPRESS(tmpMonth, iend), tmpMonth, i))
        Next
        dataview = New DataView(comboData)
        'Listを昇順にソートする
        dataview.Sort = COLUM_SORT_NO


        Return dataview

    End Function


    ''' <summary>
    ''' システム年から表示内容を決定
    ''' </summary>
    ''' <returns>コンボボックス表示用データテーブル</returns>
    ''' <remarks></remarks>
    Private Function getGengoComboData(ByVal min As String, ByVal max As String) As DataView

        ' Walks the years from RetroactivityYear years ago to next year, skipping any year not
        ' later than 2009, and for each takes the eras in effect from 1 January to the day before
        ' the 25th of December. An era number differing from the last one added becomes a row with
        ' its codeName as text and the next SortNo, so an era covering several consecutive years
        ' is listed once.
        Dim dispDateMin As Date
        Dim gengoBuff As Integer
        Dim dispDateMax As Date
        Dim maxYear As Integer
        Dim minYear As Integer
        Dim calture As JapaneseCalendar
        Dim comboData As DataTable
        Dim dataview As DataView
        Dim comboDataRow As DataRow
        Dim sortNo As Integer
        Dim wrkDate As Date
        Dim iCounter As Integer
        Dim jCounter As Integer
        Dim gengoLoop As Integer
        Dim workEndDate As Date

        minYear = -1 * CommInfo.RetroactivityYear
        maxYear = 1

        comboData = getComboDataTable()
        dataview = New DataView
        calture = getFormatInfo().Calendar
        comboDataRow = comboData.NewRow
        'システム年の1月1日を取得
        wrkDate = DateSerial(Integer.Parse(GetSysYear), 1, 1)

        sortNo = 0
        gengoBuff = 0
        For iCounter = minYear To maxYear

            If wrkDate.AddYears(iCounter).Year > 2009 Then
                dispDateMax = wrkDate.AddYears(iCounter)
                ' The window ends on 24 December (day KIJYUN_DAY_IRYOKIKAN minus one), so an era
                ' beginning on or after the 25th of December is not listed for that year.
                dispDateMin = DateSerial(dispDateMax.Year, 12, Integer.Parse(KIJYUN_DAY_IRYOKIKAN)).AddDays(-1)

                For gengoLoop = calture.GetEra(dispDateMax) To calture.GetEra(dispDateMin)
                    If gengoBuff <> gengoLoop Then
                        sortNo = sortNo + 1
                        For jCounter = 0 To regJpnEras.Count - 1
                            ' The Integer loop value is compared with codeVlue after VB's numeric
                            ' conversion, so a code written "05" would still match 5.
                            If gengoLoop = regJpnEras.Item(jCounter).codeVlue Then
                                workEndDate = IIf(dispDateMin > regJpnEras.Item(jCounter).endDate, regJpnEras.Item(jCounter).endDate, dispDateMin)
                                comboDataRow = getComboRowData(comboData, gengoLoop.ToString, regJpnEras.Item(jCounter).codeName, sortNo)
                                comboData.Rows.Add(comboDataRow)
                                gengoBuff = gengoLoop
                                Exit For
                            End If
                        Next

                    End If
                Next

            End If

        Next

        dataview = New DataView(comboData)
        'Listを昇順にソートする
        dataview.Sort = COLUM_SORT_NO


        Return dataview

    End Function
    ''' <summary>
    ''' The two locals swap min and max and the loop swaps them back, so it still runs from min to
    ''' max: "4" and "5" give rows 4 and 5 after the blank row, and a min above max leaves only the
    ''' blank row. SortNo equals the era number.
    ''' </summary>
    Private Function getGengoComboDataBrank(ByVal min As String, ByVal max As String) As DataView
        Dim comboData As DataTable = getComboDataTable()
        Dim dataview As DataView = New DataView()
        Dim comboDataRow As DataRow
        Dim min_gengo As String = max
        Dim max_gengo As String = min
        'blankを設定する
        comboData.Rows.Add(getComboRowData(comboData, BRANK, BRANK, -1))

        For i As Integer = Integer.Parse(max_gengo) To Integer.Parse(min_gengo)
            comboDataRow = comboData.NewRow
            comboDataRow = getComboRowData(comboData, i.ToString, GetJGengo(i), i)
            comboData.Rows.Add(comboDataRow)
        Next
        dataview = New DataView(comboData)
        'Listを昇順にソートする
        dataview.Sort = COLUM_SORT_NO

        Return dataview
    End Function


    ''' <summary>
    ''' システム年から表示内容を決定
    ''' </summary>
    ''' <param name="kijyunGengo"></param>
    ''' <returns>コンボボックス表示用データテーブル</returns>
    ''' <remarks></remarks>
    Private Function getKijyunNenComboData(Optional ByVal kijyunGengo As Integer = 0) As DataView

        ' Uses the same year window as getGengoComboData but lists era years of a single era: for
        ' each year in which kijyunGengo is in effect between 1 January and 24 December, one row
        ' is added for the era year at the earlier of 24 December and the era's end date. The
        ' value is that year formatted with MONTH_END_BEFORE ("00") as a numeric format and the
        ' text is left-padded with a space, so era year 5 gives value "05" and text " 5".
        Dim dispDateMin As Date
        Dim dispDateMax As Date
        Dim maxYear As Integer
        Dim minYear As Integer
        Dim calture As JapaneseCalendar
        Dim comboData As DataTable
        Dim dataview As DataView
        Dim comboDataRow As DataRow
        Dim sortNo As Integer
        Dim wrkDate As Date
        Dim iCounter As Integer
        Dim jCounter As Integer
        Dim gengoLoop As Integer
        Dim workEndDate As Date

        minYear = -1 * CommInfo.RetroactivityYear
        maxYear = 1

        comboData = getComboDataTable()
        dataview = New DataView
        calture = getFormatInfo().Calendar
        comboDataRow = comboData.NewRow
        'システム年の1月1日を取得
        wrkDate = DateSerial(Integer.Parse(GetSysYear), 1, 1)

        sortNo = 0
        For iCounter = minYear To maxYear

            If wrkDate.AddYears(iCounter).Year > 2009 Then
                dispDateMax = wrkDate.AddYears(iCounter)
                dispDateMin = DateSerial(dispDateMax.Year, 12, Integer.Parse(KIJYUN_DAY_IRYOKIKAN)).AddDays(-1)

                For gengoLoop = calture.GetEra(dispDateMax) To calture.GetEra(dispDateMin)
                    If kijyunGengo = gengoLoop Then
                        sortNo = sortNo + 1
                        For jCounter = 0 To regJpnEras.Count - 1
                            If gengoLoop = regJpnEras.Item(jCounter).codeVlue Then
                                ' Clamping to the era's end date makes an ended era's final,
                                ' partial year show that era's last year rather than a year
                                ' computed for a date past its end.
                                workEndDate = IIf(dispDateMin > regJpnEras.Item(jCounter).endDate, regJpnEras.Item(jCounter).endDate, dispDateMin)
                                comboDataRow = getComboRowData(comboData, calture.GetYear(workEndDate).ToString(MONTH_END_BEFORE), calture.GetYear(workEndDate).ToString.PadLeft(2), sortNo)
                                comboData.Rows.Add(comboDataRow)
                                Exit For
                            End If
                        Next
                    End If
                Next

            End If

        Next
        dataview = New DataView(comboData)
        'Listを昇順にソートする
        dataview.Sort = COLUM_SORT_NO


        Return dataview

    End Function

    ''' <summary>
    ''' デフォルト月の取得（取得したい月の前月のデフォルト）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getDefaultMonth(ByVal kijyunDay As String) As String
        ' On or before kijyunDay the previous month is returned, after it the current month: with
        ' kijyunDay "25", the 20th of March gives "02" and the 26th gives "03"; January on or
        ' before the cut-off gives "00".
        Dim sysMonth As String = GetSysMonth()
        Dim sysDay As String = GetSysDay()
        Dim rtnMonth As String = ""
        If Integer.Parse(sysDay) <= kijyunDay Then
            rtnMonth = (Integer.Parse(sysMonth) - 1).ToString
        Else
            rtnMonth = sysMonth
        End If

        Return ZERO_SUPRESS(rtnMonth, 2)
    End Function
    Public Function getDefaultYear() As String
        Dim formatInfo As DateTimeFormatInfo = getFormatInfo()
        ' Starts from today's era year and applies getDefaultMonthPlus's overflow: after the 25th
        ' of December the target month is "13" and the year rises by one, so era year 5 becomes
        ' "06". The result is padded to two digits and stays in today's era.
        Dim sysYear As String = formatInfo.Calendar.GetYear(Date.Now)
        Dim tgtMonth As String
        tgtMonth = getDefaultMonthPlus()
        If tgtMonth.Equals(MONTH_END_BEFORE) Then
            sysYear = (Integer.Parse(sysYear) - 1).ToString
        ElseIf tgtMonth.Equals(MONTH_START_BEFORE) Then
            sysYear = (Integer.Parse(sysYear) + 1).ToString
        End If

        Return ZERO_SUPRESS(sysYear, 2)
    End Function
    ''' <summary>
    ''' デフォルト元号の取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getDefaultYear2() As String
        Dim Era As String
        Dim Year As String
        Dim formatInfo As DateTimeFormatInfo = getFormatInfo()
        ' Returns "5" only when the calendar reports era "4" and era year "31" and the target
        ' month from getDefaultMonthPlus is "05"; every other case returns "0", which
        ' setComboBoxGengoData reads as "select minGengo".
        Dim rtnYear As String = "0"
        Era = formatInfo.Calendar.GetEra(Date.Now)
        Year = formatInfo.Calendar.GetYear(Date.Now)
        Dim tgtMonth As String
        tgtMonth = getDefaultMonthPlus()
        If Era.Equals("4") And Year.Equals("31") And tgtMonth.Equals("05") Then
            rtnYear = "5"
        End If
        Return rtnYear
    End Function
    ''' <summary>
    ''' デフォルト月の取得（取得したい月のデフォルト）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getDefaultMonthPlus(ByVal kijyunDay As String) As String
        ' On or before kijyunDay the current month, after it the next month: with "25", the 26th
        ' of March gives "04" and the 26th of December gives "13", which callers wrap or treat as
        ' next year.
        Dim sysMonth As String = GetSysMonth()
        Dim sysDay As String = GetSysDay()
        Dim rtnMonth As String = ""
        If Integer.Parse(sysDay) <= kijyunDay Then
            rtnMonth = sysMonth
        Else
            rtnMonth = (Integer.Parse(sysMonth) + 1).ToString
        End If

        Return ZERO_SUPRESS(rtnMonth, 2)
    End Function

    Private Function getDefaultMonthPlus() As String
        Dim rtnMonth As String = ""

        ' Fixes the cut-off day at KIJYUN_DAY_IRYOKIKAN ("25") for every caller of this overload.
        rtnMonth = getDefaultMonthPlus(KIJYUN_DAY_IRYOKIKAN)

        Return ZERO_SUPRESS(rtnMonth, 2)
    End Function

    Private Function getAdjustmentMonth(Optional ByVal defultMonth As String = "") As String
        ' Wraps the out-of-range months that ±1 arithmetic produces: "00" becomes "12" and "13"
        ' becomes "01"; an empty argument means today's target month. No year is adjusted here, so
        ' callers that need one handle it themselves.
        If isEmpty(defultMonth) Then
            defultMonth = getDefaultMonthPlus()
        End If
        If defultMonth.Equals(MONTH_END_BEFORE) Then
            defultMonth = MONTH_END_AFTER
        ElseIf defultMonth.Equals(MONTH_START_BEFORE) Then
            defultMonth = MONTH_START_AFTER
        End If
        Return ZERO_SUPRESS(defultMonth, 2)
    End Function

    ''' <summary>
    ''' Returns the executing assembly's folder with a trailing backslash, cut at the last backslash
    ''' of its location.
    ''' </summary>
    Private Function getPropartiesPath() As String
        '実行中アセンブリのフォルダパスを取得
        Dim fileName As String = Assembly.GetExecutingAssembly.Location

        Return Left(fileName, fileName.LastIndexOf("\")) + "\"

    End Function

    ''' <summary>
    ''' リストからコードキーを指定してlistを返す
    ''' </summary>
    ''' <param name="propartisName"></param>
    ''' <param name="keyValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getPropertiesKeySelectData(ByVal propartisName As String, ByVal keyValue As String) As List(Of codeProparties)

        'プロパティファイルを読み込み、項目コードごとのCollectionを作成する
        Dim allCol As Collection = loadCodeTbl(propartisName)
        ' Re-reads and regroups the whole file on every call, then returns the list stored for
        ' keyValue, or a new empty list when the key is absent. VB Collection keys compare without
        ' regard to case, so "cwba001" would find "CWBA001".
        Dim dataList As List(Of codeProparties) = New List(Of codeProparties)

        If allCol.Contains(keyValue) Then
            dataList = allCol(keyValue)
        End If

        Return dataList

    End Function

    ''' <summary>
    ''' リストからコードキーを指定してlistを返す
    ''' </summary>
    ''' <param name="propartisData"></param>
    ''' <param name="keyValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getPropertiesKeySelectData(ByVal propartisData As List(Of codeProparties), ByVal keyValue As String) As List(Of codeProparties)

        '項目コードごとのCollectionを作成する
        Dim allCol As Collection = getPropartiesCollection(propartisData)
        ' Same lookup over rows already in memory; the grouping in convertCodeTbl needs all rows
        ' of one codeId to be adjacent.
        Dim dataList As List(Of codeProparties) = New List(Of codeProparties)

        If allCol.Contains(keyValue) Then
            dataList = allCol(keyValue)
        End If

        Return dataList

    End Function

    ''' <summary>
    ''' 全コード半角カンマ区切り用Listデータの取得
    ''' </summary>
    ''' <param name="propartisName"></param>
    ''' <remarks></remarks>
    Public Sub setPropertiesDataAll(ByVal propartisName As String)

        ' Replaces the shared PROPERTIES_DATA_ALL outright; getCodeList and getCodeName see the
        ' new rows from their next call.
        Dim propDataList As List(Of codeProparties) = readCodeTbl(propartisName)
        PROPERTIES_DATA_ALL = propDataList

    End Sub

    ''' <summary>
    ''' Reads the file into a new list without touching the shared rows.
    ''' </summary>
    Public Function getPropertiesDataAll(ByVal propartisName As String) As List(Of codeProparties)

        '全コード半角カンマ区切り用Listデータの取得
        Dim propDataList As List(Of codeProparties) = readCodeTbl(propartisName)

        Return propDataList

    End Function
    Private Function getPropertiesSelectData(ByVal propartisData As List(Of codeProparties), ByVal keyValue As String, ByVal displayFlg As String, ByVal sortFlg As String) As List(Of codeProparties)

        ' Filters to one codeId, then projects each row onto the chosen display text and sort
        ' column, dropping rows whose chosen sort value is 0.
        Dim datalist As List(Of codeProparties) = getPropertiesKeySelectData(propartisData, keyValue)

        datalist = getPropertiesDispSelectInfo(datalist, displayFlg, sortFlg)

        Return datalist

    End Function

    Public Function loadCodeTbl(ByVal strFilePath As String) As Collection

        ' Reads and groups a file in one step; file and parse errors reach the caller.
        Dim allCodeList As List(Of codeProparties) = readCodeTbl(strFilePath)
        Return getPropartiesCollection(allCodeList)

    End Function

    Private Function getPropartiesCollection(ByVal cdList As List(Of codeProparties)) As Collection

        Dim colRtn As Collection = New Collection

        colRtn = convertCodeTbl(cdList)

        Return colRtn

    End Function

    ''' <summary>
    ''' Opens CommInfo.CodePropetyDirectory &amp; "\" &amp; strFileName in Shift-JIS and parses it
    ''' line by line. Reading stops at the first empty line as well as at end of file, because
    ''' isEmpty treats both "" and the Nothing that ReadLine returns at the end as empty, so lines
    ''' after a blank line are never read. Rejected lines come back as a default structure with
    ''' codeId Nothing and are skipped. Open and parse errors propagate since there is no Catch;
    ''' only errors from Close are swallowed.
    ''' </summary>
    Private Function readCodeTbl(ByVal strFileName As String) As List(Of codeProparties)

        If isEmpty(strFileName) Then
            ' A missing file name raises a plain Exception with no message.
            Throw New Exception
        End If

        Dim allCodeList As List(Of codeProparties) = New List(Of codeProparties)
        Dim sr As StreamReader = Nothing
        Dim codeProperties As codeProparties

        Try

            'ファイルを開く
            sr = New StreamReader(CommInfo.CodePropetyDirectory & DIRECTORY_SEPARATER & strFileName, ENCODING)

            'csv読み込み
            Dim strRead As String
            strRead = sr.ReadLine()

            'すべてのデータを読み終わるまで繰り返す
            While Not isEmpty(strRead)

                codeProperties = parsePropertiesAllInfo(strRead)

                If Not isEmpty(codeProperties.codeId) Then
                    allCodeList.Add(codeProperties)
                End If

                strRead = sr.ReadLine()

            End While

        Finally

            Try
                '閉じる（必要な場合）
                If Not isEmpty(sr) Then
                    sr.Close()
                End If
            Catch ex As Exception
            End Try

        End Try

        Return allCodeList

    End Function

    ''' <summary>
    ''' Accepts only lines of exactly ten comma-separated fields: id, value, name, two alternative
    ''' texts, four sort numbers and a delete flag. Lines starting with "/", lines with delete flag
    ''' "1" and lines with an empty id are rejected by returning Nothing, which for this structure
    ''' means its default value. Fields are neither trimmed nor unquoted, so a comma inside a field
    ''' changes the count and drops the line. "A,1,Name,x,y,2,,,,0" gives id "A", value "1", sortNo1
    ''' 2 and the other sorts 0.
    ''' </summary>
    Private Function parsePropertiesAllInfo(ByVal strCodeLine As String) As codeProparties

        Dim strCodeFilter As String = SLASH
        Dim strSplitComma As String = KANMA
        Dim commentFlg As String = CODE_SHINP1_KEY
        Const MAX_LENGS As Integer = 10
        Const CODE_ID As Integer = 0
        Const CODE_DATA As Integer = 1
        Const CODE_NAME As Integer = 2
        Const CODE_SINP_1 As Integer = 3
        Const CODE_SINP_2 As Integer = 4
        Const SORT_NO_1 As Integer = 5
        Const SORT_NO_2 As Integer = 6
        Const SORT_NO_3 As Integer = 7
        Const SORT_NO_4 As Integer = 8
        Const DEL_FLG As Integer = 9
        Dim splitComma() As String
        Dim wkCode As codeProparties
        Dim wkSortVal As String

        'nullは対象外
        If isEmpty(strCodeLine) Or strCodeLine.StartsWith(strCodeFilter) Then
            Return Nothing
        End If

        splitComma = strCodeLine.Split(strSplitComma)
        '既定外のレコードは対象外
        If isEmpty(splitComma) Or Not splitComma.Length = MAX_LENGS Then
            Return Nothing
        End If

        If splitComma(DEL_FLG).ToString.Equals(commentFlg) Then
            Return Nothing
        End If

        'キー（項目コード）が無い場合はデータとみなせないので省く
        Dim strCodeId As String = splitComma(CODE_ID)

        If isEmpty(strCodeId) Then
            Return Nothing
        End If

        '項目コードが存在する場合のみプロパティへセット
        wkCode = New codeProparties

        wkCode.codeId = strCodeId
        wkCode.codeVlue = splitComma(CODE_DATA)
        wkCode.codeName = splitComma(CODE_NAME)
        wkCode.codeSinp1 = splitComma(CODE_SINP_1)
        wkCode.codeSinp2 = splitComma(CODE_SINP_2)
        wkSortVal = splitComma(SORT_NO_1)

        ' An empty sort field stays 0, which later hides the row for that sort key; a non-numeric
        ' field makes CInt throw and the whole file read fails.
        If Not isEmpty(wkSortVal) Then wkCode.sortNo1 = CInt(wkSortVal)

        wkSortVal = splitComma(SORT_NO_2)

        If Not isEmpty(wkSortVal) Then wkCode.sortNo2 = CInt(wkSortVal)

        wkSortVal = splitComma(SORT_NO_3)

        If Not isEmpty(wkSortVal) Then wkCode.sortNo3 = CInt(wkSortVal)

        wkSortVal = splitComma(SORT_NO_4)

        If Not isEmpty(wkSortVal) Then wkCode.sortNo4 = CInt(wkSortVal)


        If Not isEmpty(wkCode) Then
            Return wkCode
        End If

        Return Nothing

    End Function


    ''' <summary>
    ''' Each output row keeps codeId and codeVlue, takes the text chosen by valueFlg into codeName
    ''' and the column chosen by sortFlg into sortNo1; other fields keep their defaults. A chosen
    ''' sort value of 0 drops the row. A valueFlg outside 0 to 2 gives an empty text; a sortFlg
    ''' outside 1 to 4 leaves sortVal "", and converting that into sortNo1 throws, which getCodeList
    ''' and getCodeName catch. A Nothing list returns Nothing.
    ''' </summary>
    Private Function getPropertiesDispSelectInfo(ByVal allCodeList As List(Of codeProparties), ByVal valueFlg As String, ByVal sortFlg As String) As List(Of codeProparties)


        Dim cd_ZeroVal As String = "0"


        If isEmpty(allCodeList) Then
            Return Nothing
        End If
        Dim wkDispVal As String
        Dim rtnPropertiesList As List(Of codeProparties) = New List(Of codeProparties)


        ' One structure is reused for every row; being a value type, each Add stores a copy, so
        ' later rows do not alter earlier ones.
        Dim rtnProperties As codeProparties = Nothing
        Dim codeId As String = ""
        Dim wkColeProp As codeProparties
        Dim keyVal As String
        Dim nameVal As String
        Dim sortVal As String

        For i As Integer = 0 To allCodeList.Count - 1

            wkColeProp = allCodeList.Item(i)
            keyVal = wkColeProp.codeId
            nameVal = wkColeProp.codeVlue
            wkDispVal = ""
            Select Case valueFlg
                Case CODE_NAME_KEY : wkDispVal = wkColeProp.codeName
                Case CODE_SHINP1_KEY : wkDispVal = wkColeProp.codeSinp1
                Case CODE_SHINP2_KEY : wkDispVal = wkColeProp.codeSinp2
            End Select

            sortVal = ""
            Select Case sortFlg

                Case SORT_NO1_KEY
                    sortVal = wkColeProp.sortNo1
                Case SORT_NO2_KEY
                    sortVal = wkColeProp.sortNo2
                Case SORT_NO3_KEY
                    sortVal = wkColeProp.sortNo3
                Case SORT_NO4_KEY
                    sortVal = wkColeProp.sortNo4

            End Select

            If Not sortVal.Equals(cd_ZeroVal) Then
                rtnProperties.codeId = keyVal
                rtnProperties.codeVlue = nameVal
                rtnProperties.codeName = wkDispVal
                rtnProperties.sortNo1 = sortVal
                rtnPropertiesList.Add(rtnProperties)
            End If

        Next

        Return rtnPropertiesList

    End Function

    ''' <summary>
    ''' Groups adjacent rows with the same codeId into one List stored in the Collection under that
    ''' id: ids A, A, B give A with two rows and B with one. If an id reappears after a different
    ''' id, Collection.Add throws for the duplicate key. A Nothing list returns Nothing, and callers
    ''' then fail on Contains.
    ''' </summary>
    Private Function convertCodeTbl(ByVal allCodeList As List(Of codeProparties)) As Collection

        If isEmpty(allCodeList) Then
            Return Nothing
        End If

        Dim wkColl As Collection = New Collection
        Dim propertiesList As List(Of codeProparties) = New List(Of codeProparties)
        Dim codeId As String
        Dim oldCodeId As String = BRANK

        For i As Integer = 0 To allCodeList.Count - 1

            Dim codeProperties As codeProparties = allCodeList(i)
            codeId = codeProperties.codeId

            ' A run closes when the id changes; the Count = 0 test stops the first row from
            ' closing an empty run under the initial blank id.
            If Not (oldCodeId.Equals(codeId) Or propertiesList.Count = 0) Then
                wkColl.Add(propertiesList, oldCodeId)
                propertiesList = New List(Of codeProparties)
            End If
            propertiesList.Add(codeProperties)
            oldCodeId = codeId

        Next

        ' The final run is only stored here, after the loop, because no later id change closes it.
        wkColl.Add(propertiesList, oldCodeId)

        Return wkColl

    End Function
    ''' <summary>
    ''' コードマスタより値リストの取得
    ''' </summary>
    ''' <param name="keyValue"></param>
    ''' <param name="displayFlg"></param>
    ''' <param name="sortFlg"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getCodeList(ByVal keyValue As String, ByVal displayFlg As String, ByVal sortFlg As String) As List(Of codeProparties)

        ' Reads the shared PROPERTIES_DATA_ALL, so it reflects whatever module initialization or
        ' setPropertiesDataAll loaded last; any exception yields an empty list instead of reaching
        ' the caller.
        Dim codeList As List(Of codeProparties) = New List(Of codeProparties)

        Try

            codeList = getPropertiesSelectData(PROPERTIES_DATA_ALL, keyValue, displayFlg, sortFlg)

            Return codeList

        Catch ex As Exception

        End Try

        codeList = New List(Of codeProparties)

        Return codeList

    End Function

    ''' <summary>
    ''' コードマスタより値リストの取得（Ver2）
    ''' </summary>
    ''' <param name="keyValue"></param>
    ''' <param name="displayFlg"></param>
    ''' <param name="sortFlg"></param>
    ''' <returns></returns>
    ''' <remarks>和暦DB用</remarks>
    Public Function getCodeList2(ByVal keyValue As String, ByVal displayFlg As String, ByVal sortFlg As String) As List(Of codeProparties)

        Dim codeList As List(Of codeProparties)
        ' Builds code rows from regJpnEras under id "CWBA001", so keyValue must be that id to get
        ' anything, and sort keys 1 to 3 select the computed retroactivity, maximum-age and
        ' deadline flags rather than numbers from the file; key 4 always reads 0 and so gives an
        ' empty list.
        Dim regjpnera2codeWA As List(Of codeProparties) = New List(Of codeProparties)
        Dim codeprop As codeProparties
        Try
            '和暦DBをワークリストへセット
            For Each jpnEra As regJpnEra In regJpnEras
                codeprop.codeId = "CWBA001"             '　codeId
                codeprop.codeVlue = jpnEra.codeVlue     '　codeValue
                codeprop.codeName = jpnEra.codeName     '　codeName
                codeprop.codeSinp1 = jpnEra.codeSinp1        '　codeSinp1
                codeprop.codeSinp2 = jpnEra.codeSinp2        '　codeSinp2
                codeprop.yoto = ""                           '　yoto
                codeprop.sortNo1 = jpnEra.sortNo1            '　sortNo1
                codeprop.sortNo2 = jpnEra.sortNo2            '　sortNo2
                codeprop.sortNo3 = jpnEra.sortNo3            '　sortNo3
                codeprop.sortNo4 = jpnEra.sortNo4            '　sortNo4
                codeprop.delFlg = "0"                        '　delFlg
                regjpnera2codeWA.Add(codeprop)
            Next
            codeList = getPropertiesSelectData(regjpnera2codeWA, keyValue, displayFlg, sortFlg)
            Return codeList

        Catch ex As Exception

        End Try

        codeList = New List(Of codeProparties)

        Return codeList

    End Function

    ''' <summary>
    ''' リストから特定のコードリストを削除する
    ''' </summary>
    ''' <param name="codeList">対象コードリスト</param>
    ''' <param name="delCode">コードリストから削除</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function delCodeList(ByVal codeList As List(Of codeProparties), ByVal delCode As String) As List(Of codeProparties)


        ' The argument list itself is modified and returned, not a copy; only the first row whose
        ' codeVlue equals delCode is removed. An empty delCode returns the list unchanged; an
        ' exception, such as a Nothing list or a Nothing codeVlue met before a match, returns a
        ' new empty list instead.
        Dim rtnCodeList As List(Of codeProparties) = New List(Of codeProparties)

        Try

            rtnCodeList = codeList
            If Not isEmpty(delCode) Then

                For i As Integer = 0 To rtnCodeList.Count - 1

                    If rtnCodeList.Item(i).codeVlue.Equals(delCode) Then
                        rtnCodeList.Remove(rtnCodeList.Item(i))
                        Exit For
                    End If

                Next

            End If
            Return rtnCodeList
        Catch ex As Exception
            Dim errList As List(Of codeProparties) = New List(Of codeProparties)
            Return errList
        End Try

    End Function
    ''' <summary>
    ''' コードIDとコード値からコード名称を返す
    ''' </summary>
    ''' <param name="codeId">コードID</param>
    ''' <param name="codeValue">値　キー</param>
    ''' <returns>codeName 成功で名称　失敗で空文字を返す</returns>
    ''' <remarks></remarks>
    Public Function getCodeName(ByVal codeId As Object, ByVal codeValue As String) As String

        ' Defaults to codeName as the text and sortNo1 as the sort column, so a code whose sortNo1
        ' is 0 is not found.
        Return getCodeName(codeId, codeValue, CODE_NAME_KEY, SORT_NO1_KEY)

    End Function

    Public Function getCodeName(ByVal codeId As Object, ByVal codeValue As String, ByVal nameKey As String, ByVal sortKey As String) As String

        ' Filters the shared rows by codeId using the given keys and returns the projected text of
        ' the first row whose value equals codeValue; no match, a row hidden by a 0 sort value, or
        ' any exception all give "".
        Dim codeList As List(Of codeProparties) = New List(Of codeProparties)
        Dim codeProperties As codeProparties
        Dim strValue As String

        Try

            codeList = getPropertiesSelectData(PROPERTIES_DATA_ALL, codeId, nameKey, sortKey)

            For i As Integer = 0 To codeList.Count - 1

                codeProperties = codeList.Item(i)
                strValue = codeProperties.codeVlue
                If codeValue.Equals(strValue) Then
                    Return codeProperties.codeName
                End If

            Next

        Catch ex As Exception

        End Try

        Return ""

    End Function

    'Shift_JISに変換し、1バイトの文字（半角）が含まれる場合はFalse、すべて2バイト文字（全角）の場合はTrueを返す
    Public Function chkEiSu(ByVal Data As String) As Boolean

        ' Counts each character's Shift-JIS bytes separately and returns False at the first
        ' one-byte character; an empty string returns True.
        For Each c As Char In Data.ToCharArray
            If ENCODING.GetByteCount(c) = NARROW_BYTE_COUNT Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' テキストファイルから読み込んで、行ごとの文字列リストを返す
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function filereadLine(ByVal filePath As String) As List(Of String)
        '読み込んだ行のリスト
        Dim fileReadLines As List(Of String) = New List(Of String)

        ' Unlike readCodeTbl, reads to the end of the stream and keeps empty lines; Using disposes
        ' the reader even when reading fails.
        Using sr As StreamReader = New StreamReader(filePath, ENCODING)

            While Not sr.EndOfStream

                fileReadLines.Add(sr.ReadLine())

            End While

        End Using

        Return (fileReadLines)

    End Function

    ''' <summary>
    ''' Appends to the caller's list depth-first: this folder's files first, then each qualifying
    ''' subfolder, applying the same filter at every level. A file is kept when the regex finds
    ''' exactly one match in its full path, so a pattern that matches twice, or matches a folder
    ''' name as well as the file name, excludes it.
    ''' </summary>
    Public Sub SearchFiles(ByVal dir As String, ByRef files As ArrayList, ByVal FileNamefilter As String)


        'フォルダ内のファイル一覧を取得

        For Each fileName As String In System.IO.Directory.GetFiles(dir)

            '読込み可能ファイルチェック
            If Not IsReadFileAttributesCheck(System.IO.File.GetAttributes(fileName)) Then
                Continue For
            End If

            'フォルダやファイルを処理する

            If Regex.Matches(fileName, FileNamefilter).Count = 1 OrElse FileNamefilter = "" Then
                ' The empty-filter test is needed because an empty pattern matches at every
                ' position of the path and so never gives exactly one match.
                files.Add(fileName)
            End If

        Next


        'サブフォルダ内も検索する

        Dim subDir As String
        For Each subDir In System.IO.Directory.GetDirectories(dir)
            '読込み対象フォルダであるかチェック
            If IsReadDirectoryAttributesCheck(System.IO.File.GetAttributes(subDir)) Then
                '再帰するときは、検索パターンを指定せず、すべて取得する
                SearchFiles(subDir, files, FileNamefilter)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Compares the whole attribute value for equality, so only files whose attributes are exactly
    ''' Hidden, System or Hidden|System are rejected; a hidden file that also carries Archive
    ''' passes.
    ''' </summary>
    Private Function IsReadFileAttributesCheck(ByVal attributes As System.IO.FileAttributes) As Boolean

        '隠しシステムファイルかどうかを調べる
        If (attributes = (System.IO.FileAttributes.Hidden Or System.IO.FileAttributes.System)) Then
            Return False
        End If
        '隠しファイルかどうかを調べる
        If (attributes = System.IO.FileAttributes.Hidden) Then
            Return False
        End If
        'システムファイルかどうかを調べる
        If (attributes = System.IO.FileAttributes.System) Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Only the exact attribute combinations listed here allow recursion; any further bit, such as
    ''' Hidden together with Directory, keeps the folder out of the search.
    ''' </summary>
    Private Function IsReadDirectoryAttributesCheck(ByVal attributes As System.IO.FileAttributes) As Boolean

        'フォルダかどうかを調べる
        Select Case attributes
            Case System.IO.FileAttributes.Directory
                Return True
            Case CType(24, System.IO.FileAttributes)
                Return True
            Case System.IO.FileAttributes.ReadOnly Or System.IO.FileAttributes.Directory
                Return True
            Case System.IO.FileAttributes.Directory Or System.IO.FileAttributes.Archive
                Return True
        End Select

        Return False

    End Function

    Public Function CheckFileExist(ByVal FileName As String) As Boolean

        ' Existence checks and folder calls take the platform's separator; opening a file keeps
        ' the "\" paths as they are (MONO_IOMAP maps those).
        FileName = FileName.Replace("\", Path.DirectorySeparatorChar)
        ' File.Exists gives False for a folder path as well as for a missing file; a Nothing name
        ' throws in Replace before the check.
        If System.IO.File.Exists(FileName) Then
            '存在する時の処理
            Return True
        Else
            '存在しない時の処理
            Return False
        End If

    End Function

    Public Function FileCopy(ByVal fromFileName As String, ByVal toFileName As String, ByVal overwrite As Boolean) As Boolean

        Try
            ' Returns False when the source is missing or File.Copy throws, for example when the
            ' target exists and overwrite is False.
            If Not CheckFileExist(fromFileName) Then Return False

            System.IO.File.Copy(fromFileName, toFileName, overwrite)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function FileMove(ByVal fromFileName As String, ByVal toFileName As String) As Boolean

        Try
            ' File.Move throws when the destination already exists, which is reported as False.
            If Not CheckFileExist(fromFileName) Then Return False

            System.IO.File.Move(fromFileName, toFileName)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function FileDelete(ByVal FilePath As String) As Boolean

        Try

            ' A missing file already counts as deleted, so the call returns True and repeated
            ' deletes succeed.
            If Not CheckFileExist(FilePath) Then Return True

            System.IO.File.Delete(FilePath)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    Public Function OpenFixedFile(ByVal FileName As String, ByVal FieldWidth As List(Of Integer())) As FileReader

        Dim FR As System.IO.TextReader
        Dim FileReader As FileReader

        ' The StreamReader is handed to the FileReader and stays open until CloseFile; Separator
        ' is set empty and the per-field widths are assigned. A missing file throws here, outside
        ' any Try.
        FR = New StreamReader(FileName, ENCODING)
        FileReader = New FileReader(FR)
        FileReader.Separator = BRANK
        FileReader.FieldWidth = FieldWidth

        Return (FileReader)
    End Function

    Public Function OpenCSVFile(ByVal FileName As String) As FileReader

        Dim FR As System.IO.TextReader
        Dim FileReader As FileReader

        ' Same as OpenFixedFile but leaves Separator and FieldWidth at the FileReader's own
        ' settings.
        FR = New StreamReader(FileName, ENCODING)
        FileReader = New FileReader(FR)

        Return (FileReader)
    End Function

    Public Function CloseFile(ByVal Reader As FileReader) As Boolean

        ' Returns True whenever close returns; an exception from close reaches the caller.
        Reader.close()

        Return True

    End Function

    ''' <summary>
    ''' 指定したファイルに文字列を付加する処理
    ''' </summary>
    ''' <param name="writeFileName"></param>
    ''' <param name="strWrite"></param>
    ''' <param name="append"></param>
    ''' <param name="encoding"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function WriteAdd(ByVal writeFileName As String, ByVal strWrite As String, ByVal append As Boolean, ByVal encoding As Encoding, Optional ByVal templateFileName As String = "") As Boolean

        Dim lineData As String = ""

        Try
            ' Existence is checked before the StreamWriter is created, because the writer itself
            ' creates the file; the template's first line is written as a header only when the
            ' file is new or being overwritten. With append True on an existing file only strWrite
            ' is added, and an empty strWrite writes only the header, if any. Any error returns
            ' False.
            Dim fileExists As Boolean = CheckFileExist(writeFileName)
            Using sw As StreamWriter = New StreamWriter(writeFileName, append, encoding)
                If templateFileName <> "" And (fileExists = False Or append = False) Then
                    Using sr As StreamReader = New StreamReader(templateFileName, encoding)

                        ' Only the template's first line is copied, read with the same encoding as
                        ' the output.
                        lineData = sr.ReadLine
                        sw.WriteLine(lineData)

                    End Using
                End If

                If strWrite <> "" Then
                    sw.WriteLine(strWrite)
                End If

            End Using


            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function CheckDirectoryExist(ByVal DirectoryPath As String) As Boolean

        DirectoryPath = DirectoryPath.Replace("\", Path.DirectorySeparatorChar)
        If System.IO.Directory.Exists(DirectoryPath) Then

            'ディレクトリが存在する時は、正常終了とする
            Return True
        Else
            'ディレクトリが存在しない時は、異常終了とする
            Return False
        End If

    End Function

    ''' <summary>
    ''' 指定したディレクトリを作成する
    ''' </summary>
    ''' <param name="DirectoryPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function makeDirectory(ByVal DirectoryPath As String) As Boolean

        DirectoryPath = DirectoryPath.Replace("\", Path.DirectorySeparatorChar)
        Try
            If System.IO.Directory.Exists(DirectoryPath) Then

                'ディレクトリが存在する時は、正常終了とする
                Return True
            End If

            ' CreateDirectory also creates any missing parent folders.
            System.IO.Directory.CreateDirectory(DirectoryPath)
            '処理が成功した時の処理
            Return True
        Catch ex As Exception
            '例外が発生した時の処理
            Return False
        End Try

    End Function


    ''' <summary>
    ''' CSVデータの読込み
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetData(ByVal Reader As FileReader, ByVal Counter As Integer) As String

        ' Valid indexes run from 0 to Reader.Count − 1; anything else, negatives included, returns
        ' "" instead of throwing.
        If Reader.Count - 1 < Counter Or Counter < 0 Then
            Return ""
        End If

        Return Reader.GetString(Counter).ToString

    End Function

#Region "MsgBox"
    ''' <summary>
    ''' MSGID指定時のMsgBox
    ''' </summary>
    ''' <param name="msgId">MSGID</param>
    ''' <returns>MsgBoxResult</returns>
    ''' <remarks>差込が必要な場合は指定</remarks>
    Public Function alertMsg(ByVal msgId As String, Optional ByVal subs As String() = Nothing) As MsgBoxResult
        ' The title is blank and the icon comes from the message id's last character through
        ' getMsgBoxStyleType.
        Return MsgBox(Message.GetMessage(msgId, subs).MsgVal.ToString, getMsgBoxStyleType(msgId), BRANK)
    End Function

    ''' <summary>
    ''' MSGID指定時のOKCancelMsgBox
    ''' </summary>
    ''' <param name="msgId">MSGID</param>
    ''' <returns>MsgBoxResult</returns>
    ''' <remarks>差込が必要な場合は指定</remarks>
    Public Function alertOkCancel(ByVal msgId As String, Optional ByVal subs As String() = Nothing, Optional ByVal defult As MsgBoxStyle = MsgBoxStyle.DefaultButton2) As MsgBoxResult
        ' Combines the id's icon, OK/Cancel buttons and the default-button flag; with the default
        ' DefaultButton2, Cancel is preselected, and callers test the returned MsgBoxResult.
        Dim msgCntrlStyle As MsgBoxStyle = getMsgBoxStyleType(msgId) Or MsgBoxStyle.OkCancel Or defult
        Dim msg As Message.srtMsg = Message.GetMessage(msgId, subs)
        Return MsgBox(msg.MsgVal.ToString, msgCntrlStyle, BRANK)
    End Function
    ''' <summary>
    ''' MSGID指定時のアイコン設定
    ''' </summary>
    ''' <param name="msgId">MSGID</param>
    ''' <returns>MsgBoxStyle</returns>
    ''' <remarks></remarks>
    Public Function getMsgBoxStyleType(ByVal msgId As String) As MsgBoxStyle

        If IsNothing(msgId) Then
            Return MsgBoxStyle.OkOnly
        End If
        ' Right takes the last character: an id ending in "E" gets Critical, "W" Exclamation and
        ' "I" Information; any other ending, an empty id or Nothing gives plain OkOnly.
        Dim msgType As String = Right(msgId, 1)

        Select Case msgType
            Case "I"
                Return MsgBoxStyle.Information
            Case "W"
                Return MsgBoxStyle.Exclamation
            Case "E"
                Return MsgBoxStyle.Critical
            Case Else
                Return MsgBoxStyle.OkOnly
        End Select

    End Function
#End Region

#Region "Versionチェック"

    ''' <summary>
    ''' OSVersionを返します
    ''' </summary>
    ''' <returns>OSVersion</returns>
    Public Function getOSVersion() As String

        'OSVersion
        Dim strOS As String
        ' The OS text comes from Environment.OSVersion; a failure is replaced with a fixed
        ' message, so the result always begins with 【OS】.
        Try
            'OSVerを取得する
            strOS = System.Environment.OSVersion.ToString()

        Catch ex As Exception
            strOS = "情報が取得できませんでした。"
        End Try

        Return "【OS】" & strOS

    End Function

    ''' <summary>
    ''' NETFrameWorkVersionを返します
    ''' </summary>
    ''' <returns>NETFrameWorkVersion</returns>
    Public Function getNetFrameWorkVersion() As String

        'レジストリの親キー
        Dim RegParentKey As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP"
        'レジストリのルートキーの名前
        Dim RegKeyName As String = "HKEY_LOCAL_MACHINE"
        '日本語言語パックのキーの名前
        Dim RegKeyJPName As String = "1041"
        'レジストリの値の名前
        Dim RegValueName As String = "Install"

        'レジストリキーを開く
        Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegParentKey, False)
        'バージョンごとのレジストリキー
        Dim regkeyJP As Microsoft.Win32.RegistryKey = Nothing
        '子キーの名前
        Dim subKeyName As String = Nothing
        '子キーの名前（言語）
        Dim chidKeyJPName As String = Nothing
        'レジストリのフルパス
        Dim path As String = Nothing
        '結果
        Dim retKeyJPName As String = String.Empty

        ' Walks the subkeys of the NDP key whose names start with "v" and rewrites the result for
        ' each, so the returned text describes the last such subkey in enumeration order, not
        ' every installed version. Four listed names read Install from the version key itself; the
        ' others read it from their "client" subkey, and a missing value there skips that subkey
        ' through the inner Catch.
        Try

            '子キーの名前をすべて取得する
            For Each subKeyName In regkey.GetSubKeyNames

                If Not subKeyName.StartsWith("v") Then
                    Continue For
                End If

                Select Case subKeyName.ToString
                    Case "v1.1.4322", "v2.0.50727", "v3.0", "v3.5"

                        With My.Computer.Registry

                            path = RegKeyName & "\" & RegParentKey & "\" & subKeyName.ToString
                            ' For the listed names a missing Install value makes ToString throw
                            ' outside any inner Try, so the outer Catch replaces the whole result
                            ' with the failure text.
                            regkeyJP = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegParentKey & "\" & subKeyName.ToString, False)

                            '個別でインストール
                            If .GetValue(path, RegValueName, Nothing).ToString = "1" Then
                                retKeyJPName = subKeyName.ToString & "（インストール済）"
                            Else
                                retKeyJPName = subKeyName.ToString & "（インストールされていない）"
                            End If
                            Exit Select
                        End With

                    Case Else
                        Try
                            '個別でインストール
                            path = RegKeyName & "\" & RegParentKey & "\" & subKeyName.ToString & "\client"
                            regkeyJP = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegParentKey & "\" & subKeyName.ToString & "\client", False)

                            With My.Computer.Registry

                                If .GetValue(path, RegValueName, Nothing).ToString = "1" Then
                                    retKeyJPName = subKeyName.ToString & "（インストール済）"
                                Else
                                    retKeyJPName = subKeyName.ToString & "（インストールされていない）"
                                End If

                            End With
                            Exit Select
                        Catch ex As Exception
                            Continue For
                        End Try

                End Select

                ' After the Select, the subkeys of the key just opened are searched for
                ' RegKeyJPName; if found, its Install value overrides the result text for this
                ' version.
                For Each chidKeyJPName In regkeyJP.GetSubKeyNames

                    If chidKeyJPName = RegKeyJPName Then

                        With My.Computer.Registry

                            '日本語パック
                            path = path & "\" & RegKeyJPName

                            If .GetValue(path, RegValueName, Nothing).ToString = "1" Then
                                retKeyJPName = subKeyName.ToString & "（日本語化パックインストール済）"
                            Else
                                retKeyJPName = subKeyName.ToString & "（日本語化パックインストールされていない）"
                            End If

                            Exit For
                        End With
                    End If
                Next
                ' Each version key is closed before the next one is read; the NDP key is closed in
                ' Finally, which checks for Nothing because a missing NDP key makes the loop throw
                ' and end in the Catch.
                regkeyJP.Close()

            Next

        Catch ex As Exception
            retKeyJPName = "情報が取得できませんでした。"
        Finally
            If regkey IsNot Nothing Then regkey.Close()
        End Try

        Return "【.Net Framework】" & retKeyJPName

    End Function

#End Region

End Module
