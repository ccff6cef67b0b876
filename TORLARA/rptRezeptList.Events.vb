' Fills the report's page header once: it stamps today's date via GetWareki_JDISP_YMD_S, reformats
' the billing year-month, shows the range separator, and swaps three code fields for names looked
' up with getCodeName. The data-fetch, data-source and footer handlers are empty.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Imports Publics.Share.Util.Common
Imports Publics.Share.WM.Util

Partial Public Class rptRezeptList
    Inherits GrapeCity.ActiveReports.SectionReport

    '帳票データソースのセット
    Private Sub rptRezeptList_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

    End Sub

    'ページヘッダー
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' Header text boxes are overwritten in place, so the flag limits this to the first header
        ' format; running it again would pass already-converted text back into the converters and
        ' lookups.
        If Not pageHeaderFlg Then
            '作成年月日
            sysdate.Text = GetWareki_JDISP_YMD_S(Now.ToString("yyyyMMdd"))

            '請求年月
            Dim wkStr As String = txtSeikyuYm.Text
            If Not isEmpty(wkStr) Then
                txtSeikyuYm.Text = GetDISP_GYYMM(wkStr)
            End If

            '証番号最小最大設定
            Tilde1.Text = blank
            ' The separator appears only when both bounds are filled; with one bound or none it
            ' stays blank.
            If Not isEmpty(txtHokenNoFrom.Text) And Not isEmpty(txtHokenNoTo.Text) Then
                Tilde1.Text = Tilde
            End If

            '提出先
            wkStr = txtTeisyutsusaki.Text
            If Not isEmpty(wkStr) Then
                Dim strName As String = getCodeName("CWBA009", wkStr, "1", "1")
                txtTeisyutsusaki.Text = strName
            End If

            '制度区分
            Dim seidoKbn As String = txtSeidoKbn.Text
            If Not isEmpty(seidoKbn) Then
                Dim strName As String = getCodeName("CWBA004", seidoKbn, "1", "2")
                txtSeidoKbn.Text = strName
            End If

            '分娩区分
            Dim bunbenKbn As String = txtBunbenKbn.Text
            If Not isEmpty(bunbenKbn) Then
                Dim strName As String = getCodeName("CWBA003", bunbenKbn, "0", "1")
                txtBunbenKbn.Text = strName
            End If

            ' Set only after every conversion above has run.
            pageHeaderFlg = True
        End If
    End Sub

    '帳票印刷時
    Private Sub rptRezeptList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataSourceChanged

    End Sub

    'ページフッター
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

    End Sub

End Class
