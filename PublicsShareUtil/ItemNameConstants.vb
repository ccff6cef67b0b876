''' <summary>
''' Holds the Japanese display labels used as item names: three for search criteria (prefecture,
''' department, submission destination number), then labels for record fields such as insurer
''' number, billing year-month, institution number and name, the insured person's symbol and number,
''' the pregnant woman's name, delivery date and counts, and the fee lines from hospitalization fee
''' through proxy-received amount and remarks, plus a from/to pair for an insurer-number range.
''' SANKAIRYO_BUNBENKBN_ITEM_NAME and SANKAIRYO_HOSYO_ITEM_NAME carry identical text, so a lookup by
''' label text cannot tell them apart. Being Const, each value is copied into calling assemblies at
''' compile time, so callers must be rebuilt after a change.
''' </summary>
Public Class ItemNameConstants

    '検索条件項目名

    '都道府県
    Public Const TODOFUKEN_ITEM_NAME As String = "都道府県"
    '科別
    Public Const KABETSU_ITEM_NAME As String = "科別"
    '提出先番号
    Public Const TEISYUTUSAKI_CD_ITEM_NAME As String = "提出先番号"

    '項目名
    '交換情報識別区分
    Public Const SHIKIBETU_KBN_ITEM_NAME As String = "交換情報識別区分"
    '保険者番号
    Public Const HOKENSHA_NO_ITEM_NAME As String = "保険者番号"
    '請求年月
    Public Const SEIKYU_YM_ITEM_NAME As String = "請求年月"
    '分娩区分
    Public Const BUNBEN_KBN_ITEM_NAME As String = "分娩区分"
    '医療機関等番号
    Public Const IRYOKIKAN_NO_ITEM_NAME As String = "医療機関等番号"
    '医療機関等名称
    Public Const IRYOKIKAN_NAME_ITEM_NAME As String = "医療機関等名称"
    '分娩機関管理番号
    Public Const BUNBENKANRI_NO_ITEM_NAME As String = "分娩機関管理番号"
    '加入制度区分
    Public Const KANYUSEIDO_KBN_ITEM_NAME As String = "加入制度区分"
    '本人・家族区分
    Public Const HON_KAZOK_KBN_ITEM_NAME As String = "本人・家族区分"
    '被保険者記号
    Public Const HIHOKENSYA_KIGO_ITEM_NAME As String = "被保険者記号"
    '被保険者番号
    Public Const HIHOKENSYA_BNGO_ITEM_NAME As String = "被保険者番号"
    '妊婦氏名
    Public Const NINPU_SIMEI_ITEM_NAME As String = "妊婦氏名"
    '生年月日
    Public Const SEINEN_YMD_ITEM_NAME As String = "生年月日"
    '在胎週数
    Public Const ZAITAI_SHUSU_ITEM_NAME As String = "在胎週数"
    '出産年月日
    Public Const SHUSAN_YMD_ITEM_NAME As String = "出産年月日"
    '死産有無
    Public Const SHIZAN_UM_ITEM_NAME As String = "死産有無"
    '出産数
    Public Const SHUSAN_SU_ITEM_NAME As String = "出産数"
    '入院日数
    Public Const NYUIN_NISU_ITEM_NAME As String = "入院日数"
    '産科医療補償制度
    Public Const SANKAIRYO_BUNBENKBN_ITEM_NAME As String = "産科医療補償制度"

    '入院料
    Public Const NYUIN_RYO_ITEM_NAME As String = "入院料"
    '室料差額
    Public Const SITURYO_SAGAKU_ITEM_NAME As String = "室料差額"
    '分娩介助料
    Public Const BUNBENKAIJO_RYO_ITEM_NAME As String = "分娩介助料"
    '分娩料
    Public Const BUNBEN_RYO_ITEM_NAME As String = "分娩料"
    '新生児管理保育料
    Public Const SINSEIJI_HOIKURYO_ITEM_NAME As String = "新生児管理保育料"
    '検査・薬剤料
    Public Const KENSAYAKUZAI_RYO_ITEM_NAME As String = "検査・薬剤料"
    '処置・手当料
    Public Const SYOCHITEATE_RYO_ITEM_NAME As String = "処置・手当料"
    '産科医療補償制度
    Public Const SANKAIRYO_HOSYO_ITEM_NAME As String = "産科医療補償制度"
    'その他
    Public Const SONOTA_ITEM_NAME As String = "その他"
    '一部負担金等
    Public Const ICHIBUFUTAN_KIN_ITEM_NAME As String = "一部負担金等"
    '妊婦合計負担額
    Public Const NINPU_GOKEIKIN_ITEM_NAME As String = "妊婦合計負担額"
    '代理受取額
    Public Const DAIRI_UKETORIGAK_ITEM_NAME As String = "代理受取額"
    '備考
    Public Const BIKO_ITEM_NAME As String = "備考"

    '保険者番号(自)
    Public Const HOKENSHA_NO_ITEM_NAME_FROM As String = "保険者番号(自)"
    '保険者番号(至)
    Public Const HOKENSHA_NO_ITEM_NAME_TO As String = "保険者番号(至)"

End Class
