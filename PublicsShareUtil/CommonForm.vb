''' <summary>
''' 共通フォーム。業務画面（メニュー、登録・訂正、検索、請求データ作成、医療機関等基本情報）の基底クラス。
''' </summary>
Public Class CommonForm
    Inherits System.Windows.Forms.Form

End Class
