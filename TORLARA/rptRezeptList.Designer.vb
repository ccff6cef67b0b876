Partial Public Class rptRezeptList
    Inherits GrapeCity.ActiveReports.SectionReport

    '帳票レイアウト
    Private Sub InitializeComponent()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sysdate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSeikyuYm = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSeikyuYm = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtHospitalName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtIryokikanCD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBunbenKikanCD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblFukushiNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtHokenNoFrom = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Tilde1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtHokenNoTo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBunbenKbn = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSeidoKbn = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTeisyutsusaki = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNinpuSimei = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSeinenYmdDisp = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShusanYmdDisp = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtZaitaiShusu = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShusansu = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNyuinNisu = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDairiUketorigaku = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBIKO = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        '
        'Label1
        '
        Me.Label1.Left = 4!
        Me.Label1.Text = "出産育児一時金請求書データ一覧表"
        Me.Label1.Top = 0!
        '
        'Label2
        '
        Me.Label2.Left = 8.9!
        Me.Label2.Text = "作成日"
        Me.Label2.Top = 0!
        '
        'sysdate
        '
        Me.sysdate.Left = 9.5!
        Me.sysdate.Top = 0!
        '
        'lblSeikyuYm
        '
        Me.lblSeikyuYm.Left = 0!
        Me.lblSeikyuYm.Text = "請求年月"
        Me.lblSeikyuYm.Top = 0.4!
        '
        'txtSeikyuYm
        '
        Me.txtSeikyuYm.Left = 1.2!
        Me.txtSeikyuYm.Top = 0.4!
        '
        'Label22
        '
        Me.Label22.Left = 0!
        Me.Label22.Text = "医療機関等名"
        Me.Label22.Top = 0.6!
        '
        'txtHospitalName
        '
        Me.txtHospitalName.Left = 1.2!
        Me.txtHospitalName.Top = 0.6!
        '
        'Label36
        '
        Me.Label36.Left = 4.6!
        Me.Label36.Text = "医療機関コード"
        Me.Label36.Top = 0.6!
        '
        'txtIryokikanCD
        '
        Me.txtIryokikanCD.Left = 5.8!
        Me.txtIryokikanCD.Top = 0.6!
        '
        'Label37
        '
        Me.Label37.Left = 7.4!
        Me.Label37.Text = "分娩機関管理番号"
        Me.Label37.Top = 0.6!
        '
        'txtBunbenKikanCD
        '
        Me.txtBunbenKikanCD.Left = 8.8!
        Me.txtBunbenKikanCD.Top = 0.6!
        '
        'lblFukushiNo
        '
        Me.lblFukushiNo.Left = 0!
        Me.lblFukushiNo.Text = "保険者番号"
        Me.lblFukushiNo.Top = 0.8!
        '
        'txtHokenNoFrom
        '
        Me.txtHokenNoFrom.Left = 1.2!
        Me.txtHokenNoFrom.Top = 0.8!
        '
        'Tilde1
        '
        Me.Tilde1.Left = 1.9!
        Me.Tilde1.Top = 0.8!
        '
        'txtHokenNoTo
        '
        Me.txtHokenNoTo.Left = 2.1!
        Me.txtHokenNoTo.Top = 0.8!
        '
        'Label38
        '
        Me.Label38.Left = 3.2!
        Me.Label38.Text = "分娩区分"
        Me.Label38.Top = 0.8!
        '
        'txtBunbenKbn
        '
        Me.txtBunbenKbn.Left = 4!
        Me.txtBunbenKbn.Top = 0.8!
        '
        'Label39
        '
        Me.Label39.Left = 5.2!
        Me.Label39.Text = "制度区分"
        Me.Label39.Top = 0.8!
        '
        'txtSeidoKbn
        '
        Me.txtSeidoKbn.Left = 6!
        Me.txtSeidoKbn.Top = 0.8!
        '
        'Label45
        '
        Me.Label45.Left = 7.4!
        Me.Label45.Text = "提出先"
        Me.Label45.Top = 0.8!
        '
        'txtTeisyutsusaki
        '
        Me.txtTeisyutsusaki.Left = 8!
        Me.txtTeisyutsusaki.Top = 0.8!
        '
        'Label3
        '
        Me.Label3.Left = 0!
        Me.Label3.Text = "提出先"
        Me.Label3.Top = 1.2!
        '
        'Label4
        '
        Me.Label4.Left = 0.8!
        Me.Label4.Text = "保険者番号"
        Me.Label4.Top = 1.2!
        '
        'Label5
        '
        Me.Label5.Left = 1.5!
        Me.Label5.Text = "記号"
        Me.Label5.Top = 1.2!
        '
        'Label6
        '
        Me.Label6.Left = 2.4!
        Me.Label6.Text = "番号"
        Me.Label6.Top = 1.2!
        '
        'Label7
        '
        Me.Label7.Left = 3.3!
        Me.Label7.Text = "妊婦氏名"
        Me.Label7.Top = 1.2!
        '
        'Label9
        '
        Me.Label9.Left = 4.6!
        Me.Label9.Text = "生年月日"
        Me.Label9.Top = 1.2!
        '
        'Label10
        '
        Me.Label10.Left = 5.6!
        Me.Label10.Text = "出産年月日"
        Me.Label10.Top = 1.2!
        '
        'Label11
        '
        Me.Label11.Left = 6.6!
        Me.Label11.Text = "在胎週数"
        Me.Label11.Top = 1.2!
        '
        'Label12
        '
        Me.Label12.Left = 7.1!
        Me.Label12.Text = "出産数"
        Me.Label12.Top = 1.2!
        '
        'Label13
        '
        Me.Label13.Left = 7.5!
        Me.Label13.Text = "分娩区分"
        Me.Label13.Top = 1.2!
        '
        'Label14
        '
        Me.Label14.Left = 8.1!
        Me.Label14.Text = "制度区分"
        Me.Label14.Top = 1.2!
        '
        'Label15
        '
        Me.Label15.Left = 8.7!
        Me.Label15.Text = "入院日数"
        Me.Label15.Top = 1.2!
        '
        'Label16
        '
        Me.Label16.Left = 9.2!
        Me.Label16.Text = "合計額"
        Me.Label16.Top = 1.2!
        '
        'Label17
        '
        Me.Label17.Left = 9.8!
        Me.Label17.Text = "代理受取額"
        Me.Label17.Top = 1.2!
        '
        'Label18
        '
        Me.Label18.Left = 10.4!
        Me.Label18.Text = "備考"
        Me.Label18.Top = 1.2!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.sysdate, Me.lblSeikyuYm, Me.txtSeikyuYm, Me.Label22, Me.txtHospitalName, Me.Label36, Me.txtIryokikanCD, Me.Label37, Me.txtBunbenKikanCD, Me.lblFukushiNo, Me.txtHokenNoFrom, Me.Tilde1, Me.txtHokenNoTo, Me.Label38, Me.txtBunbenKbn, Me.Label39, Me.txtSeidoKbn, Me.Label45, Me.txtTeisyutsusaki, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18})
        Me.PageHeader.Height = 1.45!
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "TEISYUTSUSAKI_DISP"
        Me.TextBox4.Left = 0!
        Me.TextBox4.Top = 0!
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "HOKENSHA_NO"
        Me.TextBox1.Left = 0.8!
        Me.TextBox1.Top = 0!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "HIHOKENSYA_KIGO"
        Me.TextBox2.Left = 1.5!
        Me.TextBox2.Top = 0!
        '
        'TextBox3
        '
        Me.TextBox3.DataField = "HIHOKENSYA_BNGO"
        Me.TextBox3.Left = 2.4!
        Me.TextBox3.Top = 0!
        '
        'txtNinpuSimei
        '
        Me.txtNinpuSimei.DataField = "NINPU_SIMEI"
        Me.txtNinpuSimei.Left = 3.3!
        Me.txtNinpuSimei.Top = 0!
        '
        'txtSeinenYmdDisp
        '
        Me.txtSeinenYmdDisp.DataField = "SEINEN_YMD_DISP"
        Me.txtSeinenYmdDisp.Left = 4.6!
        Me.txtSeinenYmdDisp.Top = 0!
        '
        'txtShusanYmdDisp
        '
        Me.txtShusanYmdDisp.DataField = "SHUSAN_YMD_DISP"
        Me.txtShusanYmdDisp.Left = 5.6!
        Me.txtShusanYmdDisp.Top = 0!
        '
        'txtZaitaiShusu
        '
        Me.txtZaitaiShusu.DataField = "ZAITAI_SHUSU"
        Me.txtZaitaiShusu.Left = 6.6!
        Me.txtZaitaiShusu.Top = 0!
        '
        'txtShusansu
        '
        Me.txtShusansu.DataField = "SHUSAN_SU"
        Me.txtShusansu.Left = 7.1!
        Me.txtShusansu.Top = 0!
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "BUNBEN_KBN_DISP"
        Me.TextBox5.Left = 7.5!
        Me.TextBox5.Top = 0!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "KANYUSEIDO_KBN_DISP"
        Me.TextBox6.Left = 8.1!
        Me.TextBox6.Top = 0!
        '
        'txtNyuinNisu
        '
        Me.txtNyuinNisu.DataField = "NYUIN_NISU"
        Me.txtNyuinNisu.Left = 8.7!
        Me.txtNyuinNisu.Top = 0!
        '
        'TextBox7
        '
        Me.TextBox7.DataField = "NINPU_GOKEIKIN"
        Me.TextBox7.Left = 9.2!
        Me.TextBox7.Top = 0!
        '
        'txtDairiUketorigaku
        '
        Me.txtDairiUketorigaku.DataField = "DAIRI_UKETORIGAK"
        Me.txtDairiUketorigaku.Left = 9.8!
        Me.txtDairiUketorigaku.Top = 0!
        '
        'txtBIKO
        '
        Me.txtBIKO.DataField = "BIKO"
        Me.txtBIKO.Left = 10.4!
        Me.txtBIKO.Top = 0!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox4, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.txtNinpuSimei, Me.txtSeinenYmdDisp, Me.txtShusanYmdDisp, Me.txtZaitaiShusu, Me.txtShusansu, Me.TextBox5, Me.TextBox6, Me.txtNyuinNisu, Me.TextBox7, Me.txtDairiUketorigaku, Me.txtBIKO})
        Me.Detail.Height = 0.2!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.2!
        '
        'rptRezeptList
        '
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
    End Sub

    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents sysdate As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblSeikyuYm As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblFukushiNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtSeikyuYm As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtHokenNoFrom As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Tilde1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtHospitalName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtNinpuSimei As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSeinenYmdDisp As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtZaitaiShusu As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBIKO As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents 現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents 全頁 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtDairiUketorigaku As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHokenNoTo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtSumShusanSu As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSumDairiuketoriGaku As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtShusansu As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtShusanYmdDisp As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line36 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line37 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line40 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox

End Class
