' Groups code-kind identifier strings as public constants, each of the form CWBA plus three
' digits, so callers pick a kind of code by name instead of a literal.
Imports Microsoft.VisualBasic
''' <summary>
''' コード種別定数クラス
''' </summary>
Public Class CodeIdConstants

    ''CM_CODE_MASTER用

    Public Const TODOFUKEN_CD = "CWBA000"
    Public Const GENGO_CD = "CWBA001"
    Public Const KABETSU_CD = "CWBA002"
    Public Const BUNBEN_KUBUN_CD = "CWBA003"
    Public Const KANYU_SEIDO_KUBUN_CD = "CWBA004"
    Public Const HONNIN_KAZOKU_KUBUN_CD = "CWBA005"
    Public Const SIZAN_UMU_CD = "CWBA006"
    Public Const SHUSSANSU_CD = "CWBA007"
    Public Const SANKA_IRYO_HOSYO_SEIDO_CD = "CWBA008"
    Public Const TEISYUTSUSAKI_CD_ID = "CWBA009"

End Class
