<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchData
    Inherits Publics.Share.Util.CommonForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchData))
        Me.gpbJyoken = New System.Windows.Forms.GroupBox()
        Me.cmbTeisyutsusaki = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSeidoKbn = New System.Windows.Forms.ComboBox()
        Me.cmbBunbenKbn = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSeikyuGengo = New System.Windows.Forms.ComboBox()
        Me.cmbSeikyuNen = New System.Windows.Forms.ComboBox()
        Me.cmbSeikyuTuki = New System.Windows.Forms.ComboBox()
        Me.lblSeikyuTuki = New System.Windows.Forms.Label()
        Me.lblSeikyuNen = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtHokenshaBangoTo = New System.Windows.Forms.TextBox()
        Me.lblJyukyuSikakuBango = New System.Windows.Forms.Label()
        Me.txtHokenshaBangoFrom = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblSeikyuNengetu = New System.Windows.Forms.Label()
        Me.dgvKekka = New System.Windows.Forms.DataGridView()
        Me.TeisyutsuSaki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bunbenKbn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kanyuseidoKbn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvIryoHokensyaBango = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvFukusiFutansyaBango = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvJyukyusyaSimei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvSeinengappi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvHokenSeikyu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvBiko = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblKikanName = New System.Windows.Forms.Label()
        Me.lblKikanCD = New System.Windows.Forms.Label()
        Me.lblKikan = New System.Windows.Forms.Label()
        Me.gpbMessage = New System.Windows.Forms.GroupBox()
        Me.rtbMessage = New System.Windows.Forms.RichTextBox()
        Me.lblKabetu1 = New System.Windows.Forms.Label()
        Me.lblKabetu = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.PdfExport1 = New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblHitKensu = New System.Windows.Forms.Label()
        Me.UserStatusBar1 = New Publics.Share.Util.UserStatusBar()
        Me.gpbJyoken.SuspendLayout()
        CType(Me.dgvKekka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpbJyoken
        '
        Me.gpbJyoken.Controls.Add(Me.cmbTeisyutsusaki)
        Me.gpbJyoken.Controls.Add(Me.Label3)
        Me.gpbJyoken.Controls.Add(Me.cmbSeidoKbn)
        Me.gpbJyoken.Controls.Add(Me.cmbBunbenKbn)
        Me.gpbJyoken.Controls.Add(Me.Label2)
        Me.gpbJyoken.Controls.Add(Me.Label1)
        Me.gpbJyoken.Controls.Add(Me.cmbSeikyuGengo)
        Me.gpbJyoken.Controls.Add(Me.cmbSeikyuNen)
        Me.gpbJyoken.Controls.Add(Me.cmbSeikyuTuki)
        Me.gpbJyoken.Controls.Add(Me.lblSeikyuTuki)
        Me.gpbJyoken.Controls.Add(Me.lblSeikyuNen)
        Me.gpbJyoken.Controls.Add(Me.Label10)
        Me.gpbJyoken.Controls.Add(Me.txtHokenshaBangoTo)
        Me.gpbJyoken.Controls.Add(Me.lblJyukyuSikakuBango)
        Me.gpbJyoken.Controls.Add(Me.txtHokenshaBangoFrom)
        Me.gpbJyoken.Controls.Add(Me.btnSearch)
        Me.gpbJyoken.Controls.Add(Me.btnClear)
        Me.gpbJyoken.Controls.Add(Me.lblSeikyuNengetu)
        Me.gpbJyoken.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbJyoken.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbJyoken.Location = New System.Drawing.Point(12, 30)
        Me.gpbJyoken.Name = "gpbJyoken"
        Me.gpbJyoken.Size = New System.Drawing.Size(994, 133)
        Me.gpbJyoken.TabIndex = 0
        Me.gpbJyoken.TabStop = False
        Me.gpbJyoken.Text = "◆ 検索条件"
        '
        'cmbTeisyutsusaki
        '
        Me.cmbTeisyutsusaki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeisyutsusaki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTeisyutsusaki.FormattingEnabled = True
        Me.cmbTeisyutsusaki.Location = New System.Drawing.Point(488, 21)
        Me.cmbTeisyutsusaki.Name = "cmbTeisyutsusaki"
        Me.cmbTeisyutsusaki.Size = New System.Drawing.Size(187, 21)
        Me.cmbTeisyutsusaki.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(433, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 131
        Me.Label3.Text = "提出先"
        '
        'cmbSeidoKbn
        '
        Me.cmbSeidoKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeidoKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeidoKbn.FormattingEnabled = True
        Me.cmbSeidoKbn.Location = New System.Drawing.Point(119, 75)
        Me.cmbSeidoKbn.Name = "cmbSeidoKbn"
        Me.cmbSeidoKbn.Size = New System.Drawing.Size(92, 21)
        Me.cmbSeidoKbn.TabIndex = 5
        '
        'cmbBunbenKbn
        '
        Me.cmbBunbenKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBunbenKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBunbenKbn.FormattingEnabled = True
        Me.cmbBunbenKbn.Location = New System.Drawing.Point(119, 46)
        Me.cmbBunbenKbn.Name = "cmbBunbenKbn"
        Me.cmbBunbenKbn.Size = New System.Drawing.Size(92, 21)
        Me.cmbBunbenKbn.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "制度区分"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "分娩区分"
        '
        'cmbSeikyuGengo
        '
        Me.cmbSeikyuGengo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeikyuGengo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeikyuGengo.FormattingEnabled = True
        Me.cmbSeikyuGengo.Location = New System.Drawing.Point(119, 20)
        Me.cmbSeikyuGengo.Name = "cmbSeikyuGengo"
        Me.cmbSeikyuGengo.Size = New System.Drawing.Size(53, 21)
        Me.cmbSeikyuGengo.TabIndex = 1
        '
        'cmbSeikyuNen
        '
        Me.cmbSeikyuNen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeikyuNen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeikyuNen.FormattingEnabled = True
        Me.cmbSeikyuNen.Location = New System.Drawing.Point(178, 20)
        Me.cmbSeikyuNen.Name = "cmbSeikyuNen"
        Me.cmbSeikyuNen.Size = New System.Drawing.Size(42, 21)
        Me.cmbSeikyuNen.TabIndex = 2
        '
        'cmbSeikyuTuki
        '
        Me.cmbSeikyuTuki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeikyuTuki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeikyuTuki.FormattingEnabled = True
        Me.cmbSeikyuTuki.Location = New System.Drawing.Point(249, 20)
        Me.cmbSeikyuTuki.Name = "cmbSeikyuTuki"
        Me.cmbSeikyuTuki.Size = New System.Drawing.Size(42, 21)
        Me.cmbSeikyuTuki.TabIndex = 3
        '
        'lblSeikyuTuki
        '
        Me.lblSeikyuTuki.AutoSize = True
        Me.lblSeikyuTuki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuTuki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuTuki.Location = New System.Drawing.Point(296, 24)
        Me.lblSeikyuTuki.Name = "lblSeikyuTuki"
        Me.lblSeikyuTuki.Size = New System.Drawing.Size(21, 13)
        Me.lblSeikyuTuki.TabIndex = 125
        Me.lblSeikyuTuki.Text = "月"
        '
        'lblSeikyuNen
        '
        Me.lblSeikyuNen.AutoSize = True
        Me.lblSeikyuNen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuNen.Location = New System.Drawing.Point(222, 24)
        Me.lblSeikyuNen.Name = "lblSeikyuNen"
        Me.lblSeikyuNen.Size = New System.Drawing.Size(21, 13)
        Me.lblSeikyuNen.TabIndex = 124
        Me.lblSeikyuNen.Text = "年"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(222, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 123
        Me.Label10.Text = "～"
        '
        'txtHokenshaBangoTo
        '
        Me.txtHokenshaBangoTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHokenshaBangoTo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHokenshaBangoTo.Location = New System.Drawing.Point(249, 105)
        Me.txtHokenshaBangoTo.MaxLength = 8
        Me.txtHokenshaBangoTo.Name = "txtHokenshaBangoTo"
        Me.txtHokenshaBangoTo.Size = New System.Drawing.Size(92, 20)
        Me.txtHokenshaBangoTo.TabIndex = 7
        Me.txtHokenshaBangoTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblJyukyuSikakuBango
        '
        Me.lblJyukyuSikakuBango.AutoSize = True
        Me.lblJyukyuSikakuBango.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJyukyuSikakuBango.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJyukyuSikakuBango.Location = New System.Drawing.Point(32, 108)
        Me.lblJyukyuSikakuBango.Name = "lblJyukyuSikakuBango"
        Me.lblJyukyuSikakuBango.Size = New System.Drawing.Size(77, 13)
        Me.lblJyukyuSikakuBango.TabIndex = 27
        Me.lblJyukyuSikakuBango.Text = "保険者番号"
        '
        'txtHokenshaBangoFrom
        '
        Me.txtHokenshaBangoFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHokenshaBangoFrom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHokenshaBangoFrom.Location = New System.Drawing.Point(119, 105)
        Me.txtHokenshaBangoFrom.MaxLength = 8
        Me.txtHokenshaBangoFrom.Name = "txtHokenshaBangoFrom"
        Me.txtHokenshaBangoFrom.Size = New System.Drawing.Size(92, 20)
        Me.txtHokenshaBangoFrom.TabIndex = 6
        Me.txtHokenshaBangoFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSearch.Location = New System.Drawing.Point(777, 96)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(99, 28)
        Me.btnSearch.TabIndex = 10
        Me.btnSearch.Text = "検索"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(882, 96)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(100, 28)
        Me.btnClear.TabIndex = 11
        Me.btnClear.Text = "クリア"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'lblSeikyuNengetu
        '
        Me.lblSeikyuNengetu.AutoSize = True
        Me.lblSeikyuNengetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNengetu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuNengetu.Location = New System.Drawing.Point(17, 23)
        Me.lblSeikyuNengetu.Name = "lblSeikyuNengetu"
        Me.lblSeikyuNengetu.Size = New System.Drawing.Size(83, 13)
        Me.lblSeikyuNengetu.TabIndex = 6
        Me.lblSeikyuNengetu.Text = "* 請求年月"
        '
        'dgvKekka
        '
        Me.dgvKekka.AllowUserToAddRows = False
        Me.dgvKekka.AllowUserToDeleteRows = False
        Me.dgvKekka.AllowUserToResizeColumns = False
        Me.dgvKekka.AllowUserToResizeRows = False
        Me.dgvKekka.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvKekka.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.dgvKekka.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvKekka.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKekka.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvKekka.ColumnHeadersHeight = 33
        Me.dgvKekka.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvKekka.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TeisyutsuSaki, Me.bunbenKbn, Me.kanyuseidoKbn, Me.dgvIryoHokensyaBango, Me.dgvFukusiFutansyaBango, Me.dgvJyukyusyaSimei, Me.dgvSeinengappi, Me.dgvHokenSeikyu, Me.dgvBiko})
        Me.dgvKekka.EnableHeadersVisualStyles = False
        Me.dgvKekka.Location = New System.Drawing.Point(12, 192)
        Me.dgvKekka.Name = "dgvKekka"
        Me.dgvKekka.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKekka.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvKekka.RowHeadersVisible = False
        Me.dgvKekka.RowHeadersWidth = 200
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKekka.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvKekka.RowTemplate.Height = 30
        Me.dgvKekka.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvKekka.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKekka.Size = New System.Drawing.Size(994, 394)
        Me.dgvKekka.StandardTab = True
        Me.dgvKekka.TabIndex = 1
        '
        'TeisyutsuSaki
        '
        Me.TeisyutsuSaki.DataPropertyName = "Teisyutsusaki_DISP"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TeisyutsuSaki.DefaultCellStyle = DataGridViewCellStyle4
        Me.TeisyutsuSaki.FillWeight = 80.0!
        Me.TeisyutsuSaki.HeaderText = "提出先"
        Me.TeisyutsuSaki.Name = "TeisyutsuSaki"
        Me.TeisyutsuSaki.ReadOnly = True
        Me.TeisyutsuSaki.Width = 80
        '
        'bunbenKbn
        '
        Me.bunbenKbn.DataPropertyName = "BUNBEN_KBN_DISP"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.bunbenKbn.DefaultCellStyle = DataGridViewCellStyle5
        Me.bunbenKbn.FillWeight = 80.0!
        Me.bunbenKbn.HeaderText = "分娩区分"
        Me.bunbenKbn.Name = "bunbenKbn"
        Me.bunbenKbn.ReadOnly = True
        Me.bunbenKbn.Width = 80
        '
        'kanyuseidoKbn
        '
        Me.kanyuseidoKbn.DataPropertyName = "KANYUSEIDO_KBN_DISP"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.kanyuseidoKbn.DefaultCellStyle = DataGridViewCellStyle6
        Me.kanyuseidoKbn.FillWeight = 80.0!
        Me.kanyuseidoKbn.HeaderText = "制度区分"
        Me.kanyuseidoKbn.Name = "kanyuseidoKbn"
        Me.kanyuseidoKbn.ReadOnly = True
        Me.kanyuseidoKbn.Width = 80
        '
        'dgvIryoHokensyaBango
        '
        Me.dgvIryoHokensyaBango.DataPropertyName = "HOKENSHA_NO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvIryoHokensyaBango.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvIryoHokensyaBango.HeaderText = "保険者番号"
        Me.dgvIryoHokensyaBango.Name = "dgvIryoHokensyaBango"
        Me.dgvIryoHokensyaBango.ReadOnly = True
        '
        'dgvFukusiFutansyaBango
        '
        Me.dgvFukusiFutansyaBango.DataPropertyName = "SEINEN_YMD_DISP"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvFukusiFutansyaBango.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvFukusiFutansyaBango.FillWeight = 120.0!
        Me.dgvFukusiFutansyaBango.HeaderText = "妊婦生年月日"
        Me.dgvFukusiFutansyaBango.Name = "dgvFukusiFutansyaBango"
        Me.dgvFukusiFutansyaBango.ReadOnly = True
        Me.dgvFukusiFutansyaBango.Width = 120
        '
        'dgvJyukyusyaSimei
        '
        Me.dgvJyukyusyaSimei.DataPropertyName = "NINPU_SIMEI"
        Me.dgvJyukyusyaSimei.FillWeight = 150.0!
        Me.dgvJyukyusyaSimei.HeaderText = "妊婦氏名"
        Me.dgvJyukyusyaSimei.Name = "dgvJyukyusyaSimei"
        Me.dgvJyukyusyaSimei.ReadOnly = True
        Me.dgvJyukyusyaSimei.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJyukyusyaSimei.Width = 150
        '
        'dgvSeinengappi
        '
        Me.dgvSeinengappi.DataPropertyName = "SHUSAN_YMD_DISP"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvSeinengappi.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvSeinengappi.FillWeight = 120.0!
        Me.dgvSeinengappi.HeaderText = "出産年月日"
        Me.dgvSeinengappi.Name = "dgvSeinengappi"
        Me.dgvSeinengappi.ReadOnly = True
        Me.dgvSeinengappi.Width = 120
        '
        'dgvHokenSeikyu
        '
        Me.dgvHokenSeikyu.DataPropertyName = "DAIRI_UKETORIGAK"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.dgvHokenSeikyu.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvHokenSeikyu.HeaderText = "請求額"
        Me.dgvHokenSeikyu.Name = "dgvHokenSeikyu"
        Me.dgvHokenSeikyu.ReadOnly = True
        '
        'dgvBiko
        '
        Me.dgvBiko.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgvBiko.DataPropertyName = "BIKO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBiko.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvBiko.FillWeight = 50.0!
        Me.dgvBiko.HeaderText = "備考"
        Me.dgvBiko.Name = "dgvBiko"
        Me.dgvBiko.ReadOnly = True
        '
        'btnChange
        '
        Me.btnChange.BackColor = System.Drawing.Color.Transparent
        Me.btnChange.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChange.Location = New System.Drawing.Point(8, 593)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(100, 28)
        Me.btnChange.TabIndex = 2
        Me.btnChange.Text = "修正"
        Me.btnChange.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.Location = New System.Drawing.Point(906, 593)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(100, 28)
        Me.btnBack.TabIndex = 5
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(114, 593)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 28)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "削除"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblKikanName
        '
        Me.lblKikanName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKikanName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanName.Location = New System.Drawing.Point(665, 9)
        Me.lblKikanName.Name = "lblKikanName"
        Me.lblKikanName.Size = New System.Drawing.Size(341, 18)
        Me.lblKikanName.TabIndex = 124
        Me.lblKikanName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKikanCD
        '
        Me.lblKikanCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKikanCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanCD.Location = New System.Drawing.Point(588, 8)
        Me.lblKikanCD.Name = "lblKikanCD"
        Me.lblKikanCD.Size = New System.Drawing.Size(71, 18)
        Me.lblKikanCD.TabIndex = 123
        Me.lblKikanCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKikan
        '
        Me.lblKikan.AutoSize = True
        Me.lblKikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKikan.Location = New System.Drawing.Point(502, 10)
        Me.lblKikan.Name = "lblKikan"
        Me.lblKikan.Size = New System.Drawing.Size(91, 13)
        Me.lblKikan.TabIndex = 122
        Me.lblKikan.Text = "医療機関等："
        '
        'gpbMessage
        '
        Me.gpbMessage.Controls.Add(Me.rtbMessage)
        Me.gpbMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbMessage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbMessage.Location = New System.Drawing.Point(8, 627)
        Me.gpbMessage.Name = "gpbMessage"
        Me.gpbMessage.Size = New System.Drawing.Size(998, 71)
        Me.gpbMessage.TabIndex = 5
        Me.gpbMessage.TabStop = False
        Me.gpbMessage.Text = "メッセージ領域"
        '
        'rtbMessage
        '
        Me.rtbMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtbMessage.ForeColor = System.Drawing.Color.Red
        Me.rtbMessage.Location = New System.Drawing.Point(10, 21)
        Me.rtbMessage.Name = "rtbMessage"
        Me.rtbMessage.ReadOnly = True
        Me.rtbMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbMessage.Size = New System.Drawing.Size(976, 37)
        Me.rtbMessage.TabIndex = 32
        Me.rtbMessage.TabStop = False
        Me.rtbMessage.Text = ""
        '
        'lblKabetu1
        '
        Me.lblKabetu1.AutoSize = True
        Me.lblKabetu1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKabetu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKabetu1.Location = New System.Drawing.Point(400, 11)
        Me.lblKabetu1.Name = "lblKabetu1"
        Me.lblKabetu1.Size = New System.Drawing.Size(49, 13)
        Me.lblKabetu1.TabIndex = 127
        Me.lblKabetu1.Text = "科別："
        '
        'lblKabetu
        '
        Me.lblKabetu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKabetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKabetu.Location = New System.Drawing.Point(445, 8)
        Me.lblKabetu.Name = "lblKabetu"
        Me.lblKabetu.Size = New System.Drawing.Size(47, 18)
        Me.lblKabetu.TabIndex = 128
        Me.lblKabetu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPrint.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(225, 593)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 28)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "印刷"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(985, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "件"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(881, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 133
        Me.Label5.Text = "検索結果 ："
        '
        'lblHitKensu
        '
        Me.lblHitKensu.Location = New System.Drawing.Point(951, 173)
        Me.lblHitKensu.Name = "lblHitKensu"
        Me.lblHitKensu.Size = New System.Drawing.Size(35, 13)
        Me.lblHitKensu.TabIndex = 135
        Me.lblHitKensu.Text = "999"
        Me.lblHitKensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UserStatusBar1
        '
        Me.UserStatusBar1.BackGroundColor = System.Drawing.Color.Empty
        Me.UserStatusBar1.CurrentTime = "2010/04/21 09:24:36 "
        Me.UserStatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UserStatusBar1.FontColor = System.Drawing.SystemColors.ControlText
        Me.UserStatusBar1.Interval = 1000
        Me.UserStatusBar1.Location = New System.Drawing.Point(0, 714)
        Me.UserStatusBar1.Name = "UserStatusBar1"
        Me.UserStatusBar1.ShowPanels = True
        Me.UserStatusBar1.Size = New System.Drawing.Size(1018, 22)
        Me.UserStatusBar1.SizingGrip = False
        Me.UserStatusBar1.TabIndex = 0
        Me.UserStatusBar1.UserId = ""
        '
        'frmSearchData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblKabetu)
        Me.Controls.Add(Me.lblKabetu1)
        Me.Controls.Add(Me.gpbMessage)
        Me.Controls.Add(Me.UserStatusBar1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblKikanName)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.lblKikanCD)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.lblKikan)
        Me.Controls.Add(Me.dgvKekka)
        Me.Controls.Add(Me.gpbJyoken)
        Me.Controls.Add(Me.lblHitKensu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.Name = "frmSearchData"
        Me.Text = "出産育児一時金請求書データ作成業務 - 検索"
        Me.gpbJyoken.ResumeLayout(False)
        Me.gpbJyoken.PerformLayout()
        CType(Me.dgvKekka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbMessage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gpbJyoken As System.Windows.Forms.GroupBox
    Friend WithEvents dgvKekka As System.Windows.Forms.DataGridView
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents lblJyukyuSikakuBango As System.Windows.Forms.Label
    Friend WithEvents txtHokenshaBangoFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblSeikyuNengetu As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents UserStatusBar1 As Publics.Share.Util.UserStatusBar
    Friend WithEvents lblKikanName As System.Windows.Forms.Label
    Friend WithEvents lblKikanCD As System.Windows.Forms.Label
    Friend WithEvents lblKikan As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtHokenshaBangoTo As System.Windows.Forms.TextBox
    Friend WithEvents gpbMessage As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSeikyuNen As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSeikyuTuki As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeikyuTuki As System.Windows.Forms.Label
    Friend WithEvents lblSeikyuNen As System.Windows.Forms.Label
    Friend WithEvents lblKabetu1 As System.Windows.Forms.Label
    Friend WithEvents lblKabetu As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cmbSeikyuGengo As System.Windows.Forms.ComboBox
    Friend WithEvents PdfExport1 As GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
    Friend WithEvents 食事療養費 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblHitKensu As System.Windows.Forms.Label
    Friend WithEvents rtbMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBunbenKbn As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSeidoKbn As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTeisyutsusaki As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TeisyutsuSaki As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bunbenKbn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kanyuseidoKbn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvIryoHokensyaBango As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvFukusiFutansyaBango As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvJyukyusyaSimei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvSeinengappi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvHokenSeikyu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvBiko As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
