''' <summary>
''' レセプトファイル定義Constants
''' </summary>
''' <remarks></remarks>
Public Class RezeptFileDefConstants

    ''' <summary> 請求区分 </summary>
    Public Const SEIKYU_KUBUN As String = "2"

    ''' <summary>
    ''' レセプトデータ項目
    ''' </summary>
    ''' <remarks></remarks>
    Enum RezeptDataEnum
        ''' <summary>
        ''' Members take implicit values from 0 in declaration order, so TEISYUTSUSAKI_CD is 0, the
        ''' same number as WMCommon.TEISYUTU_CD_POSITION. Inserting or reordering members shifts
        ''' every later value away from the WMCommon position constants.
        ''' </summary>
        TEISYUTSUSAKI_CD
        ''' <summary>
        ''' Each member name equals the text of the string constant with the same name below. For
        ''' example, RezeptDataEnum.HOKENSHA_NO.ToString() gives "HOKENSHA_NO".
        ''' </summary>
        HOKENSHA_NO
        SEIKYU_YM
        BUNBEN_KBN
        IRYOKIKAN_NO
        BUNBENKANRI_NO
        KANYUSEIDO_KBN
        HON_KAZOK_KBN
        HIHOKENSYA_KIGO
        HIHOKENSYA_BNGO
        NINPU_SIMEI
        SEINEN_YMD
        ZAITAI_SHUSU
        SHUSAN_YMD
        SHIZAN_UM
        ''' <summary>
        ''' Value 15, equal to WMCommon.SYUSAN_SU_POSITION, where the name is spelled SYUSAN.
        ''' </summary>
        SHUSAN_SU
        NYUIN_NISU
        SANKAIRYO_BUNBENKBN
        ''' <summary>
        ''' NYUIN_RYO (18) through SONOTA (26) are the charge items that the string constants below
        ''' document in yen.
        ''' </summary>
        NYUIN_RYO
        SITURYO_SAGAKU
        BUNBENKAIJO_RYO
        BUNBEN_RYO
        SINSEIJI_HOIKURYO
        KENSAYAKUZAI_RYO
        SYOCHITEATE_RYO
        SANKAIRYO_HOSYO
        SONOTA
        ICHIBUFUTAN_KIN
        ''' <summary>
        ''' NINPU_GOKEIKIN is 28, directly before DAIRI_UKETORIGAK at 29. Both are documented in yen
        ''' below.
        ''' </summary>
        NINPU_GOKEIKIN
        ''' <summary>
        ''' Value 29, equal to WMCommon.DAIRIUKETORI_GAKU_POSITION, whose name is spelled
        ''' differently.
        ''' </summary>
        DAIRI_UKETORIGAK
        ''' <summary>
        ''' BIKO is last at 30, giving 31 members. TEISYUTSUSAKI_DISP, SHIKIBETU_KBN and the _DISP
        ''' string keys below have no member here, so not every key maps to a position.
        ''' </summary>
        BIKO
    End Enum


    ''' <summary>
    ''' 提出先名コード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TEISYUTSUSAKI_DISP As String = "TEISYUTSUSAKI_DISP"

    ''' <summary>
    ''' 識別コード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SHIKIBETU_KBN As String = "SHIKIBETU_KBN"

    ''' <summary>
    ''' 提出先コード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TEISYUTSUSAKI_CD As String = "TEISYUTSUSAKI_CD"

    ''' <summary>
    ''' 保険者番号
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HOKENSHA_NO As String = "HOKENSHA_NO"

    ''' <summary>
    ''' 請求年月
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEIKYU_YM As String = "SEIKYU_YM"

    ''' <summary>
    ''' 分娩区分コード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BUNBEN_KBN As String = "BUNBEN_KBN"

    ''' <summary>
    ''' 分娩区分名コード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BUNBEN_KBN_DISP As String = "BUNBEN_KBN_DISP"

    ''' <summary>
    ''' 医療機関の番号
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IRYOKIKAN_NO As String = "IRYOKIKAN_NO"

    ''' <summary>
    ''' 分娩管理番号
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BUNBENKANRI_NO As String = "BUNBENKANRI_NO"

    ''' <summary>
    ''' 加入制度区分
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KANYUSEIDO_KBN As String = "KANYUSEIDO_KBN"

    ''' <summary>
    ''' 加入制度区分名
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KANYUSEIDO_KBN_DISP As String = "KANYUSEIDO_KBN_DISP"

    ''' <summary>
    ''' 本人家族区分
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HON_KAZOK_KBN As String = "HON_KAZOK_KBN"

    ''' <summary>
    ''' 本人家族区分名
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HON_KAZOK_KBN_DISP As String = "HON_KAZOK_KBN_DISP"

    ''' <summary>
    ''' 被保険者の証記号
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HIHOKENSYA_KIGO As String = "HIHOKENSYA_KIGO"

    ''' <summary>
    ''' 被保険者の証番号
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HIHOKENSYA_BNGO As String = "HIHOKENSYA_BNGO"

    ''' <summary>
    ''' 認定を受けている者の氏名
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NINPU_SIMEI As String = "NINPU_SIMEI"

    ''' <summary>
    ''' 生年月日
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEINEN_YMD As String = "SEINEN_YMD"

    ''' <summary>
    ''' 生年月日名
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEINEN_YMD_DISP As String = "SEINEN_YMD_DISP"

    ''' <summary>
    ''' 在胎週数
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZAITAI_SHUSU As String = "ZAITAI_SHUSU"

    ''' <summary>
    ''' 出産年月日
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SHUSAN_YMD As String = "SHUSAN_YMD"

    ''' <summary>
    ''' 出産年月日名
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SHUSAN_YMD_DISP As String = "SHUSAN_YMD_DISP"

    ''' <summary>
    ''' 死産の有無
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SHIZAN_UM As String = "SHIZAN_UM"

    ''' <summary>
    ''' 死産の有無
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SHIZAN_UM_DISP As String = "SHIZAN_UM_DISP"

    ''' <summary>
    ''' 出産の種類
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SHUSAN_SU As String = "SHUSAN_SU"

    ''' <summary>
    ''' 入院日数
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NYUIN_NISU As String = "NYUIN_NISU"

    ''' <summary>
    ''' 産科医療保障制度分娩区分
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SANKAIRYO_BUNBENKBN As String = "SANKAIRYO_BUNBENKBN"

    ''' <summary>
    ''' 産科医療保障制度分娩区分名
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SANKAIRYO_BUNBENKBN_DISP As String = "SANKAIRYO_BUNBENKBN_DISP"

    ''' <summary>
    ''' 入院料(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NYUIN_RYO As String = "NYUIN_RYO"

    ''' <summary>
    ''' 室料差額(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SITURYO_SAGAKU As String = "SITURYO_SAGAKU"

    ''' <summary>
    ''' 分娩介助料(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BUNBENKAIJO_RYO As String = "BUNBENKAIJO_RYO"

    ''' <summary>
    ''' 分娩料(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BUNBEN_RYO As String = "BUNBEN_RYO"

    ''' <summary>
    ''' 新生児管理保育料(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SINSEIJI_HOIKURYO As String = "SINSEIJI_HOIKURYO"

    ''' <summary>
    ''' 検査・薬剤料(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KENSAYAKUZAI_RYO As String = "KENSAYAKUZAI_RYO"

    ''' <summary>
    ''' 処置手当料(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SYOCHITEATE_RYO As String = "SYOCHITEATE_RYO"

    ''' <summary>産科医療保証制度への納付額</summary>
    ''' <remarks></remarks>
    Public Const SANKAIRYO_HOSYO As String = "SANKAIRYO_HOSYO"

    ''' <summary>
    ''' その他(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SONOTA As String = "SONOTA"

    ''' <summary>
    ''' 一部負担金(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ICHIBUFUTAN_KIN As String = "ICHIBUFUTAN_KIN"

    ''' <summary>
    ''' 認定を受けている者の合計金額(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NINPU_GOKEIKIN As String = "NINPU_GOKEIKIN"

    ''' <summary>
    ''' 代理受取額(円)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DAIRI_UKETORIGAK As String = "DAIRI_UKETORIGAK"

    ''' <summary>
    ''' 備考
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BIKO As String = "BIKO"

End Class
