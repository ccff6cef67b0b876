' Validates the fields of a claim record. Each field has a flat check list of check-name tokens,
' some followed by their arguments, and the formatCheck dispatcher reads that list in order. For
' each token it calls one of the predicates below, and on failure it adds an error object built by
' CommErr. Checking stops at the first failure, except that a failed code check lets the loop go
' on. The record-level formatCheck runs every field in a fixed order and threads one error list
' through all the calls. Most predicates treat an empty value as passing, so only the required
' checks placed first in a list enforce presence.
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' As a Module, every member here is shared, so commErrObj and the character tables are single
''' instances used by all callers.
''' </summary>
Public Module FormatCheckMod

    ''' <summary>
    ''' Shared error builder: setErrorObject turns a message id, the checked object and the message
    ''' arguments into one entry for the error list, and every failure path in this module goes
    ''' through it.
    ''' </summary>
    Private commErrObj As New CommErr

    ''' <summary>
    ''' Whitelist for the one-character isHankakuKana; membership is tested with IndexOf per UTF-16
    ''' character, so the order of the characters in this string does not matter.
    ''' </summary>
    Private Const HANKAKU_KANA_LIST As String = "ｱｲｳｴｵｧｨｩｪｫｶｷｸｹｺｻｼｽｾｿﾀﾁﾂｯﾃﾄﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖｬｭｮﾗﾘﾙﾚﾛﾜｦﾝﾟﾞｰ･､｡｢｣"
    ''' <summary>
    ''' Whitelist for the one-character isZenkakuKana; it includes the full-width space, so a name
    ''' with a wide space between its parts still passes the kana check.
    ''' </summary>
    Private Const ZENKAKU_KANA_LIST As String = "アイウヴエオァィゥェォカキクケコヵヶガギグゲゴサシスセソザジズゼゾタチツテトダヂヅデドナニヌネノハヒフヘホバビブベボパピプペポマミムメモヤユヨャュョラリルレロ　ワヮヰヱヲッンー　。．・ヽヾゝゞ〃々゛゜ー―‐－°″"
    ''' <summary>
    ''' These two characters are accepted by isZenkakuKana in addition to the list above; they are
    ''' compared as one-character strings, not looked up with IndexOf.
    ''' </summary>
    Private DOUBLE_QUOTE_LEFT As String = CStr(Chr(-32408))
    Private DOUBLE_QUOTE_RIGHT As String = CStr(Chr(-32409))
    ''' <summary>
    ''' Whitelist for isZenkakuKanaEx: wide digits, wide capitals, kana and a few wide punctuation
    ''' marks, each tested as a single character.
    ''' </summary>
    Private Const ZENKAKU_KANAEX_LIST As String = "０１２３４５６７８９ＡＢＣＤＥＦＧＨＩＪＫＬＭＮＯＰＱＲＳＴＵＶＷＸＹＺアイウエオカキクケコサシスセソタチツテトナニヌネノハヒフヘホマミムメモヤユヨラリルレロワヲン（）－．／，　ガギグゲゴザジズゼゾダヂヅデドバビブベボパピプペポヴ"
    ''' <summary>
    ''' Anchored at both ends, so the whole value must be whitespace, wide digits or wide letters;
    ''' used by isZenkakuAlphaNum.
    ''' </summary>
    Private Const ZENKAKU_NUM_AND_ALPH As String = "^[\s０-９Ａ-Ｚａ-ｚ]+$"
    Private Const ZENKAKU_NUM_AND_ALPH_EX As String = "^[\s０-９Ａ-Ｚａ-ｚ！／＝＋：＃，＠＄％＿．\\－]+$"
    Private Const NUM_AND_ALPH As String = "^[\s0-9A-Za-z]+$"
    ''' <summary>
    ''' Used by isAlphaNum: ASCII letters, digits, whitespace and the listed symbols; the escaped
    ''' hyphen is a literal inside the class, not a range.
    ''' </summary>
    Private Const NUM_AND_ALPH_EX As String = "^[\s0-9A-Za-z!/=+:#,@$%_.\-]+$"
    ''' <summary>
    ''' Unsigned digits with an optional fraction that needs at least one digit after the point: 12
    ''' and 12.50 match, while 12., -3 and 1,000 do not.
    ''' </summary>
    Private Const NUM As String = "^[0-9]+[0-9]*(\.([0-9]*[0-9]+|[0]+))?$"
    ''' <summary>
    ''' Either three digits, a hyphen and four digits, or exactly three digits; each alternative
    ''' carries its own anchors because the alternation binds looser than ^ and $.
    ''' </summary>
    Private Const ZIPCODE_PATERN As String = "^\d{3}-\d{4}$|^\d{3}$"
    ''' <summary>
    ''' Optional leading minus followed by digits only, so -500 matches while 1,000 and 1.5 do not.
    ''' </summary>
    Private Const CURRENCY_PATERN As String = "^[-]?[0-9]*$"
    ''' <summary>
    ''' Digits, hyphens and parentheses only, at least one character long.
    ''' </summary>
    Private Const TELCODE_PATERN As String = "^[\-\(\)0-9]+$"
    ''' <summary>
    ''' Fills in the missing month and day when isDateYYYYMMDD receives only a year or a year and
    ''' month.
    ''' </summary>
    Private Const DEFAULT_DATE As String = "01"
    ''' <summary>
    ''' The half-width comma that isHanKakuKanma rejects.
    ''' </summary>
    Private Const KANMA As String = ","
    ''' <summary>
    ''' Byte counts under Encoding.Default that decide narrow (one byte) and wide (two bytes) for
    ''' the one-character isHankaku and isZenkaku.
    ''' </summary>
    Private Const NARROW_BYTE_COUNT As Short = 1
    Private Const WIDE_BYTE_COUNT As Short = 2
    ''' <summary>
    ''' VB strings have no backslash escapes, so these constants hold a backslash and a letter, and
    ''' only the regex engine in isBreak turns them into carriage return and line feed.
    ''' </summary>
    Private Const KAIGYO_CR As String = "\r"
    Private Const KAIGYO_LF As String = "\n"
    Private Const KAIGYO_CRLF As String = "\r\n"
    Private Const MEIJI_START As String = "1010908"
    Private Const MEIJI_END As String = "1450729"
    Private Const TAISHO_START As String = "2010730"
    Private Const TAISHO_END As String = "2151224"
    Private Const SHOWA_START As String = "3011225"
    Private Const SHOWA_END As String = "3640107"
    Private Const HEISEI_START As String = "4010108"

    ''' <summary>
    ''' Tokens the dispatcher matches with Select Case string equality; each value must stay
    ''' distinct, or two checks would collapse into the first matching Case.
    ''' </summary>
    Public Const HISSU_CHECK As String = "isHissu"
    Public Const HISSU_CHECK_0_NG As String = "isHissuZeroNG"
    ''' <summary>
    ''' Length-type tokens (fixed, min, max and byte) must be followed in a check list by one extra
    ''' item, the length as text, which the dispatcher converts with CInt.
    ''' </summary>
    Public Const FIXED_LENGTH_CHECK As String = "checkFixedLength"
    Public Const MIN_LENGTH_CHECK As String = "checkMinLength"
    Public Const MAX_LENGTH_CHECK As String = "checkMaxLength"
    Public Const MIN_LENGTH_BYTE_CHECK As String = "checkMinLengthByte"
    Public Const ZENKAKU_CHECK As String = "isZenkaku"
    Public Const ZENKAKU_KANA_CHECK As String = "isZenkakuKana"
    Public Const HANKAKU_CHECK As String = "isHankaku"
    Public Const HANKAKU_KANA_CHECK As String = "isHankakuKana"
    Public Const ZENKAKU_ALPHA_NUM_CHECK As String = "isZenkakuAlphaNum"
    Public Const ALPHA_NUM_CHECK As String = "isAlphaNum"
    Public Const ALL_ZENKAKU_ALL_HANKAKU_CHECK As String = "AllZenkakuAllHankaku"
    Public Const GAIJI_CHECK As String = "isGaiji"
    Public Const NUMBER_CHECK As String = "isNumber"
    Public Const HANKAKU_KANMA_CHECK As String = "isHanKakuKanma"
    ''' <summary>
    ''' Must be followed by two items, the lower and the upper bound as text, both inclusive.
    ''' </summary>
    Public Const VALUE_BETWEEN_CHECK As String = "isValueBetween"
    ''' <summary>
    ''' Must be followed by a List(Of String) of allowed codes; that nested list is why the lists
    ''' using it are typed List(Of Object).
    ''' </summary>
    Public Const CODE_CHECK As String = "checkEqual"
    Public Const BREAK_CHECK As String = "isBreak"
    ''' <summary>
    ''' SEIREKI_CHECK needs the required digit count as the next item; WAREKI_CHECK takes no
    ''' argument and reads the era from the checked object's CheckEra.
    ''' </summary>
    Public Const SEIREKI_CHECK As String = "isSeireki"
    Public Const WAREKI_CHECK As String = "isWareki"


    Public Const MOVE_LENGTH As Integer = 8
    Public Const KETSUGO_VALUE As Integer = &HFF
    ''' <summary>
    ''' getShiftJisCode appends this value as decimal text after a single byte's value; &amp;H85FF
    ''' is 34303, so byte 0 gives 34303, which lies between the &amp;H8540-&amp;H85FC and
    ''' &amp;H8640-&amp;H86FC rows, and bytes 1 to 255 give 134303 or more, above every row.
    ''' </summary>
    Public Const HANKAKU_VALUE As Integer = &H85FF

    ''' <summary>
    ''' Inclusive low/high pairs of combined two-byte codes, one row per range; getGaijiCheck
    ''' rejects a character whose code falls inside any row, and each row must keep exactly two
    ''' columns because the loop bound is derived from Length / 2.
    ''' </summary>
    Private BORDER_VALUE(,) As Integer = _
    {{&H81AD, &H81B7}, _
     {&H81C0, &H81C7}, _
     {&H81CF, &H81D9}, _
     {&H81E9, &H81EF}, _
     {&H81F8, &H81FB}, _
     {&H8240, &H824E}, _
     {&H8259, &H825F}, _
     {&H827A, &H8280}, _
     {&H829B, &H829E}, _
     {&H82F2, &H82FC}, _
     {&H8397, &H839E}, _
     {&H83B7, &H83BE}, _
     {&H83D7, &H83FC}, _
     {&H8461, &H846F}, _
     {&H8492, &H849E}, _
     {&H84BF, &H84FC}, _
     {&H8540, &H85FC}, _
     {&H8640, &H86FC}, _
     {&H8740, &H87FC}, _
     {&H8840, &H889E}, _
     {&H9873, &H989E}, _
     {&HEAA5, &HEAFC}, _
     {&HEB40, &HEBFC}, _
     {&HEC40, &HECFC}, _
     {&HEEED, &HEEFC}, _
     {&HEF40, &HEFFC}, _
     {&HFA40, &HFA5B}}

    ''' <summary>
    ''' フォーマットチェック処理
    ''' </summary>
    ''' <param name="errObjectList">戻り値用</param>
    ''' <param name="seikyuData">チェックデータ</param>
    ''' <returns>チェック結果</returns>
    ''' <remarks></remarks>
    Public Function formatCheck(ByVal errObjectList As List(Of CommErr.err_object), ByVal seikyuData As SeikyuDataCheckConstants.SeikyuDataCheckObject) As List(Of CommErr.err_object)

        'formatCheckの引数に据え、処理を呼び出す
        '■送り側処理追加ここから

        errObjectList = formatCheck(errObjectList, _
                                    TEISYUTUSAKI_CD_CHECK_TYPE_LIST, _
                                    seikyuData(0))
        ' Each call receives the list returned by the previous call, so errors pile up in field
        ' order; a failing field ends only its own checks, never the checks of later fields.
        errObjectList = formatCheck(errObjectList, _
                                    M_HOKEN_CD_CHECK_TYPE_LIST, _
                                    seikyuData(1))
        ' The check-list functions are called afresh here, so lists that contain a code check
        ' query the code table through getCheckTypeList again for every record checked.
        errObjectList = formatCheck(errObjectList, _
                                    BUNBEN_KBN_CHECK_TYPE_LIST, _
                                    seikyuData(3))
        errObjectList = formatCheck(errObjectList, _
                                    KANYUSEIDO_KBN_CHECK_TYPE_LIST, _
                                    seikyuData(6))
        errObjectList = formatCheck(errObjectList, _
                                    HON_KAZOK_KBN_CHECK_TYPE_LIST, _
                                    seikyuData(7))
        errObjectList = formatCheck(errObjectList, _
                                    HIHO_KG_CHECK_TYPE_LIST, _
                                    seikyuData(8))
        errObjectList = formatCheck(errObjectList, _
                                    HIHO_BG_CHECK_TYPE_LIST, _
                                    seikyuData(9))
        errObjectList = formatCheck(errObjectList, _
                                     NINPU_SIMEI_CHECK_TYPE_LIST, _
                                     seikyuData(10))
        ' For the date fields the list supplies SEIREKI's length argument, while the era used by
        ' WAREKI_CHECK comes from this entry's CheckEra.
        errObjectList = formatCheck(errObjectList, _
                                     BIRTH_YMD_CHECK_TYPE_LIST, _
                                     seikyuData(11))
        errObjectList = formatCheck(errObjectList, _
                                    ZAITAI_SHUSU_CHECK_TYPE_LIST, _
                                    seikyuData(12))
        errObjectList = formatCheck(errObjectList, _
                                     SHUSAN_YMD_CHECK_TYPE_LIST, _
                                     seikyuData(13))
        errObjectList = formatCheck(errObjectList, _
                                    SIZAN_UM_CHECK_TYPE_LIST, _
                                    seikyuData(14))
        errObjectList = formatCheck(errObjectList, _
                                    SYUSAN_SU_CHECK_TYPE_LIST, _
                                    seikyuData(15))
        errObjectList = formatCheck(errObjectList, _
                                    NYUIN_NISU_CHECK_TYPE_LIST, _
                                    seikyuData(16))
        errObjectList = formatCheck(errObjectList, _
                                    SANKAIRYO_BUNBENKBN_CHECK_TYPE_LIST, _
                                    seikyuData(17))
        errObjectList = formatCheck(errObjectList, _
                                    NYUIN_RYO_CHECK_TYPE_LIST, _
                                    seikyuData(18))
        errObjectList = formatCheck(errObjectList, _
                                    SITURYO_SAGAKU_CHECK_TYPE_LIST, _
                                    seikyuData(19))
        errObjectList = formatCheck(errObjectList, _
                                    BUNBENKAIJO_RYO_CHECK_TYPE_LIST, _
                                    seikyuData(20))
        errObjectList = formatCheck(errObjectList, _
                                    BUNBEN_RYO_CHECK_TYPE_LIST, _
                                    seikyuData(21))
        errObjectList = formatCheck(errObjectList, _
                                    SINSEIJI_HOIKURYO_CHECK_TYPE_LIST, _
                                    seikyuData(22))
        errObjectList = formatCheck(errObjectList, _
                                    KENSAYAKUZAI_RYO_CHECK_TYPE_LIST, _
                                    seikyuData(23))
        errObjectList = formatCheck(errObjectList, _
                                    SYOCHITEATE_RYO_CHECK_TYPE_LIST, _
                                    seikyuData(24))
        errObjectList = formatCheck(errObjectList, _
                                    SANKAIRYO_HOSYO_CHECK_TYPE_LIST, _
                                    seikyuData(25))
        errObjectList = formatCheck(errObjectList, _
                                    SONOTA_CHECK_TYPE_LIST, _
                                    seikyuData(26))
        errObjectList = formatCheck(errObjectList, _
                                    ICHIBUFUTAN_KIN_CHECK_TYPE_LIST, _
                                    seikyuData(27))
        errObjectList = formatCheck(errObjectList, _
                                    NINPU_GOKEIKIN_CHECK_TYPE_LIST, _
                                    seikyuData(28))
        errObjectList = formatCheck(errObjectList, _
                                    DAIRI_UKETORIGAK_CHECK_TYPE_LIST, _
                                    seikyuData(29))
        errObjectList = formatCheck(errObjectList, _
                                    BIKO_CHECK_TYPE_LIST, _
                                    seikyuData(30))

        ' Holds the caller's original entries followed by the errors from every field checked
        ' above.
        Return errObjectList

    End Function

    ''' <summary>
    '''送信側　提出先コード項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function TEISYUTUSAKI_CD_CHECK_TYPE_LIST() As List(Of String)

        ' Only the required check applies, so any non-empty value passes for this field.
        Dim targetList As New List(Of String)
        'チェック内容を追加しないこと

        '必須チェック
        targetList.Add(HISSU_CHECK)


        Return targetList

    End Function

    ''' <summary>
    '''送信側　社保国保区分項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function M_HOKEN_CD_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '有効チェック（MWMA0002E） 2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        ' Argument for the preceding MIN_LENGTH_CHECK; checkMinLength fails when the value is
        ' longer than this, so 8 acts as an upper bound on characters.
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)


        Return targetList

    End Function

    ''' <summary>
    '''送信側　分娩区分項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function BUNBEN_KBN_CHECK_TYPE_LIST() As List(Of Object)

        Dim targetList As New List(Of Object)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '固定長チェック
        targetList.Add(FIXED_LENGTH_CHECK)
        ' Exactly one character; an empty value has already stopped at the required check by the
        ' time this runs.
        targetList.Add("1")
        '値チェック
        targetList.Add(HANKAKU_CHECK)
        targetList.Add(NUMBER_CHECK)
        targetList.Add(CODE_CHECK)
        ' Allowed codes for the following CODE_CHECK, read when the list is built under code id
        ' CWBA003; a value outside them gets MWMA0016E, which lists every allowed code.
        targetList.Add(getCheckTypeList("CWBA003"))

        Return targetList

    End Function

    ''' <summary>
    '''送信側　加入制度区分項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function KANYUSEIDO_KBN_CHECK_TYPE_LIST() As List(Of Object)

        Dim targetList As New List(Of Object)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '固定長チェック
        targetList.Add(FIXED_LENGTH_CHECK)
        targetList.Add("1")
        '値チェック
        targetList.Add(HANKAKU_CHECK)
        targetList.Add(NUMBER_CHECK)
        targetList.Add(CODE_CHECK)
        ' Same layout as the other one-character code fields, with its allowed codes read under id
        ' CWBA004.
        targetList.Add(getCheckTypeList("CWBA004"))

        Return targetList

    End Function

    ''' <summary>
    '''送信側　本人家族区分項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function HON_KAZOK_KBN_CHECK_TYPE_LIST() As List(Of Object)

        Dim targetList As New List(Of Object)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '固定長チェック
        targetList.Add(FIXED_LENGTH_CHECK)
        targetList.Add("1")
        '値チェック
        targetList.Add(HANKAKU_CHECK)
        targetList.Add(NUMBER_CHECK)
        targetList.Add(CODE_CHECK)
        ' Allowed codes read under id CWBA005; the half-width and number checks before it make
        ' sure only a single digit reaches the code comparison.
        targetList.Add(getCheckTypeList("CWBA005"))

        Return targetList

    End Function

    ''' <summary>
    '''送信側　被保険者証記号項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function HIHO_KG_CHECK_TYPE_LIST() As List(Of String)

        ' This list has no required check, so an empty value passes every check that follows it.
        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E
        targetList.Add(MIN_LENGTH_CHECK)
        ' Up to 19 characters, counted in UTF-16 units and not in bytes.
        targetList.Add("19")
        ' Fails only when narrow and wide characters are mixed; all-narrow and all-wide values
        ' both pass, and so does an empty one.
        targetList.Add(ALL_ZENKAKU_ALL_HANKAKU_CHECK)
        targetList.Add(BREAK_CHECK)         '改行禁止チェック
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック
        ' Each character is looked up through getShiftJisCode and the BORDER_VALUE ranges.
        targetList.Add(GAIJI_CHECK) '外字禁止チェック

        Return targetList

    End Function

    ''' <summary>
    '''送信側　被保険者証番号項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function HIHO_BG_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '有効チェック（MWMA0002E
        targetList.Add(MIN_LENGTH_CHECK)
        ' Same limits as the symbol field above, but here the required check runs first, so an
        ' empty value is reported as missing.
        targetList.Add("19")
        targetList.Add(ALL_ZENKAKU_ALL_HANKAKU_CHECK)
        targetList.Add(BREAK_CHECK)         '改行禁止チェック
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック
        targetList.Add(GAIJI_CHECK) '外字禁止チェック


        Return targetList

    End Function

    ''' <summary>
    '''送信側　入院外来名氏項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function NINPU_SIMEI_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        'チェック内容を追加しないこと 
        '必須チェック
        targetList.Add(HISSU_CHECK)
        '有効チェック（MWMA0002E 
        targetList.Add(MIN_LENGTH_CHECK)
        ' Up to 20 characters; every character must then be in the wide-kana whitelist or be one
        ' of the two extra quote characters.
        targetList.Add("20")
        '全角カナ（MWMA0009E）
        targetList.Add(ZENKAKU_KANA_CHECK)
        ' Line breaks are rejected after the kana check; a value that reaches this point already
        ' passed the kana whitelist.
        targetList.Add(BREAK_CHECK)         '改行禁止チェック
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function

    ''' <summary>
    '''送信側　生年月日項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function BIRTH_YMD_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E）
        targetList.Add(NUMBER_CHECK)
        '日付（西暦）チェック（MWMA0010E） 2011/09/21 追加
        targetList.Add(SEIREKI_CHECK)
        ' Digit count read by the dispatcher at i + 1; i is not advanced, so the loop later visits
        ' this "8" as its own item, which matches no Case and is skipped.
        targetList.Add("8")
        '日付（和暦）チェック（MWMA0011E）追加
        targetList.Add(WAREKI_CHECK)

        Return targetList

    End Function

    ''' <summary>
    '''送信側　在宅出張項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function ZAITAI_SHUSU_CHECK_TYPE_LIST() As List(Of String)

        ' Uses the zero-rejecting required check, so whether a zero counts as given is decided by
        ' Common.isEmptyAndZero.
        Dim targetList As New List(Of String)

        '必須チェック
        targetList.Add(HISSU_CHECK_0_NG)
        '有効チェック追加（MWMA0002E） 2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        ' At most two characters, which matches the two-digit upper bound built below.
        targetList.Add("2")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E）
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック
        ' Example: input 05 passes the length, half-width and number checks, but 5 is below 12, so
        ' the result is MWMA0015E with the range shown as 12～99.
        targetList.Add(VALUE_BETWEEN_CHECK)
        '今も手作りを考慮して「New String()」ではなく処理を追加
        Dim num_From As Integer = 12
        ' StrDup(2, "9") gives "99", so the list ends with VALUE_BETWEEN_CHECK, "12", "99".
        Dim num_To As String = StrDup(2, "9")
        targetList.Add(num_From.ToString)
        ' The bounds are added as strings because the dispatcher passes list items straight to
        ' isValueBetween, which parses them.
        targetList.Add(num_To.ToString)

        Return targetList

    End Function

    ''' <summary>
    '''送信側　手術年月日項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SHUSAN_YMD_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E）
        targetList.Add(NUMBER_CHECK)
        '日付（西暦）チェック（MWMA0010E）
        targetList.Add(SEIREKI_CHECK)
        targetList.Add("8")

        '日付（和暦）チェック（MWMA0011E）
        targetList.Add(WAREKI_CHECK)


        Return targetList

    End Function

    ''' <summary>
    ''' 送信側　施術有無
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SIZAN_UM_CHECK_TYPE_LIST() As List(Of Object)

        Dim targetList As New List(Of Object)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '固定長チェック
        targetList.Add(FIXED_LENGTH_CHECK)
        targetList.Add("1")
        '値チェック
        targetList.Add(HANKAKU_CHECK)
        targetList.Add(NUMBER_CHECK)
        targetList.Add(CODE_CHECK)
        targetList.Add(getCheckTypeList("CWBA006"))

        Return targetList

    End Function


    ''' <summary>
    '''送信側　手術数項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SYUSAN_SU_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '必須チェック
        targetList.Add(HISSU_CHECK_0_NG)
        '固定長チェック（MWMA0003E）
        targetList.Add(FIXED_LENGTH_CHECK)
        ' Exactly one character, so together with the range below only single digits 1 to 9 pass.
        targetList.Add("1")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(VALUE_BETWEEN_CHECK)
        '今も手作りを考慮して「New String()」ではなく処理を追加
        Dim num_From As Integer = 1
        ' StrDup(1, "9") is "9", giving the range 1 to 9.
        Dim num_To As String = StrDup(1, "9")
        targetList.Add(num_From.ToString)
        targetList.Add(num_To.ToString)

        Return targetList

    End Function

    ''' <summary>
    '''送信側　入院日数項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function NYUIN_NISU_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        ' Up to three characters, which matches the three-digit upper bound below.
        targetList.Add("3")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック
        targetList.Add(VALUE_BETWEEN_CHECK)
        '今も手作りを考慮して「New String()」ではなく処理を追加
        Dim num_From As Integer = 1
        ' StrDup(3, "9") is "999", so the range is 1 to 999.
        Dim num_To As String = StrDup(3, "9")
        targetList.Add(num_From.ToString)
        targetList.Add(num_To.ToString)

        Return targetList

    End Function

    ''' <summary>
    '''送信側　算定期間分娩区分項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SANKAIRYO_BUNBENKBN_CHECK_TYPE_LIST() As List(Of Object)

        Dim targetList As New List(Of Object)

        '必須チェック
        targetList.Add(HISSU_CHECK)
        '固定長チェック
        targetList.Add(FIXED_LENGTH_CHECK)
        targetList.Add("1")
        '値チェック
        targetList.Add(HANKAKU_CHECK)
        targetList.Add(NUMBER_CHECK)
        targetList.Add(CODE_CHECK)
        ' Allowed codes read under id CWBA008 for this one-character field.
        targetList.Add(getCheckTypeList("CWBA008"))

        Return targetList

    End Function

    ''' <summary>
    '''送信側　入院料項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function NYUIN_RYO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        ' Amount fields take up to 8 characters, with no required check, so an empty amount
        ' passes.
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        ' With NUMBER_CHECK earlier in the list, a value such as 1,000 already fails the number
        ' check with MWMA0007E and leaves the loop before this comma check runs.
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function

    ''' <summary>
    '''送信側　室料差額項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SITURYO_SAGAKU_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        ' Same length, half-width, number and comma rules as the other amount fields.
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function

    ''' <summary>
    '''送信側　分娩介助料項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function BUNBENKAIJO_RYO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function


    ''' <summary>
    '''送信側　分娩料項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function BUNBEN_RYO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function

    ''' <summary>
    '''送信側　診察・処置・手当・薬剤料項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SINSEIJI_HOIKURYO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function


    ''' <summary>
    '''送信側　検査・薬剤料項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function KENSAYAKUZAI_RYO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function


    ''' <summary>
    '''送信側　処置手当料項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SYOCHITEATE_RYO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function


    ''' <summary>
    '''送信側　算定期間保障項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SANKAIRYO_HOSYO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        ' Six characters here, unlike the eight allowed for the other amount fields.
        targetList.Add("6")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function


    ''' <summary>
    '''送信側　その他項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function SONOTA_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function

    ''' <summary>
    '''送信側　一部負担額項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function ICHIBUFUTAN_KIN_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E） 2011/09/21 追加
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E） 2011/09/21 追加
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function

    ''' <summary>
    '''送信側　請求額項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function NINPU_GOKEIKIN_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        ' Only the length limit applies, so empty, wide or non-numeric values are not rejected by
        ' this list.
        targetList.Add("8")

        Return targetList

    End Function

    ''' <summary>
    '''送信側　代理受取額チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function DAIRI_UKETORIGAK_CHECK_TYPE_LIST() As List(Of String)

        ' Starts with the zero-rejecting required check, so isHissuZeroNG decides whether this
        ' amount counts as given.
        Dim targetList As New List(Of String)

        '必須チェック（MWMA0001E） 2011/09/21 追加
        targetList.Add(HISSU_CHECK_0_NG)
        '有効チェック（MWMA0002E）2011/09/21 追加
        targetList.Add(MIN_LENGTH_CHECK)
        targetList.Add("8")
        '半角チェック（MWMA0005E）
        targetList.Add(HANKAKU_CHECK)
        '数値チェック（MWMA0007E）
        targetList.Add(NUMBER_CHECK)
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック

        Return targetList

    End Function


    ''' <summary>
    '''送信側　備考項目チェック
    ''' </summary>
    ''' <returns>項目チェックリスト</returns>
    ''' <remarks></remarks>
    Public Function BIKO_CHECK_TYPE_LIST() As List(Of String)

        Dim targetList As New List(Of String)

        '有効チェック（バイト数）
        targetList.Add(MIN_LENGTH_BYTE_CHECK)
        ' Limit in bytes under Encoding.Default rather than in characters, checked by
        ' checkMinLengthByte and reported as MWMA0029E.
        targetList.Add("60")
        targetList.Add(BREAK_CHECK)         '改行禁止チェック
        targetList.Add(HANKAKU_KANMA_CHECK) 'カンマ禁止チェック
        ' The unusual-character check runs last, so a value with a comma or a line break is
        ' reported for that problem first.
        targetList.Add(GAIJI_CHECK) '外字禁止チェック

        Return targetList

    End Function

    ''' <summary>
    ''' フォーマットチェック処理
    ''' </summary>
    ''' <param name="errObjectList">格納用</param>
    ''' <param name="checkTypeList">チェックタイプリスト</param>
    ''' <param name="checkObject">チェックオブジェクト</param>
    ''' <returns>格納用リストにシステムに関わる部分のエラーオブジェクトを追加してからそのリストをかえす</returns>
    ''' <remarks></remarks>
    Public Function formatCheck(ByVal errObjectList As List(Of CommErr.err_object), _
                                ByVal checkTypeList As List(Of String), _
                                ByVal checkObject As err_check_object, _
                                Optional ByVal errIds As List(Of String) = Nothing) As List(Of CommErr.err_object)

        ' Copies the String tokens into an Object list so that both overloads share the one
        ' dispatcher below; the copy is shallow and the caller's list is left as it was.
        Dim chkTypeList As New List(Of Object)
        For Each strChkType As String In checkTypeList
            chkTypeList.Add(strChkType)
        Next

        ' errIds is passed through; the dispatcher below does not read it.
        Return formatCheck(errObjectList, _
                             chkTypeList, _
                             checkObject, _
                             errIds)

    End Function


    ''' <summary>
    ''' フォーマットチェック処理
    ''' </summary>
    ''' <param name="errObjectList">格納用</param>
    ''' <param name="checkTypeList">チェックタイプリスト</param>
    ''' <param name="checkObject">チェックオブジェクト</param>
    ''' <returns>格納用リストにシステムに関わる部分のエラーオブジェクトを追加してからそのリストをかえす</returns>
    ''' <remarks></remarks>
    Public Function formatCheck(ByVal errObjectList As List(Of CommErr.err_object), _
                                ByVal checkTypeList As List(Of Object), _
                                ByVal checkObject As err_check_object, _
                                Optional ByVal errIds As List(Of String) = Nothing) As List(Of CommErr.err_object)

        ' Walks the flat token list; tokens that take arguments move i past them so that no
        ' argument is read as a token. Every failing check except the code check adds one error
        ' and leaves the loop, so the order of the tokens decides which message a field shows.
        For i As Integer = 0 To checkTypeList.Count - 1
            ' Select Case on an Object item compares by late-bound string equality, which needs
            ' Option Strict Off; an argument item such as "8" that lands here matches no Case and
            ' is ignored.
            Select Case checkTypeList.Item(i)
                Case HISSU_CHECK
                    ' An empty value exits here before any other check, which is why the later
                    ' checks can treat empty as passing.
                    If Not isHissu(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0001E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case HISSU_CHECK_0_NG
                    If Not isHissuZeroNG(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0001E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case FIXED_LENGTH_CHECK
                    ' Moves i onto the length argument, and the For's own step then moves past it;
                    ' for the tokens HISSU, FIXED, "1", HANKAKU, i visits 0, 1, then 3.
                    i += 1
                    If Not checkFixedLength(checkObject.CheckValue, CInt(checkTypeList.Item(i))) Then
                        ' The length text becomes the second message argument, so the message can
                        ' show the expected length.
                        Dim names() As String = New String() {checkObject.CheckName, checkTypeList.Item(i)}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0003E", _
                                                                 checkObject, names))

                        Exit For
                    End If


                ' checkMinLength rejects values longer than the argument, so this raises MWMA0002E
                ' for input that is too long.
                Case MIN_LENGTH_CHECK
                    i += 1
                    If Not checkMinLength(checkObject.CheckValue, CInt(checkTypeList.Item(i))) Then
                        Dim names() As String = New String() {checkObject.CheckName, checkTypeList.Item(i)}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0002E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case MIN_LENGTH_BYTE_CHECK
                    i += 1
                    ' Counts bytes rather than characters, so wide characters use up the limit
                    ' faster.
                    If Not checkMinLengthByte(checkObject.CheckValue, CInt(checkTypeList.Item(i))) Then
                        Dim names() As String = New String() {checkObject.CheckName, checkTypeList.Item(i)}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0029E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case MAX_LENGTH_CHECK
                    i += 1
                    ' checkMaxLength rejects non-empty values shorter than the argument.
                    If Not checkMaxLength(checkObject.CheckValue, CInt(checkTypeList.Item(i))) Then
                        Dim names() As String = New String() {checkObject.CheckName, checkTypeList.Item(i)}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0004E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case HANKAKU_CHECK
                    ' Runs once per character; a single wide character anywhere fails the whole
                    ' value.
                    If Not isHankaku(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0005E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case ZENKAKU_CHECK
                    If Not isZenkaku(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0006E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case ALL_ZENKAKU_ALL_HANKAKU_CHECK
                    ' Empty input passes both isZenkaku and isHankaku, so it never raises
                    ' MWMA0028E here.
                    Dim ret As Boolean = False
                    If isZenkaku(checkObject.CheckValue) Then
                        ret = True
                    End If

                    If isHankaku(checkObject.CheckValue) Then
                        ret = True
                    End If

                    If Not ret Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0028E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case NUMBER_CHECK
                    If Not isNumber(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0007E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case ALPHA_NUM_CHECK
                    If Not isAlphaNum(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0008E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case ZENKAKU_KANA_CHECK
                    If Not isZenkakuKana(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0009E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case SEIREKI_CHECK
                    ' Reads the digit count at i + 1 without advancing i; Integer.Parse throws if
                    ' that item is missing or not an integer.
                    If Not isDateYYYYMMDD(checkObject.CheckValue, _
                                       Integer.Parse(checkTypeList.Item(i + 1))) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0010E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case WAREKI_CHECK
                    ' Uses the era code carried on the checked object, with the value read as an
                    ' 8-digit western date.
                    If Not isWaDate(checkObject.CheckValue, checkObject.CheckEra) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0011E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case BREAK_CHECK
                    ' isBreak returns True when the value holds no carriage return or line feed,
                    ' so this fails on any line break.
                    If Not isBreak(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0012E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case HANKAKU_KANMA_CHECK
                    ' isHanKakuKanma returns False when a half-width comma is present.
                    If Not isHanKakuKanma(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0013E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case GAIJI_CHECK
                    If Not isGaiJi(checkObject.CheckValue) Then
                        Dim names() As String = New String() {checkObject.CheckName}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0014E", _
                                                                 checkObject, names))

                        Exit For
                    End If

                Case VALUE_BETWEEN_CHECK
                    ' The bounds are passed as late-bound Objects; only on success is i moved past
                    ' both of them, since the failure path leaves the loop anyway.
                    If Not isValueBetween(checkTypeList(i + 1), _
                                       checkTypeList(i + 2), _
                                       checkObject.CheckValue) Then
                        ' The second argument reads as min～max, for example 12～99.
                        Dim names() As String = New String() {checkObject.CheckName, _
                                                              CStr(checkTypeList(i + 1) & "～" & checkTypeList(i + 2))}
                        errObjectList.Add(commErrObj.setErrorObject("MWMA0015E", _
                                                                 checkObject, names))
                        Exit For
                    Else
                        i += 2
                    End If

                Case CODE_CHECK
                    ' Unlike the other cases, this adds any error inside codeCheck and does not
                    ' leave the loop, so checks listed after the code list still run.
                    errObjectList = codeCheck(errObjectList, _
                                              checkTypeList.Item(i + 1), _
                                              checkObject)

                    ' Skips the code-list item so that it is not treated as a token.
                    i += 1

            End Select
        Next

        ' Returns the same list the caller passed in, with this field's errors appended.
        Return errObjectList

    End Function

    ''' <summary>
    ''' fromtoの中身チェック（から + なら+）
    ''' </summary>
    ''' <param name="errObjectList">格納用</param>
    ''' <param name="checkObjectFrom">チェックオブジェクト1</param>
    ''' <param name="checkObjectTo">チェックオブジェクト2</param>
    ''' <remarks></remarks>
    Public Function FromToCheck(ByVal errObjectList As List(Of CommErr.err_object), _
                                      ByVal checkObjectFrom As err_check_object, _
                                      ByVal checkObjectTo As err_check_object) As List(Of CommErr.err_object)

        'From をチェック
        If checkObjectFrom.CheckValue = "" And checkObjectTo.CheckValue <> "" Then
            ' From empty while To is filled gives MWMA0022E, attached to the From object.
            Dim names() As String = New String() {checkObjectFrom.CheckName, checkObjectTo.CheckName}
            errObjectList.Add(commErrObj.setErrorObject("MWMA0022E", _
                                                     checkObjectFrom, names))
        End If

        ' Both filled: Val compares their leading numeric parts, so From 10 and To 9 give 10 > 9
        ' and MWMA0023E, and text with no leading number counts as 0. The two conditions need From
        ' empty and From filled, so at most one error is added.
        If checkObjectFrom.CheckValue <> "" And checkObjectTo.CheckValue <> "" And _
           Val(checkObjectFrom.CheckValue) > Val(checkObjectTo.CheckValue) Then
            Dim names() As String = New String() {checkObjectFrom.CheckName, checkObjectTo.CheckName}
            errObjectList.Add(commErrObj.setErrorObject("MWMA0023E", _
                                                     checkObjectFrom, names))
        End If

        Return errObjectList

    End Function

    ''' <summary>
    ''' codeのコードならエラーリストに追加
    ''' </summary>
    ''' <param name="errObjectList">格納用</param>
    ''' <param name="checkCodeList">コードリスト</param>
    ''' <param name="checkObject">チェックするオブジェクト</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function codeCheck(ByVal errObjectList As List(Of CommErr.err_object), _
                              ByVal checkCodeList As List(Of String), _
                              ByVal checkObject As err_check_object) As List(Of CommErr.err_object)

        ' checkEqual returns True for an empty value, so an empty field never gets a code error.
        If Not checkEqual(checkObject.CheckValue, checkCodeList) Then

            Dim errCodeText As String = ""
            For i As Integer = 0 To checkCodeList.Count - 1
                errCodeText &= "," & checkCodeList.Item(i)
            Next
            ' Drops the leading comma: the codes 1, 2 and 3 build ",1,2,3" and end up as "1,2,3"
            ' in the message.
            errCodeText = errCodeText.Substring(1)

            Dim names() As String = New String() {checkObject.CheckName, _
                                                  errCodeText}
            errObjectList.Add(commErrObj.setErrorObject("MWMA0016E", _
                                                     checkObject, names))

        End If

        Return errObjectList

    End Function

