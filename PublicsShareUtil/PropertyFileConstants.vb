''' <summary>
''' Names three property files, code master, file info and job info, as compile-time string
''' constants.
''' </summary>
Public Class PropertyFileConstants

    'コードマスタープロパティ名
    Public Const CODE_MASTER_PROPERTIES As String = "CodeMaster.properties"

    'ファイル情報プロパティ名
    Public Const FILE_INFO_PROPERTIES As String = "FileInfo.properties"

    'ジョブ情報プロパティ名
    Public Const JOB_INFO_PROPERTIES As String = "JobInfo.properties"

End Class
