' Describes every item on the request screen for input checks: a fixed index, a Japanese display
' label and the name of the screen control that holds it. RezeptDataEnum numbers the items 0 to
' 30, and the Items default property of SeikyuDataCheckObject uses such a number to pick the
' matching err_check_object field. On every read the getter stamps that field's CheckId with a
' control name and its CheckName with the label, so callers can walk all items by index instead of
' naming each field. The *_OBJ_ID constants hold the control names, with each date split into era,
' year, month and, for full dates, day controls.
Imports Publics.Share.Util.FormatCheckMod

Public Class SeikyuDataCheckConstants

#Region "チェック用パラメータ"
    '請求画面(報酬・給付)チェック用パラメータ 添字はRezeptDataEnumの内部値に対応
    Structure SeikyuDataCheckObject
        ''' <summary>
        ''' One descriptor per screen item. Items reaches each of these through its RezeptDataEnum
        ''' index, except REZE_SHIKIBETU_KBN, which has no enum member and no case there and is read
        ''' or written only by its field name.
        ''' </summary>
        Dim REZE_SHIKIBETU_KBN As err_check_object
        Dim REZE_TEISYUTSUSAKI_CD As err_check_object REM 提出先番号
        Dim REZE_HOKENSHA_NO As err_check_object REM 保険者番号
        Dim REZE_SEIKYU_YM As err_check_object REM 請求年月
        Dim REZE_BUNBEN_KBN As err_check_object
        Dim REZE_IRYOKIKAN_NO As err_check_object
        Dim REZE_BUNBENKANRI_NO As err_check_object
        Dim REZE_KANYUSEIDO_KBN As err_check_object
        Dim REZE_HON_KAZOK_KBN As err_check_object
        Dim REZE_HIHOKENSYA_KIGO As err_check_object
        Dim REZE_HIHOKENSYA_BNGO As err_check_object
        Dim REZE_NINPU_SIMEI As err_check_object
        Dim REZE_SEINEN_YMD As err_check_object
        Dim REZE_ZAITAI_SHUSU As err_check_object
        Dim REZE_SHUSAN_YMD As err_check_object
        Dim REZE_SHIZAN_UM As err_check_object
        Dim REZE_SHUSAN_SU As err_check_object
        Dim REZE_NYUIN_NISU As err_check_object
        Dim REZE_SANKAIRYO_BUNBENKBN As err_check_object
        Dim REZE_NYUIN_RYO As err_check_object
        Dim REZE_SITURYO_SAGAKU As err_check_object
        Dim REZE_BUNBENKAIJO_RYO As err_check_object
        Dim REZE_BUNBEN_RYO As err_check_object
        Dim REZE_SINSEIJI_HOIKURYO As err_check_object
        Dim REZE_KENSAYAKUZAI_RYO As err_check_object
        Dim REZE_SYOCHITEATE_RYO As err_check_object
        Dim REZE_SANKAIRYO_HOSYO As err_check_object
        Dim REZE_SONOTA As err_check_object
        Dim REZE_ICHIBUFUTAN_KIN As err_check_object
        Dim REZE_NINPU_GOKEIKIN As err_check_object
        Dim REZE_DAIRI_UKETORIGAK As err_check_object
        Dim REZE_BIKO As err_check_object

        'Indexの順序はEnam(_REZE)と同じ
        Default Property Items(ByVal Index As Integer) As err_check_object
            Get
                ' The getter writes CheckId and CheckName into the selected field before returning
                ' it, so those two members always come back with the fixed pair below, whatever
                ' the setter stored; other members keep their stored values. For example,
                ' Items(RezeptDataEnum.HOKENSHA_NO), that is Items(1), returns REZE_HOKENSHA_NO
                ' with CheckId txtHokenBango and CheckName 保険者番号. Because the getter assigns to
                ' fields, reading an item changes the structure it is called on.
                Select Case Index
                    ' Cases use enum members rather than raw numbers, so the mapping follows
                    ' RezeptDataEnum; renumbering the enum changes which item a stored integer
                    ' index reaches.
                    Case RezeptDataEnum.TEISYUTSUSAKI_CD
                        ' Most control names come from the *_OBJ_ID constants at the end of the
                        ' class, so renaming such a control on the screen means changing only its
                        ' constant.
                        REZE_TEISYUTSUSAKI_CD.CheckId = TEISYUTSUSAKI_CD_OBJ_ID
                        REZE_TEISYUTSUSAKI_CD.CheckName = "提出先番号"
                        Return REZE_TEISYUTSUSAKI_CD
                    Case RezeptDataEnum.HOKENSHA_NO
                        REZE_HOKENSHA_NO.CheckId = HOKENSHA_NO_OBJ_ID
                        REZE_HOKENSHA_NO.CheckName = "保険者番号"
                        Return REZE_HOKENSHA_NO
                    Case RezeptDataEnum.SEIKYU_YM
                        ' The three date items use string literals equal to SEIKYU_YM_OBJ_ID,
                        ' SEINEN_YMD_OBJ_ID and SHUSAN_YMD_OBJ_ID rather than the constants, so
                        ' each CheckId names the era control of its date, and a change to one of
                        ' those constants is not picked up here.
                        REZE_SEIKYU_YM.CheckId = "lblSeikyuGengo"
                        REZE_SEIKYU_YM.CheckName = "請求年月"
                        Return REZE_SEIKYU_YM
                    Case RezeptDataEnum.BUNBEN_KBN
                        REZE_BUNBEN_KBN.CheckId = BUNBEN_KBN_OBJ_ID
                        REZE_BUNBEN_KBN.CheckName = "分娩区分"
                        Return REZE_BUNBEN_KBN
                    Case RezeptDataEnum.IRYOKIKAN_NO
                        ' As with BUNBENKANRI_NO below, the CheckId is a literal equal to the
                        ' item's *_OBJ_ID constant rather than the constant itself, so both must
                        ' be edited together.
                        REZE_IRYOKIKAN_NO.CheckId = ""
                        REZE_IRYOKIKAN_NO.CheckName = "医療機関等番号"
                        Return REZE_IRYOKIKAN_NO
                    Case RezeptDataEnum.BUNBENKANRI_NO
                        REZE_BUNBENKANRI_NO.CheckId = ""
                        REZE_BUNBENKANRI_NO.CheckName = "分娩機関管理番号"
                        Return REZE_BUNBENKANRI_NO
                    Case RezeptDataEnum.KANYUSEIDO_KBN
                        REZE_KANYUSEIDO_KBN.CheckId = KANYUSEIDO_KBN_OBJ_ID
                        REZE_KANYUSEIDO_KBN.CheckName = "加入制度区分"
                        Return REZE_KANYUSEIDO_KBN
                    Case RezeptDataEnum.HON_KAZOK_KBN
                        REZE_HON_KAZOK_KBN.CheckId = HON_KAZOK_KBN_OBJ_ID
                        REZE_HON_KAZOK_KBN.CheckName = "本人・家族区分"
                        Return REZE_HON_KAZOK_KBN
                    Case RezeptDataEnum.HIHOKENSYA_KIGO
                        REZE_HIHOKENSYA_KIGO.CheckId = HIHOKENSYA_KIGO_OBJ_ID
                        REZE_HIHOKENSYA_KIGO.CheckName = "被保険者記号"
                        Return REZE_HIHOKENSYA_KIGO
                    Case RezeptDataEnum.HIHOKENSYA_BNGO
                        REZE_HIHOKENSYA_BNGO.CheckId = HIHOKENSYA_BNGO_OBJ_ID
                        REZE_HIHOKENSYA_BNGO.CheckName = "被保険者番号"
                        Return REZE_HIHOKENSYA_BNGO
                    Case RezeptDataEnum.NINPU_SIMEI
                        REZE_NINPU_SIMEI.CheckId = NINPU_SIMEI_OBJ_ID
                        REZE_NINPU_SIMEI.CheckName = "妊婦氏名"
                        Return REZE_NINPU_SIMEI
                    Case RezeptDataEnum.SEINEN_YMD
                        ' Same literal as SEINEN_YMD_OBJ_ID and SEINEN_NENGO_OBJ_ID; the check
                        ' names the era control, not the year, month or day controls.
                        REZE_SEINEN_YMD.CheckId = "cmbSeinenGengo"
                        REZE_SEINEN_YMD.CheckName = "生年月日"
                        Return REZE_SEINEN_YMD
                    Case RezeptDataEnum.ZAITAI_SHUSU
                        REZE_ZAITAI_SHUSU.CheckId = ZAITAI_SHUSU_OBJ_ID
                        REZE_ZAITAI_SHUSU.CheckName = "在胎週数"
                        Return REZE_ZAITAI_SHUSU
                    Case RezeptDataEnum.SHUSAN_YMD
                        REZE_SHUSAN_YMD.CheckId = "cmbShusanGengo"
                        REZE_SHUSAN_YMD.CheckName = "出産年月日"
                        Return REZE_SHUSAN_YMD
                    Case RezeptDataEnum.SHIZAN_UM
                        REZE_SHIZAN_UM.CheckId = SHIZAN_UM_OBJ_ID
                        REZE_SHIZAN_UM.CheckName = "死産有無"
                        Return REZE_SHIZAN_UM
                    Case RezeptDataEnum.SHUSAN_SU
                        REZE_SHUSAN_SU.CheckId = SHUSAN_SU_OBJ_ID
                        REZE_SHUSAN_SU.CheckName = "出産数"
                        Return REZE_SHUSAN_SU
                    Case RezeptDataEnum.NYUIN_NISU
                        REZE_NYUIN_NISU.CheckId = NYUIN_NISU_OBJ_ID
                        REZE_NYUIN_NISU.CheckName = "入院日数"
                        Return REZE_NYUIN_NISU
                    Case RezeptDataEnum.SANKAIRYO_BUNBENKBN
                        ' Same CheckName as SANKAIRYO_HOSYO at index 25; only the index and
                        ' CheckId (cmbSankaIryoSeido here) tell the two apart.
                        REZE_SANKAIRYO_BUNBENKBN.CheckId = SANKAIRYO_BUNBENKBN_OBJ_ID
                        REZE_SANKAIRYO_BUNBENKBN.CheckName = "産科医療補償制度"
                        Return REZE_SANKAIRYO_BUNBENKBN
                    Case RezeptDataEnum.NYUIN_RYO
                        REZE_NYUIN_RYO.CheckId = NYUIN_RYO_OBJ_ID
                        REZE_NYUIN_RYO.CheckName = "入院料"
                        Return REZE_NYUIN_RYO
                    Case RezeptDataEnum.SITURYO_SAGAKU
                        REZE_SITURYO_SAGAKU.CheckId = SITURYO_SAGAKU_OBJ_ID
                        REZE_SITURYO_SAGAKU.CheckName = "室料差額"
                        Return REZE_SITURYO_SAGAKU
                    Case RezeptDataEnum.BUNBENKAIJO_RYO
                        REZE_BUNBENKAIJO_RYO.CheckId = BUNBENKAIJO_RYO_OBJ_ID
                        REZE_BUNBENKAIJO_RYO.CheckName = "分娩介助料"
                        Return REZE_BUNBENKAIJO_RYO
                    Case RezeptDataEnum.BUNBEN_RYO
                        REZE_BUNBEN_RYO.CheckId = BUNBEN_RYO_OBJ_ID
                        REZE_BUNBEN_RYO.CheckName = "分娩料"
                        Return REZE_BUNBEN_RYO
                    Case RezeptDataEnum.SINSEIJI_HOIKURYO
                        REZE_SINSEIJI_HOIKURYO.CheckId = SINSEIJI_HOIKURYO_OBJ_ID
                        REZE_SINSEIJI_HOIKURYO.CheckName = "新生児管理保育料"
                        Return REZE_SINSEIJI_HOIKURYO
                    Case RezeptDataEnum.KENSAYAKUZAI_RYO
                        REZE_KENSAYAKUZAI_RYO.CheckId = KENSAYAKUZAI_RYO_OBJ_ID
                        REZE_KENSAYAKUZAI_RYO.CheckName = "検査・薬剤料"
                        Return REZE_KENSAYAKUZAI_RYO
                    Case RezeptDataEnum.SYOCHITEATE_RYO
                        REZE_SYOCHITEATE_RYO.CheckId = SYOCHITEATE_RYO_OBJ_ID
                        REZE_SYOCHITEATE_RYO.CheckName = "処置・手当料"
                        Return REZE_SYOCHITEATE_RYO
                    Case RezeptDataEnum.SANKAIRYO_HOSYO
                        REZE_SANKAIRYO_HOSYO.CheckId = SANKAIRYO_HOSYO_OBJ_ID
                        ' Shares its label with SANKAIRYO_BUNBENKBN at index 17, so anything that
                        ' reports by CheckName alone shows the same text for both; CheckId
                        ' txtSankaIryoHosyo differs.
                        REZE_SANKAIRYO_HOSYO.CheckName = "産科医療補償制度"
                        Return REZE_SANKAIRYO_HOSYO
                    Case RezeptDataEnum.SONOTA
                        REZE_SONOTA.CheckId = SONOTA_OBJ_ID
                        REZE_SONOTA.CheckName = "その他"
                        Return REZE_SONOTA
                    Case RezeptDataEnum.ICHIBUFUTAN_KIN
                        REZE_ICHIBUFUTAN_KIN.CheckId = ICHIBUFUTAN_KIN_OBJ_ID
                        REZE_ICHIBUFUTAN_KIN.CheckName = "一部負担金等"
                        Return REZE_ICHIBUFUTAN_KIN
                    Case RezeptDataEnum.NINPU_GOKEIKIN
                        REZE_NINPU_GOKEIKIN.CheckId = NINPU_GOKEIKIN_OBJ_ID
                        REZE_NINPU_GOKEIKIN.CheckName = "妊婦合計負担額"
                        Return REZE_NINPU_GOKEIKIN
                    Case RezeptDataEnum.DAIRI_UKETORIGAK
                        REZE_DAIRI_UKETORIGAK.CheckId = DAIRI_UKETORIGAK_OBJ_ID
                        REZE_DAIRI_UKETORIGAK.CheckName = "代理受取額"
                        Return REZE_DAIRI_UKETORIGAK
                    Case RezeptDataEnum.BIKO
                        REZE_BIKO.CheckId = BIKO_OBJ_ID
                        REZE_BIKO.CheckName = "備考"
                        Return REZE_BIKO
                    Case Else
                        ' Any index outside 0 to 30, for example 31 or -1, ends here. The
                        ' exception is NullReferenceException, not an index exception, so a caller
                        ' that guards out-of-range access must catch this type.
                        Throw New NullReferenceException
                End Select
            End Get
            Set(ByVal Value As err_check_object)
                ' The setter stores the whole Value in the field for the index. Its CheckId and
                ' CheckName last only until the next read, when the getter replaces them with the
                ' fixed pair.
                Select Case Index
                    Case RezeptDataEnum.TEISYUTSUSAKI_CD
                        ' Each case replaces exactly one field, so setting index 1 leaves
                        ' REZE_TEISYUTSUSAKI_CD and every other item unchanged.
                        REZE_TEISYUTSUSAKI_CD = Value
                    Case RezeptDataEnum.HOKENSHA_NO
                        REZE_HOKENSHA_NO = Value
                    Case RezeptDataEnum.SEIKYU_YM
                        REZE_SEIKYU_YM = Value
                    Case RezeptDataEnum.BUNBEN_KBN
                        REZE_BUNBEN_KBN = Value
                    Case RezeptDataEnum.IRYOKIKAN_NO
                        REZE_IRYOKIKAN_NO = Value
                    Case RezeptDataEnum.BUNBENKANRI_NO
                        REZE_BUNBENKANRI_NO = Value
                    Case RezeptDataEnum.KANYUSEIDO_KBN
                        REZE_KANYUSEIDO_KBN = Value
                    Case RezeptDataEnum.HON_KAZOK_KBN
                        REZE_HON_KAZOK_KBN = Value
                    Case RezeptDataEnum.HIHOKENSYA_KIGO
                        REZE_HIHOKENSYA_KIGO = Value
                    Case RezeptDataEnum.HIHOKENSYA_BNGO
                        REZE_HIHOKENSYA_BNGO = Value
                    Case RezeptDataEnum.NINPU_SIMEI
                        REZE_NINPU_SIMEI = Value
                    Case RezeptDataEnum.SEINEN_YMD
                        REZE_SEINEN_YMD = Value
                    Case RezeptDataEnum.ZAITAI_SHUSU
                        REZE_ZAITAI_SHUSU = Value
                    Case RezeptDataEnum.SHUSAN_YMD
                        REZE_SHUSAN_YMD = Value
                    Case RezeptDataEnum.SHIZAN_UM
                        REZE_SHIZAN_UM = Value
                    Case RezeptDataEnum.SHUSAN_SU
                        REZE_SHUSAN_SU = Value
                    Case RezeptDataEnum.NYUIN_NISU
                        REZE_NYUIN_NISU = Value
                    Case RezeptDataEnum.SANKAIRYO_BUNBENKBN
                        REZE_SANKAIRYO_BUNBENKBN = Value
                    Case RezeptDataEnum.NYUIN_RYO
                        REZE_NYUIN_RYO = Value
                    Case RezeptDataEnum.SITURYO_SAGAKU
                        REZE_SITURYO_SAGAKU = Value
                    Case RezeptDataEnum.BUNBENKAIJO_RYO
                        REZE_BUNBENKAIJO_RYO = Value
                    Case RezeptDataEnum.BUNBEN_RYO
                        REZE_BUNBEN_RYO = Value
                    Case RezeptDataEnum.SINSEIJI_HOIKURYO
                        REZE_SINSEIJI_HOIKURYO = Value
                    Case RezeptDataEnum.KENSAYAKUZAI_RYO
                        REZE_KENSAYAKUZAI_RYO = Value
                    Case RezeptDataEnum.SYOCHITEATE_RYO
                        REZE_SYOCHITEATE_RYO = Value
                    Case RezeptDataEnum.SANKAIRYO_HOSYO
                        REZE_SANKAIRYO_HOSYO = Value
                    Case RezeptDataEnum.SONOTA
                        REZE_SONOTA = Value
                    Case RezeptDataEnum.ICHIBUFUTAN_KIN
                        REZE_ICHIBUFUTAN_KIN = Value
                    Case RezeptDataEnum.NINPU_GOKEIKIN
                        REZE_NINPU_GOKEIKIN = Value
                    Case RezeptDataEnum.DAIRI_UKETORIGAK
                        REZE_DAIRI_UKETORIGAK = Value
                    Case RezeptDataEnum.BIKO
                        REZE_BIKO = Value
                    Case Else
                        ' An unknown index in the setter throws before anything is stored, so no
                        ' field changes.
                        Throw New NullReferenceException

                End Select
            End Set
        End Property
    End Structure
    '要素数
    Public Const SEIKYU_DATA_ALL_COUNT As Integer = 30

    ''' <summary>
    ''' データフォーマット定義
    ''' </summary>
    ''' <remarks>インデックスとして使用</remarks>
    Enum RezeptDataEnum
        ''' <summary>
        ''' Values run without gaps from 0 to 30 and each one has a case in both accessors of Items.
        ''' SEIKYU_DATA_ALL_COUNT is 30, equal to BIKO, the highest value, so a loop For i = 0 To
        ''' SEIKYU_DATA_ALL_COUNT visits all 31 indices, while a loop to SEIKYU_DATA_ALL_COUNT - 1
        ''' stops before BIKO.
        ''' </summary>
        TEISYUTSUSAKI_CD = 0 REM 提出先番号
        HOKENSHA_NO = 1 REM 保険者番号
        SEIKYU_YM = 2 REM 請求年月
        BUNBEN_KBN = 3 REM 分娩区分
        IRYOKIKAN_NO = 4 REM 医療機関等番号
        BUNBENKANRI_NO = 5 REM 分娩機関管理番号
        KANYUSEIDO_KBN = 6 REM 加入制度区分
        HON_KAZOK_KBN = 7 REM 本人・家族区分
        HIHOKENSYA_KIGO = 8 REM 被保険者記号
        HIHOKENSYA_BNGO = 9 REM 被保険者番号
        NINPU_SIMEI = 10 REM 妊婦氏名
        SEINEN_YMD = 11 REM 生年月日
        ZAITAI_SHUSU = 12 REM 在胎週数
        SHUSAN_YMD = 13 REM 出産年月日
        SHIZAN_UM = 14 REM 死産有無
        SHUSAN_SU = 15 REM 出産数
        NYUIN_NISU = 16 REM 入院日数
        SANKAIRYO_BUNBENKBN = 17 REM 産科医療補償制度
        NYUIN_RYO = 18 REM 入院料
        SITURYO_SAGAKU = 19 REM 室料差額
        BUNBENKAIJO_RYO = 20 REM 分娩介助料
        BUNBEN_RYO = 21 REM 分娩料
        SINSEIJI_HOIKURYO = 22 REM 新生児管理保育料
        KENSAYAKUZAI_RYO = 23 REM 検査・薬剤料
        SYOCHITEATE_RYO = 24 REM 処置・手当料
        SANKAIRYO_HOSYO = 25 REM 産科医療補償制度
        SONOTA = 26 REM その他
        ICHIBUFUTAN_KIN = 27 REM 一部負担金等
        NINPU_GOKEIKIN = 28 REM 妊婦合計負担額
        DAIRI_UKETORIGAK = 29 REM 代理受取額
        ''' <summary>
        ''' Adding an item after BIKO needs a new enum value, a field, a case in each accessor of
        ''' Items and a control constant; SEIKYU_DATA_ALL_COUNT equals this last value and would no
        ''' longer.
        ''' </summary>
        BIKO = 30 REM 備考
    End Enum

    ''' <summary>
    ''' Names of the screen controls for each item, copied into CheckId by Items.
    ''' SHIKIBETU_KBN_OBJ_ID has no enum member; the other names track RezeptDataEnum, plus extra
    ''' names for the parts of each date.
    ''' </summary>
    Public Const SHIKIBETU_KBN_OBJ_ID As String = ""
    Public Const TEISYUTSUSAKI_CD_OBJ_ID As String = "cmbTeisyutsusaki"
    Public Const HOKENSHA_NO_OBJ_ID As String = "txtHokenBango"
    ''' <summary>
    ''' The whole-month id equals the era id below, so the request month is identified by its era
    ''' control; the month is split into era, year (lblSeikyuNen) and month (lblSeikyuTuki) parts,
    ''' with no day part.
    ''' </summary>
    Public Const SEIKYU_YM_OBJ_ID As String = "lblSeikyuGengo"
    Public Const SEIKYU_NENGO_OBJ_ID As String = "lblSeikyuGengo"
    Public Const SEIKYU_NEN_OBJ_ID As String = "lblSeikyuNen"
    Public Const SEIKYU_TUKI_OBJ_ID As String = "lblSeikyuTuki"
    Public Const BUNBEN_KBN_OBJ_ID As String = "cmbBunbenKbn"
    Public Const IRYOKIKAN_NO_OBJ_ID As String = ""
    Public Const BUNBENKANRI_NO_OBJ_ID As String = ""
    Public Const KANYUSEIDO_KBN_OBJ_ID As String = "cmbSeidoKbn"
    Public Const HON_KAZOK_KBN_OBJ_ID As String = "cmbFamilyKbn"
    Public Const HIHOKENSYA_KIGO_OBJ_ID As String = "txtHiHokensyaKigo"
    Public Const HIHOKENSYA_BNGO_OBJ_ID As String = "txtHiHokensyaBango"
    Public Const NINPU_SIMEI_OBJ_ID As String = "txtNinpuSimei"
    ''' <summary>
    ''' Birth date follows the same pattern with a day part added: SEINEN_YMD_OBJ_ID repeats the era
    ''' id, and separate year, month and day controls follow.
    ''' </summary>
    Public Const SEINEN_YMD_OBJ_ID As String = "cmbSeinenGengo"
    Public Const SEINEN_NENGO_OBJ_ID As String = "cmbSeinenGengo"
    Public Const SEINEN_NEN_OBJ_ID As String = "txtSeinenYear"
    Public Const SEINEN_TUKI_OBJ_ID As String = "txtSeinenMonth"
    Public Const SEINEN_HI_OBJ_ID As String = "txtSeinenDay"
    Public Const ZAITAI_SHUSU_OBJ_ID As String = "txtZaitaiShu"
    ''' <summary>
    ''' Delivery date uses the same four-part pattern as the birth date, its whole-date id again
    ''' equal to the era id.
    ''' </summary>
    Public Const SHUSAN_YMD_OBJ_ID As String = "cmbShusanGengo"
    Public Const SHUSAN_NENGO_OBJ_ID As String = "cmbShusanGengo"
    Public Const SHUSAN_NEN_OBJ_ID As String = "txtShusanYear"
    Public Const SHUSAN_TUKI_OBJ_ID As String = "txtShusanMonth"
    Public Const SHUSAN_HI_OBJ_ID As String = "txtShusanDay"
    Public Const SHIZAN_UM_OBJ_ID As String = "cmbSizanUm"
    Public Const SHUSAN_SU_OBJ_ID As String = "cmbShussanVol"
    Public Const NYUIN_NISU_OBJ_ID As String = "txtNyuinNisu"
    ''' <summary>
    ''' The obstetric compensation scheme has two controls: this one for SANKAIRYO_BUNBENKBN and
    ''' txtSankaIryoHosyo for SANKAIRYO_HOSYO.
    ''' </summary>
    Public Const SANKAIRYO_BUNBENKBN_OBJ_ID As String = "cmbSankaIryoSeido"
    Public Const NYUIN_RYO_OBJ_ID As String = "txtNyuinRyou"
    Public Const SITURYO_SAGAKU_OBJ_ID As String = "txtSituryoSagaku"
    Public Const BUNBENKAIJO_RYO_OBJ_ID As String = "txtBunbenKaijoRyou"
    Public Const BUNBEN_RYO_OBJ_ID As String = "txtBunbenRyou"
    Public Const SINSEIJI_HOIKURYO_OBJ_ID As String = "txtSinseiKanriHoiku"
    Public Const KENSAYAKUZAI_RYO_OBJ_ID As String = "txtKensaYakzaiRyo"
    Public Const SYOCHITEATE_RYO_OBJ_ID As String = "txtSyochTeateRyou"
    Public Const SANKAIRYO_HOSYO_OBJ_ID As String = "txtSankaIryoHosyo"
    Public Const SONOTA_OBJ_ID As String = "txtSonota"
    Public Const ICHIBUFUTAN_KIN_OBJ_ID As String = "txtIchibuFutanKin"
    Public Const NINPU_GOKEIKIN_OBJ_ID As String = "txtGokeiFutan"
    Public Const DAIRI_UKETORIGAK_OBJ_ID As String = "txtDairiJyuriGaku"
    Public Const BIKO_OBJ_ID As String = "txtBiko"

#End Region

End Class