#Region "フォーマットチェック"

    ''' <summary>
    ''' 必須チェックメソッド
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>必須チェックOKの場合True</returns>
    ''' <remarks></remarks>
    Public Function isHissu(ByVal target As String) As Boolean

        ' The result is the negation of Common.isEmpty, so whatever that helper counts as empty
        ' fails with MWMA0001E.
        If Not Common.isEmpty(target) Then
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' 必須チェックメソッド
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>必須チェックOKの場合True</returns>
    ''' <remarks></remarks>
    Public Function isHissuZeroNG(ByVal target As String) As Boolean

        ' Same as isHissu, but decided by Common.isEmptyAndZero, which the zero-rejecting required
        ' check relies on.
        If Not Common.isEmptyAndZero(target) Then
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' 固定長チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <param name="len">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function checkFixedLength(ByVal target As String, _
                                     ByVal len As Integer) As Boolean

        ' Empty passes; presence is left to the required checks.
        If Common.isEmpty(target) Then
            Return True
        End If

        ' The length is counted in UTF-16 characters, so a wide character counts as one.
        If len <> target.Length Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' 指定数以内
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <param name="len">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function checkMinLength(ByVal target As String, _
                                   ByVal len As Integer) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Fails only when the value is longer than len: with len 8, 12345678 passes and 123456789
        ' fails.
        If len < target.Length Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 指定数以内(Byte数でのチェック)
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <param name="len">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function checkMinLengthByte(ByVal target As String, _
                                   ByVal len As Integer) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Counts bytes under Encoding.Default; where that encoding stores a wide character in two
        ' bytes, a 60-byte limit allows 30 wide characters or 60 narrow ones.
        If len < Encoding.Default.GetByteCount(target) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 最大長さチェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <param name="len">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function checkMaxLength(ByVal target As String, _
                                   ByVal len As Integer) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Fails when the value is shorter than len, so len acts as a minimum: with len 3, ab fails
        ' and abc passes.
        If len > target.Length Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 全角チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isZenkaku(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Each UTF-16 unit is judged on its own by the one-character overload, and the first
        ' narrow character returns False.
        Dim chars As Char() = target.ToCharArray()
        For i As Integer = 0 To target.Length - 1
            If Not isZenkaku(chars(i)) Then
                Return False
            End If
        Next

        Return True

    End Function


    ''' <summary>
    ''' 全角カタカナ＋半角記号を含む
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isZenkakuKannaEx(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If
        Dim chars As Char() = target.ToCharArray()
        For i As Integer = 0 To target.Length - 1
            ' Each character must appear in ZENKAKU_KANAEX_LIST; the first one missing from it
            ' ends the loop with False.
            If Not isZenkakuKanaEx(chars(i)) Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' 全角カタカナチェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isZenkakuKana(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If
        Dim chars As Char() = target.ToCharArray()
        For i As Integer = 0 To target.Length - 1
            ' Calls the private Char overload, which accepts the kana whitelist plus the two extra
            ' quote characters.
            If Not isZenkakuKana(chars(i)) Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' 半角チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isHankaku(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        Dim chars As Char() = target.ToCharArray()
        For i As Integer = 0 To target.Length - 1
            ' The first character that does not encode to exactly one byte fails the whole string.
            If Not isHankaku(chars(i)) Then
                Return False
            End If
        Next
        Return True

    End Function

    ''' <summary>
    ''' 半角チェック ※１文字
    ''' </summary>
    ''' <param name="c">検証文字</param>
    ''' <returns>半角ならば1</returns>
    ''' <remarks></remarks>
    Private Function isHankaku(ByVal c As Char) As Boolean

        ' A character is narrow when Encoding.Default encodes it as exactly one byte, so the
        ' result follows that encoding.
        Return Encoding.Default.GetByteCount(CStr(c)) = NARROW_BYTE_COUNT

    End Function

    ''' <summary>
    ''' 半角カナチェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isHankakuKana(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If
        Dim chars As Char() = target.ToCharArray()
        For i As Integer = 0 To target.Length - 1
            ' Each character must be in HANKAKU_KANA_LIST, so ASCII letters and digits fail this
            ' check.
            If Not isHankakuKana(chars(i)) Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' 全角英数チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isZenkakuAlphaNum(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' The pattern is anchored, so it yields at most one match, and Count > 0 means the whole
        ' value matched.
        If Regex.Matches(target, ZENKAKU_NUM_AND_ALPH).Count > 0 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' 半角英数記号チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isAlphaNum(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Uses the pattern that allows symbols, so a value like A-1/B passes while any wide
        ' character fails.
        If Regex.Matches(target, NUM_AND_ALPH_EX).Count > 0 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' 外字チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isGaiJi(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Empty is screened here as well as inside GaijiCheck; the per-character range test
        ' happens there.
        Return GaijiCheck(target)

    End Function

    ''' <summary>
    ''' 数字チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isNumber(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Anchored pattern: Count > 0 means the whole text is an unsigned number with an optional
        ' fraction.
        If Regex.Matches(target, NUM).Count > 0 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' 通貨チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isCurrency(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Anchored pattern: an optional minus and then digits only.
        If Regex.Matches(target, CURRENCY_PATERN).Count > 0 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' 日付チェック
    ''' </summary>
    ''' <param name="year">年</param>
    ''' <param name="month">月</param>
    ''' <param name="day">日</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isDateYYYY_MM_DD(ByVal year As String, _
                                     ByVal month As String, _
                                     ByVal day As String, _
                                     ByVal keta As Integer) As Boolean

        ' The parts are joined without separators, so month and day must already be two digits
        ' each; a one-digit month shortens the text and shifts which characters are read as month
        ' and day.
        Dim buffer As String = year & _
                               month & _
                               day

        '固定長チェック
        If Not checkFixedLength(buffer, _
                                keta) Then

            ' A wrong total length fails here; all-empty parts give an empty text, which passes
            ' this check and also isDateYYYYMMDD.
            Return False
        End If

        Return isDateYYYYMMDD(buffer)

    End Function

    ''' <summary>
    ''' 日付チェック
    ''' </summary>
    ''' <param name="year">年</param>
    ''' <param name="month">月</param>
    ''' <param name="day">日</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isDateYYYY_MM_DD(ByVal year As String, _
                                     ByVal month As String, _
                                     ByVal day As String) As Boolean

        Dim buffer As String = year & _
                               month & _
                               day

        ' Without a length check, a 4-, 6- or 8-character join is accepted in the layout that
        ' matches its length.
        Return isDateYYYYMMDD(buffer)

    End Function

    ''' <summary>
    ''' 日付チェック
    ''' </summary>
    ''' <param name="dateStr">年月日が格納されている文字列</param>
    ''' <param name="keta">桁数</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isDateYYYYMMDD(ByVal dateStr As String, _
                                   ByVal keta As Integer) As Boolean

        '固定長チェック
        If Not checkFixedLength(dateStr, _
                                keta) Then

            ' Used by SEIREKI_CHECK with 8, so a 4- or 6-digit value fails here even though the
            ' overload below would accept it.
            Return False
        End If

        ' Once the length is right, validity comes from the layout chosen by length below.
        Return isDateYYYYMMDD(dateStr)

    End Function

    ''' <summary>
    ''' 日付チェック
    ''' </summary>
    ''' <param name="dateStr">年月日が格納されている文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isDateYYYYMMDD(ByVal dateStr As String) As Boolean

        ' Empty passes, consistent with the other format checks.
        If Common.isEmpty(dateStr) Then
            Return True
        End If

        '文字数ごとに分解
        If dateStr.Length = 4 Then
            ' The length picks the layout: 4 characters are a year checked as year/01/01, 6 are
            ' year and month with day 01, and 8 are a full date. IsDate parses the slashed text,
            ' so non-digits or an impossible day such as month 02, day 30 give False.
            Return IsDate((dateStr & "/" & DEFAULT_DATE & "/" & DEFAULT_DATE))
        ElseIf dateStr.Length = 6 Then
            Return IsDate((dateStr.Substring(0, 4) & "/" & dateStr.Substring(4, 2) & "/" & DEFAULT_DATE))
        ElseIf dateStr.Length = 8 Then
            Return IsDate((dateStr.Substring(0, 4) & "/" & dateStr.Substring(4, 2) & "/" & dateStr.Substring(6, 2)))
        End If

        ' Any other length, for example 7, is not treated as a date.
        Return False

    End Function

    ''' <summary>
    ''' 電話番号チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isTelCode(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Anchored pattern: only digits, hyphens and parentheses, in any order.
        If Regex.Matches(target, TELCODE_PATERN).Count > 0 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' 郵便番号チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isZipCode(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        ' Anchored pattern; the .NET \d class matches any Unicode decimal digit, not only ASCII
        ' 0-9.
        If Regex.Matches(target, ZIPCODE_PATERN).Count > 0 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' カンマ使用確認
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isHanKakuKanma(ByVal target As String) As Boolean

        If Common.isEmpty(target) Then
            Return True
        End If

        Dim chars As Char() = target.ToCharArray()

        For i As Integer = 0 To target.Length - 1
            ' True from the one-character helper means a comma was found, which makes the string
            ' check fail.
            If isHanKakuKanma(chars(i)) Then
                Return False
            End If
        Next
        Return True

    End Function

    ''' <summary>
    ''' 日付チェック（和暦のみ）
    ''' </summary>
    ''' <param name="nengappiStatus">年月日オブジェクト</param>
    ''' <returns>True:日付として存在する False:日付として存在しない</returns>
    ''' <remarks></remarks>
    Public Function isWaDate(ByVal nengappiStatus As Common.nengappi_status) As Boolean
        Try
            ' DateSerial builds the date from the western year that Common.GetSeireki derives plus
            ' the month and day; Integer.Parse throws on blank or non-numeric parts, and the Catch
            ' turns that into False. DateSerial rolls out-of-range months and days over rather
            ' than failing.
            Dim buffer As Date = DateSerial(CInt(Common.GetSeireki(nengappiStatus)), Integer.Parse(nengappiStatus.month), Integer.Parse(nengappiStatus.day))

            ' Only the era whose code equals gengo is consulted, and the date must lie between its
            ' start and end dates, inclusive.
            For Each regJpnEra As Common.regJpnEra In Common.regJpnEras
                If regJpnEra.codeVlue = nengappiStatus.gengo Then
                    Return (regJpnEra.startDate <= buffer) And _
                            (buffer <= regJpnEra.endDate)
                End If

            Next
        Catch
            Return False
        End Try

        ' No era has the given code, so the date is not accepted.
        Return False

    End Function

    ''' <summary>
    ''' 日付チェック（和暦のみ）
    ''' </summary>
    ''' <param name="dateString_YYYYMMDD">年月日オブジェクト</param>
    ''' <param name="dateString_Gengo">年号文字列</param>
    ''' <returns>True:日付として存在する False:日付として存在しない</returns>
    ''' <remarks></remarks>
    Public Function isWaDate(ByVal dateString_YYYYMMDD As String, ByVal dateString_Gengo As String) As Boolean

        Try
            ' CType to Integer throws on empty or non-numeric text, and Date.Parse throws on an
            ' impossible day; both end in the Catch as False. The lists using WAREKI_CHECK
            ' therefore put a required check first, so that empty values stop there instead.
            Dim buffer As Date = Date.Parse(Format(CType(dateString_YYYYMMDD, Integer), "0000/00/00"))

            For Each regJpnEra As Common.regJpnEra In Common.regJpnEras
                ' The era code comes from CheckEra; the parsed date must fall within that era's
                ' inclusive start and end.
                If regJpnEra.codeVlue = dateString_Gengo Then
                    Return (regJpnEra.startDate <= buffer) And _
                            (buffer <= regJpnEra.endDate)
                End If

            Next
        Catch
            Return False
        End Try

        Return False

    End Function

    ''' <summary>
    ''' 大小比較
    ''' </summary>
    ''' <param name="min">最小値</param>
    ''' <param name="max">最大値</param>
    ''' <param name="inputValue">入力値</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isValueBetween(ByVal min As String, _
                                     ByVal max As String, _
                                     ByVal inputValue As String) As Boolean

        Try
            ' An empty input passes before the bounds are even looked at.
            If Common.isEmpty(inputValue) Then
                Return True
            End If

            '1.1 値が空、かつ最大最小値が空でない場合、比較を行わない
            If Common.isEmpty(min) And Common.isEmpty(max) Then
                ' With both bounds empty there is nothing to compare against, so the check fails
                ' rather than passing.
                Return False
            End If

            '2 数値かどうか
            If Not (IsNumeric(min) And IsNumeric(max) And IsNumeric(inputValue)) Then
                Return False
            End If

            '3 整数に変換する
            Dim dMin As Integer = Integer.Parse(min)
            Dim dMax As Integer = Integer.Parse(max)
            Dim dInputValue As Integer = Integer.Parse(inputValue)

            '4 大小比較（最小値<=入力値<=最大値）
            If dMin > dInputValue Then
                Return False
            End If

            If dMax < dInputValue Then
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' 文字コード比較
    ''' </summary>
    ''' <param name="min">最小値</param>
    ''' <param name="max">最大値</param>
    ''' <param name="inputValue">入力値</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isStrValueBetween(ByVal min As String, _
                                           ByVal max As String, _
                                           ByVal inputValue As String) As Boolean

        Try
            If Common.isEmpty(inputValue) Then
                Return True
            End If

            '1.1 値が空、かつ最大最小値が空でない場合、比較を行わない
            If Common.isEmpty(min) And Common.isEmpty(max) Then
                Return False
            End If

            '4 大小比較（最小値<=入力値<=最大値）
            If min > inputValue Then
                Return False
            End If

            If max < inputValue Then
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' 日付大小比較
    ''' </summary>
    ''' <param name="fromStr">開始日</param>
    ''' <param name="toStr">終了日</param>
    ''' <param name="inputValue">入力値</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isDateBetween(ByVal fromStr As String, _
                                       ByVal toStr As String, _
                                       ByVal inputValue As String) As Boolean

        Try
            '1.1 値が空の場合、true
            If Common.isEmpty(inputValue) Then
                ' An empty input passes before the bounds are parsed.
                Return True
            End If

            '1.2 開始・終了が空、かつ最大最小値が空でない場合、比較を行わない
            If Common.isEmpty(fromStr) And Common.isEmpty(toStr) Then
                Return False
            End If

            '2 日付かどうか
            If Not (IsDate(fromStr) And IsDate(toStr) And IsDate(inputValue)) Then
                Return False
            End If

            Dim dtFrom As DateTime = DateTime.Parse(fromStr)
            Dim dtTo As DateTime = DateTime.Parse(toStr)
            Dim dtInputValue As DateTime = DateTime.Parse(inputValue)

            ' The endpoints are inclusive: an input equal to either bound passes.
            If dtFrom > dtInputValue Then
                Return False
            End If

            If dtTo < dtInputValue Then
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

#Region "半角カナチェック補助"

    ''' <summary>
    ''' 半角カナチェック ※１文字
    ''' </summary>
    ''' <param name="c">検証文字</param>
    ''' <returns>半角カナならば1</returns>
    ''' <remarks></remarks>
    Private Function isHankakuKana(ByVal c As Char) As Boolean

        ' One character: True when it appears anywhere in HANKAKU_KANA_LIST.
        Return (HANKAKU_KANA_LIST.IndexOf(c) >= 0)

    End Function

#End Region

#Region "全角カナチェック補助"

    ''' <summary>
    ''' 全角カナチェック ※１文字
    ''' </summary>
    ''' <param name="c">検証文字</param>
    ''' <returns>全角カナならば1</returns>
    ''' <remarks></remarks>
    Private Function isZenkakuKana(ByVal c As Char) As Boolean

        ' OrElse stops at the first match; the two extra characters are compared as one-character
        ' strings.
        Return (ZENKAKU_KANA_LIST.IndexOf(c) >= 0) OrElse (DOUBLE_QUOTE_LEFT.Equals(CStr(c))) OrElse (DOUBLE_QUOTE_RIGHT.Equals(CStr(c)))

    End Function

#End Region

#Region "全角カナ＋半角記号検証補助"

    ''' <summary>
    '''全角検証 ※１文字
    ''' </summary>
    ''' <param name="c">検証文字</param>
    ''' <returns>全角ならば1</returns>
    ''' <remarks></remarks>
    Private Function isZenkakuKanaEx(ByVal c As Char) As Boolean

        ' One character: True only when it appears in ZENKAKU_KANAEX_LIST.
        Return (ZENKAKU_KANAEX_LIST.IndexOf(c) >= 0)

    End Function


#End Region

#Region "全角検証補助"

    ''' <summary>
    ''' 全角検証 ※１文字
    ''' </summary>
    ''' <param name="c">検証文字</param>
    ''' <returns>全角ならば1</returns>
    ''' <remarks></remarks>
    Private Function isZenkaku(ByVal c As Char) As Boolean

        ' Wide means exactly two bytes under Encoding.Default, so a character taking one byte, or
        ' more than two, is not wide.
        Return Encoding.Default.GetByteCount(CStr(c)) = WIDE_BYTE_COUNT

    End Function

#End Region

#Region "カンマ使用できるようにするかチェック補助"

    ''' <summary>
    ''' カンマ使用できるようにするかチェック補助※１文字
    ''' </summary>
    ''' <param name="c">検証文字</param>
    ''' <returns>1:許可NG</returns>
    ''' <remarks></remarks>
    Private Function isHanKakuKanma(ByVal c As Char) As Boolean

        ' Returns True when the character is the comma, which the string-level check treats as a
        ' failure.
        Return (KANMA.IndexOf(c) >= 0)

    End Function

#End Region

#End Region

#Region "チェックユーティリティメソッド"

    ''' <summary>
    ''' すべての値が空かどうか
    ''' </summary>
    ''' <param name="args">引数リスト</param>
    ''' <returns>True:すべて空 Fasle:一つでも値がある</returns>
    ''' <remarks></remarks>
    Public Function checkAllEmpty(ByVal ParamArray args As String()) As Boolean

        ' A Nothing array counts as all empty; calling with no arguments gives an empty array,
        ' which also returns True.
        If IsNothing(args) Then
            Return True
        End If

        For i As Integer = 0 To args.Length - 1
            ' Returns as soon as any argument is non-empty by Common.isEmpty.
            If Not Common.isEmpty(args(i)) Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' すべての値が入力されているか
    ''' </summary>
    ''' <param name="args">引数リスト</param>
    ''' <returns>True:すべて値がある Fasle:一つでも空の値がある</returns>
    ''' <remarks></remarks>
    Public Function checkAllNotEmpty(ByVal ParamArray args As String()) As Boolean

        ' Nothing or no arguments return True, so an empty call counts as all filled.
        If IsNothing(args) Then
            Return True
        End If

        For i As Integer = 0 To args.Length - 1
            ' Returns False at the first empty argument.
            If Common.isEmpty(args(i)) Then
                Return False
            End If
        Next

        Return True

    End Function

#End Region

#Region "コードチェック"
    ''' <summary>
    ''' checkTypeに指定されたコードリストとの一致を調べる
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <param name="checkCds">コードリスト</param>
    ''' <returns>一致ならTrue 違っているとFalse</returns>
    ''' <remarks></remarks>
    Public Function checkEqual(ByVal target As String, _
                               ByVal checkCds As List(Of String)) As Boolean
        '空なら
        If Common.isEmpty(target) Then
            ' Empty passes, so an unset code field is left to the required check.
            Return True
        End If
        '検証する値か検証する値かコードリストが空なら
        If Common.isEmpty(target) Or Common.isEmpty(checkCds) Then
            ' Reached only with a non-empty value, so this fails when Common.isEmpty reports the
            ' code list empty.
            Return False
        End If

        For i As Integer = 0 To checkCds.Count - 1
            Dim checkText As String = checkCds.Item(i)
            ' Exact, case-sensitive ordinal match: "01" does not equal "1".
            If target.Equals(checkText) Then
                Return True
            End If
        Next

        Return False
    End Function

#End Region

    ''' <summary>
    ''' 改行チェック
    ''' </summary>
    ''' <param name="target">検証対象文字列</param>
    ''' <returns>チェックの結果</returns>
    ''' <remarks></remarks>
    Public Function isBreak(ByVal target As String) As Boolean

        Try
            ' Empty passes; this returns True when no line break is present.
            If Common.isEmpty(target) Then
                Return True
            End If

            Dim chars As Char() = target.ToCharArray()

            For i As Integer = 0 To target.Length - 1
                ' The one-character overload returns False for a carriage return or a line feed,
                ' which ends the scan.
                If Not isBreak(chars(i)) Then
                    Return False
                End If
            Next
        Catch ex As Exception
            ' Any exception counts as a failed check rather than propagating to the dispatcher.
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns True when the character is not a line break. Each pattern runs as a regex on the
    ''' one-character string, so the two-character CRLF pattern cannot match here, and a CRLF in a
    ''' value is caught by its CR.
    ''' </summary>
    Private Function isBreak(ByVal c As Char) As Boolean

        Dim checkText As String = c.ToString

        If Regex.Matches(checkText, KAIGYO_CR).Count > 0 Or _
           Regex.Matches(checkText, KAIGYO_LF).Count > 0 Or _
           Regex.Matches(checkText, KAIGYO_CRLF).Count > 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' 外字チェック
    ''' </summary>
    ''' <param name="checkValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GaijiCheck(ByVal checkValue As Object) As Boolean

        Dim i As Integer
        Dim strMojiretsu As String
        Dim sjisMoji As Integer

        Try
            ' checkValue is an Object, and Substring on it is late-bound; a non-String value that
            ' is not empty throws there, and the Catch returns False.
            If Common.isEmpty(checkValue) Then
                Return True
            End If
            For i = 0 To checkValue.ToString.Length - 1
                ' Takes one UTF-16 unit at a time, so each half of a surrogate pair is converted
                ' on its own.
                strMojiretsu = CStr(checkValue.Substring(i, 1))
                ' Converts the character to the combined byte code that the BORDER_VALUE rows are
                ' expressed in.
                sjisMoji = getShiftJisCode(strMojiretsu)

                '外字チェック(これでもかってくらい)
                If getGaijiCheck(sjisMoji) = False Then
                    ' The first character inside a BORDER_VALUE row fails the whole value.
                    Return False
                End If

            Next

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns False when iHex falls inside any inclusive BORDER_VALUE row and True otherwise; for
    ''' example &amp;H81B0 lies in the first row, &amp;H81AD to &amp;H81B7, and is rejected.
    ''' </summary>
    Private Function getGaijiCheck(ByVal iHex As Integer) As Boolean
        Try
            ' Length counts every cell, 27 rows times 2 columns = 54, so Length / 2 - 1 is 26 and
            ' each row is visited once; the Double bound converts to the Integer loop variable.
            For i As Integer = 0 To BORDER_VALUE.Length / 2 - 1
                'Exel文字変換表の外字範囲
                If iHex >= BORDER_VALUE(i, 0) And iHex <= BORDER_VALUE(i, 1) Then
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' シフトJISコードを得る
    ''' </summary>
    ''' <param name="str"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getShiftJisCode(ByVal str As String) As Integer

        ' The bytes come from Common.ENCODING, not Encoding.Default, so the range lookup and the
        ' width checks may use different encodings.
        Dim enc As Encoding = Common.ENCODING
        Dim strByte As Byte()
        Dim i As Integer
        Dim j As Integer = 0
        Dim c As Integer

        Try
            strByte = enc.GetBytes(str)
            ' A one-byte character takes a separate path so that its result cannot be mistaken for
            ' a two-byte code in the table.
            If strByte.Length = 1 Then
                ' Joins the decimal texts: byte 65 gives "65" & "34303", which is 6534303, far
                ' above every BORDER_VALUE row.
                Return Integer.Parse(CStr(strByte(0)) & CStr(HANKAKU_VALUE))
            End If
            For i = 0 To strByte.Length - 1
                c = CInt(strByte(i))
                ' Combines the bytes big-endian: the bytes &H81 and &HAD give (&H81 << 8) + &HAD =
                ' &H81AD, and each earlier byte is shifted 8 bits further.
                j = j + CInt((c << (8 * (strByte.Length - i - 1))))
            Next

        Catch ex As Exception
            ' On any exception 0 is returned, which lies below every row, so getGaijiCheck passes
            ' it.
            Return 0
        End Try

        Return j

    End Function

    ''' <summary>
    ''' チェックするためのコードリストを取得します。
    ''' </summary>
    ''' <param name="code">codeテーブルのコード</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getCheckTypeList(ByVal code As String) As List(Of String)

        '引数のIDからコード値リストへの取得処理（コード生成されたCommコードにしたがってください。）
        Dim codeList As List(Of Common.codeProparties) = New List(Of Common.codeProparties)

        ' The display flag is always "0" here; the sort flag is "1" when CommInfo.Env equals
        ' EXE_FLG_IRYOKIKAN and "2" otherwise, and both are handed to Common.getCodeList.
        If CommInfo.Env = SystemConfigConstants.EXE_FLG_IRYOKIKAN Then
            codeList = Common.getCodeList(code, "0", "1")
        Else
            codeList = Common.getCodeList(code, "0", "2")
        End If

        'リストをstringにコピーして返しす
        Dim codeArr As List(Of String) = New List(Of String)
        For i As Integer = 0 To codeList.Count - 1
            ' Only codeVlue is kept, as text and in the order getCodeList returns, and checkEqual
            ' compares against these strings exactly.
            codeArr.Add(codeList.Item(i).codeVlue.ToString)
        Next
        Return codeArr

    End Function

    ''' <summary>
    ''' チェックするためのコードリストを取得します。
    ''' </summary>
    ''' <param name="code">codeテーブルのコード</param>
    ''' <param name="displayFlg">表示フラグ</param>
    ''' <param name="sortFlg">ソート順フラグ</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getCheckTypeList(ByVal code As String, ByVal displayFlg As String, ByVal sortFlg As String) As List(Of String)

        Dim codeList As List(Of Common.codeProparties) = New List(Of Common.codeProparties)
        ' Same as the overload above, but the caller chooses both flags.
        codeList = Common.getCodeList(code, displayFlg, sortFlg)

        'リストをstringにコピーして返しす
        Dim codeArr As List(Of String) = New List(Of String)
        For i As Integer = 0 To codeList.Count - 1
            ' Converts each entry's codeVlue to a string so the result can go straight into a code
            ' check.
            codeArr.Add(codeList.Item(i).codeVlue.ToString)
        Next
        Return codeArr

    End Function

    ''' <summary>
    ''' Describes one field to check: CheckName fills the first message argument, CheckValue is what
    ''' every check reads, and CheckEra supplies the era code for WAREKI_CHECK. As a Structure
    ''' passed ByVal, the dispatcher works on its own copy.
    ''' </summary>
    Public Structure err_check_object
        Dim CheckId As String
        Dim CheckName As String
        Dim CheckValue As String
        Dim CheckEra As String
    End Structure

End Module
