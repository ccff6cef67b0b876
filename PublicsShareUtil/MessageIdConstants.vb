''' <summary>
''' Holds the message IDs as string constants, grouped by level, for use as keys into the message
''' table that Message.GetMessage loads from the message file. Each ID must match the ID of a row
''' that is not flagged deleted, or GetMessage throws. The final letter is what
''' LogComposer.FormatLogLvl reads: I, W, E and D give [INFO], [WARNING], [ERROR] and [DEBUG]. When
''' values are passed with an ID, their count must equal that row's MsgSub, and they replace the
''' marks ｛0｝ to ｛3｝ in its text.
''' </summary>
Public Class MessageIdConstants
    'Info
    Public Const APPLICATION_START_LOG_ID As String = "MWMA0001I"
    ''' <summary>
    ''' Info, warning and error IDs share one four-digit numbering, so MWMA0002I and MWMA0002W are
    ''' separate keys told apart only by their final letter.
    ''' </summary>
    Public Const APPLICATION_END_LOG_ID As String = "MWMA0002I"
    Public Const WORK_START_LOG_ID As String = "MWMA0003I"
    Public Const WORK_END_LOG_ID As String = "MWMA0004I"
    Public Const DISPLAY_MOVE_LOG_ID As String = "MWMA0005I"
    Public Const FILE_MAKE_OK_INFO_ID As String = "MWMA0006I"
    Public Const WORK_CANSEL_LOG_ID As String = "MWMA0007I"
    Public Const WORK_FINISH_LOG_ID As String = "MWMA0008I"
    'Warning
    Public Const FILE_NOT_FOUND_WARNING As String = "MWMA0002W"
    ''' <summary>
    ''' The warning constants start at MWMA0002W. None of them uses MWMA0001W.
    ''' </summary>
    Public Const DELETE_SELECTED_DATA_WARNING As String = "MWMA0003W"
    Public Const DISP_DATA_CONTROL_WARNING As String = "MWMA0004W"
    Public Const PG_ALREADEY_EXECUTED As String = "MWMA0005W"
    'Error
    Public Const HISSU_ERROR_MESSAGE_ID As String = "MWMA0001E"
    ''' <summary>
    ''' MWMA0001E to MWMA0016E run without gaps, one number for each kind of input check.
    ''' </summary>
    Public Const MIN_LENGTH_ERROR_MESSAGE_ID As String = "MWMA0002E"
    Public Const FIXED_LENGTH_ERROR_MESSAGE_ID As String = "MWMA0003E"
    Public Const MAX_LENGTH_ERROR_MESSAGE_ID As String = "MWMA0004E"
    Public Const HANKAKU_ERROR_MESSAGE_ID As String = "MWMA0005E"
    Public Const ZENKAKU_ERROR_MESSAGE_ID As String = "MWMA0006E"
    Public Const NUMBER_ERROR_MESSAGE_ID As String = "MWMA0007E"
    Public Const ALPHA_NUM_ERROR_MESSAGE_ID As String = "MWMA0008E"
    Public Const ZENKAKU_KANA_ERROR_MESSAGE_ID As String = "MWMA0009E"
    Public Const SEIREKI_ERROR_MESSAGE_ID As String = "MWMA0010E"
    Public Const WAREKI_ERROR_MESSAGE_ID As String = "MWMA0011E"
    Public Const BREAK_ERROR_MESSAGE_ID As String = "MWMA0012E"
    Public Const HANKAKU_KANMA_ERROR_MESSAGE_ID As String = "MWMA0013E"
    Public Const GAIJI_ERROR_MESSAGE_ID As String = "MWMA0014E"
    Public Const VALUE_BETWEEN_ERROR_MESSAGE_ID As String = "MWMA0015E"
    Public Const CODE_ERROR_MESSAGE_ID As String = "MWMA0016E"

    ''' <summary>
    ''' The numbers are not contiguous. 0017E to 0021E and 0024E to 0025E have no constant here.
    ''' </summary>
    Public Const FROM_TO_MINYURYOKU_ERROR_MESSAGE_ID As String = "MWMA0022E"
    Public Const FROM_TO_KANKEI_ERROR_MESSAGE_ID As String = "MWMA0023E"

    Public Const EDIT_SELECTED_CHECK_ERROR__MESSAGE_ID As String = "MWMA0026E"
    Public Const DELETE_SELECTED_CHECK_ERROR__MESSAGE_ID As String = "MWMA0027E"

    Public Const ALL_ZENKAKU_ALL_HANKAKU_ERROR_MESSAGE_ID As String = "MWMA0028E"
    Public Const MIN_LENGTH_BYTE_ERROR_MESSAGE_ID As String = "MWMA0029E"
    'Error
    Public Const SOKAN_01_ERROR_MESSAGE_ID As String = "MWMA0201E"
    ''' <summary>
    ''' SOKAN_nn always maps to MWMA02nnE, so SOKAN_05 is MWMA0205E. This keeps the 02xx numbers
    ''' apart from the 00xx errors above.
    ''' </summary>
    Public Const SOKAN_02_ERROR_MESSAGE_ID As String = "MWMA0202E"
    Public Const SOKAN_03_ERROR_MESSAGE_ID As String = "MWMA0203E"
    Public Const SOKAN_04_ERROR_MESSAGE_ID As String = "MWMA0204E"
    Public Const SOKAN_05_ERROR_MESSAGE_ID As String = "MWMA0205E"
    Public Const SOKAN_06_ERROR_MESSAGE_ID As String = "MWMA0206E"
    Public Const SOKAN_07_ERROR_MESSAGE_ID As String = "MWMA0207E"
    Public Const SOKAN_08_ERROR_MESSAGE_ID As String = "MWMA0208E"
    Public Const SOKAN_09_ERROR_MESSAGE_ID As String = "MWMA0209E"
    Public Const SOKAN_10_ERROR_MESSAGE_ID As String = "MWMA0210E"
    Public Const SOKAN_11_ERROR_MESSAGE_ID As String = "MWMA0211E"
    Public Const SOKAN_12_ERROR_MESSAGE_ID As String = "MWMA0212E"
    Public Const SOKAN_13_ERROR_MESSAGE_ID As String = "MWMA0213E"
    Public Const SOKAN_14_ERROR_MESSAGE_ID As String = "MWMA0214E"
    Public Const SOKAN_15_ERROR_MESSAGE_ID As String = "MWMA0215E"
    Public Const SOKAN_16_ERROR_MESSAGE_ID As String = "MWMA0216E"
    Public Const SOKAN_17_ERROR_MESSAGE_ID As String = "MWMA0217E"
    Public Const SOKAN_18_ERROR_MESSAGE_ID As String = "MWMA0218E"
    Public Const SOKAN_19_ERROR_MESSAGE_ID As String = "MWMA0219E"
    Public Const SOKAN_20_ERROR_MESSAGE_ID As String = "MWMA0220E"
    Public Const SOKAN_21_ERROR_MESSAGE_ID As String = "MWMA0221E"
    Public Const SOKAN_22_ERROR_MESSAGE_ID As String = "MWMA0222E"
    Public Const SOKAN_23_ERROR_MESSAGE_ID As String = "MWMA0223E"
    Public Const SOKAN_24_ERROR_MESSAGE_ID As String = "MWMA0224E"
    Public Const SOKAN_25_ERROR_MESSAGE_ID As String = "MWMA0225E"
    Public Const SOKAN_26_ERROR_MESSAGE_ID As String = "MWMA0226E"
    Public Const SOKAN_27_ERROR_MESSAGE_ID As String = "MWMA0227E"
    Public Const SOKAN_28_ERROR_MESSAGE_ID As String = "MWMA0228E"
    Public Const SOKAN_29_ERROR_MESSAGE_ID As String = "MWMA0229E"
    Public Const SOKAN_30_ERROR_MESSAGE_ID As String = "MWMA0230E"
    Public Const SOKAN_31_ERROR_MESSAGE_ID As String = "MWMA0231E"
    Public Const SOKAN_32_ERROR_MESSAGE_ID As String = "MWMA0232E"
    Public Const SOKAN_33_ERROR_MESSAGE_ID As String = "MWMA0233E"
    Public Const SOKAN_34_ERROR_MESSAGE_ID As String = "MWMA0234E"
    Public Const SOKAN_35_ERROR_MESSAGE_ID As String = "MWMA0235E"
    ''' <summary>
    ''' SOKAN_36, MWMA0236E, is the highest number in the 02xx range.
    ''' </summary>
    Public Const SOKAN_36_ERROR_MESSAGE_ID As String = "MWMA0236E"

    ''' <summary>
    ''' 9999E stands apart from the numbered ranges above.
    ''' </summary>
    Public Const SYSTEM_ERROR_MESSAGE_ID As String = "MWMA9999E"

    ''' <summary>
    ''' デバックログ処理開始MESSAGE_ID
    ''' </summary>
    ''' <remarks>デバックログ処理開始MESSAGE_ID</remarks>
    Public Const DEBUG_WORK_START_LOG_ID As String = "MWMA0001D"
    ''' <summary>
    ''' デバックログ処理終了MESSAGE_ID
    ''' </summary>
    ''' <remarks>デバックログ処理終了MESSAGE_ID</remarks>
    Public Const DEBUG_WORK_END_LOG_ID As String = "MWMA0002D"
End Class
