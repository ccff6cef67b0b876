' Holds the WM program's process-wide settings and selection state as Shared fields. The
' configuration fields are read from appSettings by key once, when the class is first used, so
' edits to the config file made while running are not picked up, and a key missing from the file
' leaves its field Nothing. The remaining fields start empty and are plain mutable state that
' other code sets and reads. WMCommon builds file names from KabetsuCd and IryoKikanCd, so those
' two must be filled before its file-name functions run.
Imports System.Configuration
Imports Publics.Share.Util

Public Class CommWMInfo
    Inherits CommInfo

    ''' <summary>
    ''' 診療報酬請求用定期接続:レセプトデータの格納先
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared MedicalInfoDirectory As String = ConfigurationManager.AppSettings("MedicalInfoDirectory")
    ''' <summary>
    ''' Key names here match the constants in SystemConfigWMConstants, so a renamed key must change
    ''' in both places and in the config file.
    ''' </summary>
    Public Shared MedicalInfoFileID As String = ConfigurationManager.AppSettings("MedicalInfoFileID")

    ''' <summary>
    ''' Root under which WMCommon places receipt files in one subdirectory per billing month.
    ''' </summary>
    Public Shared RezeptDataDirectory As String = ConfigurationManager.AppSettings("RezeptDataDirectory")

    'レポートデータ報告書の格納先
    Public Shared ReportDataDirectory As String = ConfigurationManager.AppSettings("ReportDataDirectory")

    ''' <summary>
    ''' Root for billing data; WMCommon appends the month and a destination suffix to it.
    ''' </summary>
    Public Shared SeikyuDataDirectory As String = ConfigurationManager.AppSettings("SeikyuDataDirectory")

    Public Shared ToiawaseInfoFileID As String = ConfigurationManager.AppSettings("ToiawaseInfoFileID")

    Public Shared ColorVersion As String = ConfigurationManager.AppSettings("ColorVersion")

    Public Shared WindowBaseColor_Main As String = ConfigurationManager.AppSettings("WindowBaseColor_Main")
    Public Shared WindowGroupTitleFontColor_Main As String = ConfigurationManager.AppSettings("WindowGroupTitleFontColor_Main")
    Public Shared WindowGroupFontColor_Main As String = ConfigurationManager.AppSettings("WindowGroupFontColor_Main")
    Public Shared ButtonFontColor_Main As String = ConfigurationManager.AppSettings("ButtonFontColor_Main")
    Public Shared ButtonBackColor_Main As String = ConfigurationManager.AppSettings("ButtonBackColor_Main")
    Public Shared TableColumnColor_Main As String = ConfigurationManager.AppSettings("TableColumnColor_Main")
    ''' <summary>
    ''' The key read here is TableHeaderFont_Main, without Color, matching
    ''' TABLE_HEADER_FONT_COLOR_MAIN; the _Sub field below reads TableHeaderFont_Sub the same way.
    ''' </summary>
    Public Shared TableHeaderFontColor_Main As String = ConfigurationManager.AppSettings("TableHeaderFont_Main")
    Public Shared TableRowColor_Main As String = ConfigurationManager.AppSettings("TableRowColor_Main")
    Public Shared TableFontColor_Main As String = ConfigurationManager.AppSettings("TableFontColor_Main")

    Public Shared WindowBaseColor_Sub As String = ConfigurationManager.AppSettings("WindowBaseColor_Sub")
    Public Shared WindowGroupTitleFontColor_Sub As String = ConfigurationManager.AppSettings("WindowGroupTitleFontColor_Sub")
    Public Shared WindowGroupFontColor_Sub As String = ConfigurationManager.AppSettings("WindowGroupFontColor_Sub")
    Public Shared ButtonFontColor_Sub As String = ConfigurationManager.AppSettings("ButtonFontColor_Sub")
    Public Shared ButtonBackColor_Sub As String = ConfigurationManager.AppSettings("ButtonBackColor_Sub")
    Public Shared TableColumnColor_Sub As String = ConfigurationManager.AppSettings("TableColumnColor_Sub")
    Public Shared TableHeaderFontColor_Sub As String = ConfigurationManager.AppSettings("TableHeaderFont_Sub")
    Public Shared TableRowColor_Sub As String = ConfigurationManager.AppSettings("TableRowColor_Sub")
    Public Shared TableFontColor_Sub As String = ConfigurationManager.AppSettings("TableFontColor_Sub")


    'CWBA009の都道府県コード
    Public Shared TodofukenCd As String = ""

    'CWBA009の都道府県名
    Public Shared TodofukenName As String = ""

    'CWBA009で選択した医療機関コード
    Public Shared IryoKikanCd As String = ""

    'CWBA009で選択した医療機関名
    Public Shared IryoKikanName As String = ""

    'CWBA009で選択した科別コード
    Public Shared KabetsuCd As String = ""

    'CWBA009で選択した科別名
    Public Shared KabetsuName As String = ""

    '分娩機関番号
    Public Shared BunbenKikanNo As String = ""

End Class
