Partial Class frmEditData
    Inherits Publics.Share.Util.CommonForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditData))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.lblKikan1 = New System.Windows.Forms.Label()
        Me.lblHokenSeikyuTensu = New System.Windows.Forms.Label()
        Me.lblFukusiSeikyuTensu = New System.Windows.Forms.Label()
        Me.lblFukusiIryoSeikyuGaku = New System.Windows.Forms.Label()
        Me.lblSyokujiKaisusu = New System.Windows.Forms.Label()
        Me.lblSyokujiFutanGaku = New System.Windows.Forms.Label()
        Me.lblSeikyuNen = New System.Windows.Forms.Label()
        Me.lblSeikyuTuki = New System.Windows.Forms.Label()
        Me.lblSeikyuGengo = New System.Windows.Forms.Label()
        Me.lblSeikyuTuki1 = New System.Windows.Forms.Label()
        Me.lblSeikyuNen1 = New System.Windows.Forms.Label()
        Me.lblSeikyuNenGetu = New System.Windows.Forms.Label()
        Me.lblKabetu = New System.Windows.Forms.Label()
        Me.lblKabetu1 = New System.Windows.Forms.Label()
        Me.lblKikanName = New System.Windows.Forms.Label()
        Me.lblKikanCD = New System.Windows.Forms.Label()
        Me.gpbSeikyuNaiyo = New System.Windows.Forms.GroupBox()
        Me.txtGokeiFutan = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtDairiJyuriGaku = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtIchibuFutanKin = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtSonota = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtSankaIryoHosyo = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtSyochTeateRyou = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtKensaYakzaiRyo = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtSinseiKanriHoiku = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtSituryoSagaku = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtNyuinRyou = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtBunbenKaijoRyou = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtBunbenRyou = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblKohi2KanjyaFutanGaku = New System.Windows.Forms.Label()
        Me.lblKohi1KanjyaFutanGaku = New System.Windows.Forms.Label()
        Me.lblFukusiSyokujiFutanGaku = New System.Windows.Forms.Label()
        Me.lblFukusiSyokujiKaisu = New System.Windows.Forms.Label()
        Me.lblKohi1SeikyuTensu = New System.Windows.Forms.Label()
        Me.lblKohi2SeikyuTensu = New System.Windows.Forms.Label()
        Me.gpbBiko = New System.Windows.Forms.GroupBox()
        Me.txtBiko = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.gpbMessage = New System.Windows.Forms.GroupBox()
        Me.rtbMessage = New System.Windows.Forms.RichTextBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.UserStatusBar1 = New Publics.Share.Util.UserStatusBar()
        Me.txtHokenBango = New System.Windows.Forms.TextBox()
        Me.lblJyukyuBango = New System.Windows.Forms.Label()
        Me.lblHiHokensyaBango = New System.Windows.Forms.Label()
        Me.lblHiHokensyaKigo = New System.Windows.Forms.Label()
        Me.lblSeinenGappi = New System.Windows.Forms.Label()
        Me.cmbSeinenGengo = New System.Windows.Forms.ComboBox()
        Me.txtNinpuSimei = New frmEditData.ImeTextBox()
        Me.cmbFamilyKbn = New System.Windows.Forms.ComboBox()
        Me.txtHiHokensyaKigo = New System.Windows.Forms.TextBox()
        Me.lblWariaiKubun = New System.Windows.Forms.Label()
        Me.txtHiHokensyaBango = New System.Windows.Forms.TextBox()
        Me.lblJyukyusyaSimei = New System.Windows.Forms.Label()
        Me.gpbJyukyusyaJyoho = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSeinenDay = New Publics.Share.Util.UserTextBox_NumOnly()
        Me.txtSeinenMonth = New Publics.Share.Util.UserTextBox_NumOnly()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSeinenYear = New Publics.Share.Util.UserTextBox_NumOnly()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbSeidoKbn = New System.Windows.Forms.ComboBox()
        Me.gpbSyusanJyoho = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtShusanDay = New Publics.Share.Util.UserTextBox_NumOnly()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtShusanMonth = New Publics.Share.Util.UserTextBox_NumOnly()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtShusanYear = New Publics.Share.Util.UserTextBox_NumOnly()
        Me.txtNyuinNisu = New Publics.Share.Util.UserTextBox_NumOnly_ForZero()
        Me.txtZaitaiShu = New Publics.Share.Util.UserTextBox_NumOnly()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbSankaIryoSeido = New System.Windows.Forms.ComboBox()
        Me.cmbBunbenKbn = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbShussanVol = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbSizanUm = New System.Windows.Forms.ComboBox()
        Me.cmbShusanGengo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbTeisyutsusaki = New System.Windows.Forms.ComboBox()
        Me.lblTeisyutuSaki = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.gpbSeikyuNaiyo.SuspendLayout()
        Me.gpbBiko.SuspendLayout()
        Me.gpbMessage.SuspendLayout()
        Me.gpbJyukyusyaJyoho.SuspendLayout()
        Me.gpbSyusanJyoho.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBack.Location = New System.Drawing.Point(894, 550)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(100, 29)
        Me.btnBack.TabIndex = 8
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Location = New System.Drawing.Point(19, 550)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(99, 29)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = CONTROL_NAME_NEW
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'lblKikan1
        '
        Me.lblKikan1.AutoSize = True
        Me.lblKikan1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikan1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKikan1.Location = New System.Drawing.Point(496, 9)
        Me.lblKikan1.Name = "lblKikan1"
        Me.lblKikan1.Size = New System.Drawing.Size(91, 13)
        Me.lblKikan1.TabIndex = 103
        Me.lblKikan1.Text = "医療機関等："
        '
        'lblHokenSeikyuTensu
        '
        Me.lblHokenSeikyuTensu.AutoSize = True
        Me.lblHokenSeikyuTensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHokenSeikyuTensu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHokenSeikyuTensu.Location = New System.Drawing.Point(21, 24)
        Me.lblHokenSeikyuTensu.Name = "lblHokenSeikyuTensu"
        Me.lblHokenSeikyuTensu.Size = New System.Drawing.Size(49, 13)
        Me.lblHokenSeikyuTensu.TabIndex = 101
        Me.lblHokenSeikyuTensu.Text = "入院料"
        '
        'lblFukusiSeikyuTensu
        '
        Me.lblFukusiSeikyuTensu.AutoSize = True
        Me.lblFukusiSeikyuTensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukusiSeikyuTensu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFukusiSeikyuTensu.Location = New System.Drawing.Point(21, 46)
        Me.lblFukusiSeikyuTensu.Name = "lblFukusiSeikyuTensu"
        Me.lblFukusiSeikyuTensu.Size = New System.Drawing.Size(119, 13)
        Me.lblFukusiSeikyuTensu.TabIndex = 102
        Me.lblFukusiSeikyuTensu.Text = "新生児管理保育料"
        '
        'lblFukusiIryoSeikyuGaku
        '
        Me.lblFukusiIryoSeikyuGaku.AutoSize = True
        Me.lblFukusiIryoSeikyuGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukusiIryoSeikyuGaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFukusiIryoSeikyuGaku.Location = New System.Drawing.Point(269, 46)
        Me.lblFukusiIryoSeikyuGaku.Name = "lblFukusiIryoSeikyuGaku"
        Me.lblFukusiIryoSeikyuGaku.Size = New System.Drawing.Size(91, 13)
        Me.lblFukusiIryoSeikyuGaku.TabIndex = 105
        Me.lblFukusiIryoSeikyuGaku.Text = "検査・薬剤料"
        '
        'lblSyokujiKaisusu
        '
        Me.lblSyokujiKaisusu.AutoSize = True
        Me.lblSyokujiKaisusu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyokujiKaisusu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyokujiKaisusu.Location = New System.Drawing.Point(474, 24)
        Me.lblSyokujiKaisusu.Name = "lblSyokujiKaisusu"
        Me.lblSyokujiKaisusu.Size = New System.Drawing.Size(77, 13)
        Me.lblSyokujiKaisusu.TabIndex = 108
        Me.lblSyokujiKaisusu.Text = "分娩介助料"
        '
        'lblSyokujiFutanGaku
        '
        Me.lblSyokujiFutanGaku.AutoSize = True
        Me.lblSyokujiFutanGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyokujiFutanGaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyokujiFutanGaku.Location = New System.Drawing.Point(690, 24)
        Me.lblSyokujiFutanGaku.Name = "lblSyokujiFutanGaku"
        Me.lblSyokujiFutanGaku.Size = New System.Drawing.Size(49, 13)
        Me.lblSyokujiFutanGaku.TabIndex = 112
        Me.lblSyokujiFutanGaku.Text = "分娩料"
        '
        'lblSeikyuNen
        '
        Me.lblSeikyuNen.AutoSize = True
        Me.lblSeikyuNen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuNen.Location = New System.Drawing.Point(156, 11)
        Me.lblSeikyuNen.Name = "lblSeikyuNen"
        Me.lblSeikyuNen.Size = New System.Drawing.Size(23, 13)
        Me.lblSeikyuNen.TabIndex = 112
        Me.lblSeikyuNen.Text = "11"
        Me.lblSeikyuNen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSeikyuTuki
        '
        Me.lblSeikyuTuki.AutoSize = True
        Me.lblSeikyuTuki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuTuki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuTuki.Location = New System.Drawing.Point(206, 11)
        Me.lblSeikyuTuki.Name = "lblSeikyuTuki"
        Me.lblSeikyuTuki.Size = New System.Drawing.Size(23, 13)
        Me.lblSeikyuTuki.TabIndex = 114
        Me.lblSeikyuTuki.Text = "12"
        Me.lblSeikyuTuki.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSeikyuGengo
        '
        Me.lblSeikyuGengo.AutoSize = True
        Me.lblSeikyuGengo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuGengo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuGengo.Location = New System.Drawing.Point(120, 11)
        Me.lblSeikyuGengo.Name = "lblSeikyuGengo"
        Me.lblSeikyuGengo.Size = New System.Drawing.Size(37, 13)
        Me.lblSeikyuGengo.TabIndex = 111
        Me.lblSeikyuGengo.Text = "平成"
        '
        'lblSeikyuTuki1
        '
        Me.lblSeikyuTuki1.AutoSize = True
        Me.lblSeikyuTuki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuTuki1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuTuki1.Location = New System.Drawing.Point(226, 11)
        Me.lblSeikyuTuki1.Name = "lblSeikyuTuki1"
        Me.lblSeikyuTuki1.Size = New System.Drawing.Size(22, 13)
        Me.lblSeikyuTuki1.TabIndex = 115
        Me.lblSeikyuTuki1.Text = "月"
        '
        'lblSeikyuNen1
        '
        Me.lblSeikyuNen1.AutoSize = True
        Me.lblSeikyuNen1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNen1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuNen1.Location = New System.Drawing.Point(178, 11)
        Me.lblSeikyuNen1.Name = "lblSeikyuNen1"
        Me.lblSeikyuNen1.Size = New System.Drawing.Size(22, 13)
        Me.lblSeikyuNen1.TabIndex = 113
        Me.lblSeikyuNen1.Text = "年"
        '
        'lblSeikyuNenGetu
        '
        Me.lblSeikyuNenGetu.AutoSize = True
        Me.lblSeikyuNenGetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNenGetu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuNenGetu.Location = New System.Drawing.Point(35, 10)
        Me.lblSeikyuNenGetu.Name = "lblSeikyuNenGetu"
        Me.lblSeikyuNenGetu.Size = New System.Drawing.Size(67, 13)
        Me.lblSeikyuNenGetu.TabIndex = 101
        Me.lblSeikyuNenGetu.Text = "請求年月"
        '
        'lblKabetu
        '
        Me.lblKabetu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKabetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKabetu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKabetu.Location = New System.Drawing.Point(423, 6)
        Me.lblKabetu.Name = "lblKabetu"
        Me.lblKabetu.Size = New System.Drawing.Size(58, 19)
        Me.lblKabetu.TabIndex = 102
        Me.lblKabetu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKabetu1
        '
        Me.lblKabetu1.AutoSize = True
        Me.lblKabetu1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKabetu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKabetu1.Location = New System.Drawing.Point(377, 8)
        Me.lblKabetu1.Name = "lblKabetu1"
        Me.lblKabetu1.Size = New System.Drawing.Size(49, 13)
        Me.lblKabetu1.TabIndex = 101
        Me.lblKabetu1.Text = "科別："
        '
        'lblKikanName
        '
        Me.lblKikanName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKikanName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKikanName.Location = New System.Drawing.Point(653, 7)
        Me.lblKikanName.Name = "lblKikanName"
        Me.lblKikanName.Size = New System.Drawing.Size(341, 17)
        Me.lblKikanName.TabIndex = 105
        '
        'lblKikanCD
        '
        Me.lblKikanCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKikanCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanCD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKikanCD.Location = New System.Drawing.Point(584, 7)
        Me.lblKikanCD.Name = "lblKikanCD"
        Me.lblKikanCD.Size = New System.Drawing.Size(65, 17)
        Me.lblKikanCD.TabIndex = 104
        Me.lblKikanCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gpbSeikyuNaiyo
        '
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtGokeiFutan)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtDairiJyuriGaku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtIchibuFutanKin)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtSonota)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtSankaIryoHosyo)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtSyochTeateRyou)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtKensaYakzaiRyo)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtSinseiKanriHoiku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtSituryoSagaku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtNyuinRyou)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtBunbenKaijoRyou)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.txtBunbenRyou)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.Label9)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblKohi2KanjyaFutanGaku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblKohi1KanjyaFutanGaku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblFukusiSyokujiFutanGaku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblFukusiSyokujiKaisu)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblKohi1SeikyuTensu)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblKohi2SeikyuTensu)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblSyokujiFutanGaku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblSyokujiKaisusu)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblFukusiIryoSeikyuGaku)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblFukusiSeikyuTensu)
        Me.gpbSeikyuNaiyo.Controls.Add(Me.lblHokenSeikyuTensu)
        Me.gpbSeikyuNaiyo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbSeikyuNaiyo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbSeikyuNaiyo.Location = New System.Drawing.Point(22, 358)
        Me.gpbSeikyuNaiyo.Name = "gpbSeikyuNaiyo"
        Me.gpbSeikyuNaiyo.Size = New System.Drawing.Size(972, 116)
        Me.gpbSeikyuNaiyo.TabIndex = 3
        Me.gpbSeikyuNaiyo.TabStop = False
        Me.gpbSeikyuNaiyo.Text = "◆ 請求内容"
        '
        'txtGokeiFutan
        '
        Me.txtGokeiFutan.BackColor = System.Drawing.SystemColors.Control
        Me.txtGokeiFutan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtGokeiFutan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGokeiFutan.Location = New System.Drawing.Point(156, 88)
        Me.txtGokeiFutan.MaxLength = 8
        Me.txtGokeiFutan.Name = "txtGokeiFutan"
        Me.txtGokeiFutan.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtGokeiFutan.ReadOnly = True
        Me.txtGokeiFutan.Size = New System.Drawing.Size(86, 20)
        Me.txtGokeiFutan.TabIndex = 12
        Me.txtGokeiFutan.TabStop = False
        Me.txtGokeiFutan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGokeiFutan.Value = ""
        '
        'txtDairiJyuriGaku
        '
        Me.txtDairiJyuriGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtDairiJyuriGaku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDairiJyuriGaku.Location = New System.Drawing.Point(373, 88)
        Me.txtDairiJyuriGaku.MaxLength = 8
        Me.txtDairiJyuriGaku.Name = "txtDairiJyuriGaku"
        Me.txtDairiJyuriGaku.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtDairiJyuriGaku.Size = New System.Drawing.Size(86, 20)
        Me.txtDairiJyuriGaku.TabIndex = 11
        Me.txtDairiJyuriGaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDairiJyuriGaku.Value = ""
        '
        'txtIchibuFutanKin
        '
        Me.txtIchibuFutanKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtIchibuFutanKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIchibuFutanKin.Location = New System.Drawing.Point(373, 64)
        Me.txtIchibuFutanKin.MaxLength = 8
        Me.txtIchibuFutanKin.Name = "txtIchibuFutanKin"
        Me.txtIchibuFutanKin.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtIchibuFutanKin.Size = New System.Drawing.Size(86, 20)
        Me.txtIchibuFutanKin.TabIndex = 10
        Me.txtIchibuFutanKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIchibuFutanKin.Value = ""
        '
        'txtSonota
        '
        Me.txtSonota.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSonota.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSonota.Location = New System.Drawing.Point(156, 64)
        Me.txtSonota.MaxLength = 8
        Me.txtSonota.Name = "txtSonota"
        Me.txtSonota.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSonota.Size = New System.Drawing.Size(86, 20)
        Me.txtSonota.TabIndex = 9
        Me.txtSonota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSonota.Value = ""
        '
        'txtSankaIryoHosyo
        '
        Me.txtSankaIryoHosyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSankaIryoHosyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSankaIryoHosyo.Location = New System.Drawing.Point(815, 43)
        Me.txtSankaIryoHosyo.MaxLength = 6
        Me.txtSankaIryoHosyo.Name = "txtSankaIryoHosyo"
        Me.txtSankaIryoHosyo.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSankaIryoHosyo.Size = New System.Drawing.Size(86, 20)
        Me.txtSankaIryoHosyo.TabIndex = 8
        Me.txtSankaIryoHosyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSankaIryoHosyo.Value = ""
        '
        'txtSyochTeateRyou
        '
        Me.txtSyochTeateRyou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSyochTeateRyou.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSyochTeateRyou.Location = New System.Drawing.Point(571, 43)
        Me.txtSyochTeateRyou.MaxLength = 8
        Me.txtSyochTeateRyou.Name = "txtSyochTeateRyou"
        Me.txtSyochTeateRyou.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSyochTeateRyou.Size = New System.Drawing.Size(86, 20)
        Me.txtSyochTeateRyou.TabIndex = 7
        Me.txtSyochTeateRyou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSyochTeateRyou.Value = ""
        '
        'txtKensaYakzaiRyo
        '
        Me.txtKensaYakzaiRyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtKensaYakzaiRyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKensaYakzaiRyo.Location = New System.Drawing.Point(373, 40)
        Me.txtKensaYakzaiRyo.MaxLength = 8
        Me.txtKensaYakzaiRyo.Name = "txtKensaYakzaiRyo"
        Me.txtKensaYakzaiRyo.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtKensaYakzaiRyo.Size = New System.Drawing.Size(86, 20)
        Me.txtKensaYakzaiRyo.TabIndex = 6
        Me.txtKensaYakzaiRyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKensaYakzaiRyo.Value = ""
        '
        'txtSinseiKanriHoiku
        '
        Me.txtSinseiKanriHoiku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSinseiKanriHoiku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSinseiKanriHoiku.Location = New System.Drawing.Point(156, 40)
        Me.txtSinseiKanriHoiku.MaxLength = 8
        Me.txtSinseiKanriHoiku.Name = "txtSinseiKanriHoiku"
        Me.txtSinseiKanriHoiku.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSinseiKanriHoiku.Size = New System.Drawing.Size(86, 20)
        Me.txtSinseiKanriHoiku.TabIndex = 5
        Me.txtSinseiKanriHoiku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSinseiKanriHoiku.Value = ""
        '
        'txtSituryoSagaku
        '
        Me.txtSituryoSagaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSituryoSagaku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSituryoSagaku.Location = New System.Drawing.Point(373, 16)
        Me.txtSituryoSagaku.MaxLength = 8
        Me.txtSituryoSagaku.Name = "txtSituryoSagaku"
        Me.txtSituryoSagaku.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSituryoSagaku.Size = New System.Drawing.Size(86, 20)
        Me.txtSituryoSagaku.TabIndex = 2
        Me.txtSituryoSagaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSituryoSagaku.Value = ""
        '
        'txtNyuinRyou
        '
        Me.txtNyuinRyou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtNyuinRyou.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNyuinRyou.Location = New System.Drawing.Point(156, 16)
        Me.txtNyuinRyou.MaxLength = 8
        Me.txtNyuinRyou.Name = "txtNyuinRyou"
        Me.txtNyuinRyou.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtNyuinRyou.Size = New System.Drawing.Size(86, 20)
        Me.txtNyuinRyou.TabIndex = 1
        Me.txtNyuinRyou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNyuinRyou.Value = ""
        '
        'txtBunbenKaijoRyou
        '
        Me.txtBunbenKaijoRyou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtBunbenKaijoRyou.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBunbenKaijoRyou.Location = New System.Drawing.Point(571, 17)
        Me.txtBunbenKaijoRyou.MaxLength = 8
        Me.txtBunbenKaijoRyou.Name = "txtBunbenKaijoRyou"
        Me.txtBunbenKaijoRyou.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtBunbenKaijoRyou.Size = New System.Drawing.Size(86, 20)
        Me.txtBunbenKaijoRyou.TabIndex = 3
        Me.txtBunbenKaijoRyou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBunbenKaijoRyou.Value = ""
        '
        'txtBunbenRyou
        '
        Me.txtBunbenRyou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtBunbenRyou.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBunbenRyou.Location = New System.Drawing.Point(815, 16)
        Me.txtBunbenRyou.MaxLength = 8
        Me.txtBunbenRyou.Name = "txtBunbenRyou"
        Me.txtBunbenRyou.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtBunbenRyou.Size = New System.Drawing.Size(86, 20)
        Me.txtBunbenRyou.TabIndex = 4
        Me.txtBunbenRyou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBunbenRyou.Value = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(269, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 117
        Me.Label9.Text = "室料差額"
        '
        'lblKohi2KanjyaFutanGaku
        '
        Me.lblKohi2KanjyaFutanGaku.AutoSize = True
        Me.lblKohi2KanjyaFutanGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKohi2KanjyaFutanGaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKohi2KanjyaFutanGaku.Location = New System.Drawing.Point(254, 90)
        Me.lblKohi2KanjyaFutanGaku.Name = "lblKohi2KanjyaFutanGaku"
        Me.lblKohi2KanjyaFutanGaku.Size = New System.Drawing.Size(98, 13)
        Me.lblKohi2KanjyaFutanGaku.TabIndex = 107
        Me.lblKohi2KanjyaFutanGaku.Text = "* 代理受取額"
        '
        'lblKohi1KanjyaFutanGaku
        '
        Me.lblKohi1KanjyaFutanGaku.AutoSize = True
        Me.lblKohi1KanjyaFutanGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKohi1KanjyaFutanGaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKohi1KanjyaFutanGaku.Location = New System.Drawing.Point(269, 68)
        Me.lblKohi1KanjyaFutanGaku.Name = "lblKohi1KanjyaFutanGaku"
        Me.lblKohi1KanjyaFutanGaku.Size = New System.Drawing.Size(91, 13)
        Me.lblKohi1KanjyaFutanGaku.TabIndex = 106
        Me.lblKohi1KanjyaFutanGaku.Text = "一部負担金等"
        '
        'lblFukusiSyokujiFutanGaku
        '
        Me.lblFukusiSyokujiFutanGaku.AutoSize = True
        Me.lblFukusiSyokujiFutanGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukusiSyokujiFutanGaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFukusiSyokujiFutanGaku.Location = New System.Drawing.Point(690, 46)
        Me.lblFukusiSyokujiFutanGaku.Name = "lblFukusiSyokujiFutanGaku"
        Me.lblFukusiSyokujiFutanGaku.Size = New System.Drawing.Size(119, 13)
        Me.lblFukusiSyokujiFutanGaku.TabIndex = 113
        Me.lblFukusiSyokujiFutanGaku.Text = "産科医療補償制度"
        '
        'lblFukusiSyokujiKaisu
        '
        Me.lblFukusiSyokujiKaisu.AutoSize = True
        Me.lblFukusiSyokujiKaisu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukusiSyokujiKaisu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFukusiSyokujiKaisu.Location = New System.Drawing.Point(474, 46)
        Me.lblFukusiSyokujiKaisu.Name = "lblFukusiSyokujiKaisu"
        Me.lblFukusiSyokujiKaisu.Size = New System.Drawing.Size(91, 13)
        Me.lblFukusiSyokujiKaisu.TabIndex = 109
        Me.lblFukusiSyokujiKaisu.Text = "処置・手当料"
        '
        'lblKohi1SeikyuTensu
        '
        Me.lblKohi1SeikyuTensu.AutoSize = True
        Me.lblKohi1SeikyuTensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKohi1SeikyuTensu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKohi1SeikyuTensu.Location = New System.Drawing.Point(21, 68)
        Me.lblKohi1SeikyuTensu.Name = "lblKohi1SeikyuTensu"
        Me.lblKohi1SeikyuTensu.Size = New System.Drawing.Size(49, 13)
        Me.lblKohi1SeikyuTensu.TabIndex = 103
        Me.lblKohi1SeikyuTensu.Text = "その他"
        '
        'lblKohi2SeikyuTensu
        '
        Me.lblKohi2SeikyuTensu.AutoSize = True
        Me.lblKohi2SeikyuTensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKohi2SeikyuTensu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKohi2SeikyuTensu.Location = New System.Drawing.Point(5, 90)
        Me.lblKohi2SeikyuTensu.Name = "lblKohi2SeikyuTensu"
        Me.lblKohi2SeikyuTensu.Size = New System.Drawing.Size(128, 13)
        Me.lblKohi2SeikyuTensu.TabIndex = 104
        Me.lblKohi2SeikyuTensu.Text = "* 妊婦合計負担額"
        '
        'gpbBiko
        '
        Me.gpbBiko.Controls.Add(Me.txtBiko)
        Me.gpbBiko.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbBiko.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbBiko.Location = New System.Drawing.Point(22, 480)
        Me.gpbBiko.Name = "gpbBiko"
        Me.gpbBiko.Size = New System.Drawing.Size(972, 60)
        Me.gpbBiko.TabIndex = 4
        Me.gpbBiko.TabStop = False
        Me.gpbBiko.Text = "◆ 備考"
        '
        'txtBiko
        '
        Me.txtBiko.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBiko.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtBiko.Location = New System.Drawing.Point(24, 28)
        Me.txtBiko.MaxLength = 60
        Me.txtBiko.Name = "txtBiko"
        Me.txtBiko.Size = New System.Drawing.Size(859, 20)
        Me.txtBiko.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.Location = New System.Drawing.Point(229, 550)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(99, 29)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "削除"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'gpbMessage
        '
        Me.gpbMessage.Controls.Add(Me.rtbMessage)
        Me.gpbMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbMessage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbMessage.Location = New System.Drawing.Point(22, 585)
        Me.gpbMessage.Name = "gpbMessage"
        Me.gpbMessage.Size = New System.Drawing.Size(972, 119)
        Me.gpbMessage.TabIndex = 106
        Me.gpbMessage.TabStop = False
        Me.gpbMessage.Text = "メッセージ領域"
        '
        'rtbMessage
        '
        Me.rtbMessage.BackColor = System.Drawing.SystemColors.Control
        Me.rtbMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtbMessage.ForeColor = System.Drawing.Color.Red
        Me.rtbMessage.Location = New System.Drawing.Point(8, 22)
        Me.rtbMessage.Name = "rtbMessage"
        Me.rtbMessage.ReadOnly = True
        Me.rtbMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbMessage.Size = New System.Drawing.Size(958, 86)
        Me.rtbMessage.TabIndex = 30
        Me.rtbMessage.TabStop = False
        Me.rtbMessage.Text = ""
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(124, 550)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(99, 29)
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "クリア"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'UserStatusBar1
        '
        Me.UserStatusBar1.BackGroundColor = System.Drawing.SystemColors.Control
        Me.UserStatusBar1.CurrentTime = "2010/04/20 16:27:02 "
        Me.UserStatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UserStatusBar1.FontColor = System.Drawing.SystemColors.ControlText
        Me.UserStatusBar1.Interval = 1000
        Me.UserStatusBar1.Location = New System.Drawing.Point(0, 714)
        Me.UserStatusBar1.Name = "UserStatusBar1"
        Me.UserStatusBar1.ShowPanels = True
        Me.UserStatusBar1.Size = New System.Drawing.Size(1018, 22)
        Me.UserStatusBar1.SizingGrip = False
        Me.UserStatusBar1.TabIndex = 128
        Me.UserStatusBar1.Text = "UserStatusBar1"
        Me.UserStatusBar1.UserId = ""
        '
        'txtHokenBango
        '
        Me.txtHokenBango.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHokenBango.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHokenBango.Location = New System.Drawing.Point(403, 26)
        Me.txtHokenBango.MaxLength = 8
        Me.txtHokenBango.Name = "txtHokenBango"
        Me.txtHokenBango.Size = New System.Drawing.Size(65, 20)
        Me.txtHokenBango.TabIndex = 2
        Me.txtHokenBango.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblJyukyuBango
        '
        Me.lblJyukyuBango.AutoSize = True
        Me.lblJyukyuBango.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJyukyuBango.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJyukyuBango.Location = New System.Drawing.Point(299, 29)
        Me.lblJyukyuBango.Name = "lblJyukyuBango"
        Me.lblJyukyuBango.Size = New System.Drawing.Size(98, 13)
        Me.lblJyukyuBango.TabIndex = 101
        Me.lblJyukyuBango.Text = "* 保険者番号"
        '
        'lblHiHokensyaBango
        '
        Me.lblHiHokensyaBango.AutoSize = True
        Me.lblHiHokensyaBango.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHiHokensyaBango.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHiHokensyaBango.Location = New System.Drawing.Point(4, 134)
        Me.lblHiHokensyaBango.Name = "lblHiHokensyaBango"
        Me.lblHiHokensyaBango.Size = New System.Drawing.Size(128, 13)
        Me.lblHiHokensyaBango.TabIndex = 106
        Me.lblHiHokensyaBango.Text = "* 被保険者証番号"
        '
        'lblHiHokensyaKigo
        '
        Me.lblHiHokensyaKigo.AutoSize = True
        Me.lblHiHokensyaKigo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHiHokensyaKigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHiHokensyaKigo.Location = New System.Drawing.Point(21, 109)
        Me.lblHiHokensyaKigo.Name = "lblHiHokensyaKigo"
        Me.lblHiHokensyaKigo.Size = New System.Drawing.Size(105, 13)
        Me.lblHiHokensyaKigo.TabIndex = 105
        Me.lblHiHokensyaKigo.Text = "被保険者証記号"
        '
        'lblSeinenGappi
        '
        Me.lblSeinenGappi.AutoSize = True
        Me.lblSeinenGappi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeinenGappi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeinenGappi.Location = New System.Drawing.Point(5, 84)
        Me.lblSeinenGappi.Name = "lblSeinenGappi"
        Me.lblSeinenGappi.Size = New System.Drawing.Size(83, 13)
        Me.lblSeinenGappi.TabIndex = 104
        Me.lblSeinenGappi.Text = "* 生年月日"
        '
        'cmbSeinenGengo
        '
        Me.cmbSeinenGengo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeinenGengo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeinenGengo.FormattingEnabled = True
        Me.cmbSeinenGengo.Location = New System.Drawing.Point(156, 79)
        Me.cmbSeinenGengo.Name = "cmbSeinenGengo"
        Me.cmbSeinenGengo.Size = New System.Drawing.Size(53, 21)
        Me.cmbSeinenGengo.TabIndex = 5
        '
        'txtNinpuSimei
        '
        Me.txtNinpuSimei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNinpuSimei.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtNinpuSimei.ImeModeFlg = False
        Me.txtNinpuSimei.Location = New System.Drawing.Point(156, 53)
        Me.txtNinpuSimei.MaxLength = 20
        Me.txtNinpuSimei.Name = "txtNinpuSimei"
        Me.txtNinpuSimei.Size = New System.Drawing.Size(332, 20)
        Me.txtNinpuSimei.TabIndex = 4
        '
        'cmbFamilyKbn
        '
        Me.cmbFamilyKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFamilyKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbFamilyKbn.FormattingEnabled = True
        Me.cmbFamilyKbn.Location = New System.Drawing.Point(738, 26)
        Me.cmbFamilyKbn.Name = "cmbFamilyKbn"
        Me.cmbFamilyKbn.Size = New System.Drawing.Size(68, 21)
        Me.cmbFamilyKbn.TabIndex = 3
        '
        'txtHiHokensyaKigo
        '
        Me.txtHiHokensyaKigo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHiHokensyaKigo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtHiHokensyaKigo.Location = New System.Drawing.Point(156, 106)
        Me.txtHiHokensyaKigo.MaxLength = 19
        Me.txtHiHokensyaKigo.Name = "txtHiHokensyaKigo"
        Me.txtHiHokensyaKigo.Size = New System.Drawing.Size(332, 20)
        Me.txtHiHokensyaKigo.TabIndex = 9
        '
        'lblWariaiKubun
        '
        Me.lblWariaiKubun.AutoSize = True
        Me.lblWariaiKubun.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWariaiKubun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWariaiKubun.Location = New System.Drawing.Point(611, 29)
        Me.lblWariaiKubun.Name = "lblWariaiKubun"
        Me.lblWariaiKubun.Size = New System.Drawing.Size(121, 13)
        Me.lblWariaiKubun.TabIndex = 106
        Me.lblWariaiKubun.Text = "* 本人･家族区分"
        '
        'txtHiHokensyaBango
        '
        Me.txtHiHokensyaBango.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHiHokensyaBango.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtHiHokensyaBango.Location = New System.Drawing.Point(156, 132)
        Me.txtHiHokensyaBango.MaxLength = 19
        Me.txtHiHokensyaBango.Name = "txtHiHokensyaBango"
        Me.txtHiHokensyaBango.Size = New System.Drawing.Size(332, 20)
        Me.txtHiHokensyaBango.TabIndex = 10
        '
        'lblJyukyusyaSimei
        '
        Me.lblJyukyusyaSimei.AutoSize = True
        Me.lblJyukyusyaSimei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJyukyusyaSimei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJyukyusyaSimei.Location = New System.Drawing.Point(4, 56)
        Me.lblJyukyusyaSimei.Name = "lblJyukyusyaSimei"
        Me.lblJyukyusyaSimei.Size = New System.Drawing.Size(143, 13)
        Me.lblJyukyusyaSimei.TabIndex = 102
        Me.lblJyukyusyaSimei.Text = "* 妊婦氏名（カナ）"
        '
        'gpbJyukyusyaJyoho
        '
        Me.gpbJyukyusyaJyoho.CausesValidation = False
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.Label13)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.txtSeinenDay)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.txtSeinenMonth)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.Label6)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.Label4)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.txtSeinenYear)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.Label3)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.Label12)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.cmbSeidoKbn)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.lblJyukyusyaSimei)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.txtHiHokensyaBango)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.lblWariaiKubun)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.txtHiHokensyaKigo)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.cmbFamilyKbn)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.txtNinpuSimei)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.cmbSeinenGengo)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.lblSeinenGappi)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.lblHiHokensyaKigo)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.lblHiHokensyaBango)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.lblJyukyuBango)
        Me.gpbJyukyusyaJyoho.Controls.Add(Me.txtHokenBango)
        Me.gpbJyukyusyaJyoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbJyukyusyaJyoho.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbJyukyusyaJyoho.Location = New System.Drawing.Point(22, 69)
        Me.gpbJyukyusyaJyoho.Name = "gpbJyukyusyaJyoho"
        Me.gpbJyukyusyaJyoho.Size = New System.Drawing.Size(972, 158)
        Me.gpbJyukyusyaJyoho.TabIndex = 1
        Me.gpbJyukyusyaJyoho.TabStop = False
        Me.gpbJyukyusyaJyoho.Text = "◆ 妊婦情報"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(376, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 163
        Me.Label13.Text = "日"
        '
        'txtSeinenDay
        '
        Me.txtSeinenDay.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSeinenDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSeinenDay.Location = New System.Drawing.Point(340, 79)
        Me.txtSeinenDay.MaxLength = 2
        Me.txtSeinenDay.Name = "txtSeinenDay"
        Me.txtSeinenDay.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSeinenDay.Size = New System.Drawing.Size(30, 20)
        Me.txtSeinenDay.TabIndex = 8
        Me.txtSeinenDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSeinenDay.Value = ""
        '
        'txtSeinenMonth
        '
        Me.txtSeinenMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSeinenMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSeinenMonth.Location = New System.Drawing.Point(276, 79)
        Me.txtSeinenMonth.MaxLength = 2
        Me.txtSeinenMonth.Name = "txtSeinenMonth"
        Me.txtSeinenMonth.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSeinenMonth.Size = New System.Drawing.Size(30, 20)
        Me.txtSeinenMonth.TabIndex = 7
        Me.txtSeinenMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSeinenMonth.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(311, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(248, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "年"
        '
        'txtSeinenYear
        '
        Me.txtSeinenYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtSeinenYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSeinenYear.Location = New System.Drawing.Point(215, 79)
        Me.txtSeinenYear.MaxLength = 2
        Me.txtSeinenYear.Name = "txtSeinenYear"
        Me.txtSeinenYear.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtSeinenYear.Size = New System.Drawing.Size(30, 20)
        Me.txtSeinenYear.TabIndex = 6
        Me.txtSeinenYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSeinenYear.Value = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(494, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(269, 11)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "※姓と名の間に１文字スペースを空けてください"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(4, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = "* 制度区分"
        '
        'cmbSeidoKbn
        '
        Me.cmbSeidoKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeidoKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeidoKbn.FormattingEnabled = True
        Me.cmbSeidoKbn.Location = New System.Drawing.Point(156, 26)
        Me.cmbSeidoKbn.Name = "cmbSeidoKbn"
        Me.cmbSeidoKbn.Size = New System.Drawing.Size(68, 21)
        Me.cmbSeidoKbn.TabIndex = 1
        '
        'gpbSyusanJyoho
        '
        Me.gpbSyusanJyoho.CausesValidation = False
        Me.gpbSyusanJyoho.Controls.Add(Me.Label16)
        Me.gpbSyusanJyoho.Controls.Add(Me.txtShusanDay)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label15)
        Me.gpbSyusanJyoho.Controls.Add(Me.txtShusanMonth)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label14)
        Me.gpbSyusanJyoho.Controls.Add(Me.txtShusanYear)
        Me.gpbSyusanJyoho.Controls.Add(Me.txtNyuinNisu)
        Me.gpbSyusanJyoho.Controls.Add(Me.txtZaitaiShu)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label11)
        Me.gpbSyusanJyoho.Controls.Add(Me.cmbSankaIryoSeido)
        Me.gpbSyusanJyoho.Controls.Add(Me.cmbBunbenKbn)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label10)
        Me.gpbSyusanJyoho.Controls.Add(Me.cmbShussanVol)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label1)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label2)
        Me.gpbSyusanJyoho.Controls.Add(Me.cmbSizanUm)
        Me.gpbSyusanJyoho.Controls.Add(Me.cmbShusanGengo)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label5)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label7)
        Me.gpbSyusanJyoho.Controls.Add(Me.Label8)
        Me.gpbSyusanJyoho.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbSyusanJyoho.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbSyusanJyoho.Location = New System.Drawing.Point(22, 233)
        Me.gpbSyusanJyoho.Name = "gpbSyusanJyoho"
        Me.gpbSyusanJyoho.Size = New System.Drawing.Size(972, 116)
        Me.gpbSyusanJyoho.TabIndex = 2
        Me.gpbSyusanJyoho.TabStop = False
        Me.gpbSyusanJyoho.Text = "◆ 出産情報"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(376, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 13)
        Me.Label16.TabIndex = 164
        Me.Label16.Text = "日"
        '
        'txtShusanDay
        '
        Me.txtShusanDay.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtShusanDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShusanDay.Location = New System.Drawing.Point(340, 55)
        Me.txtShusanDay.MaxLength = 2
        Me.txtShusanDay.Name = "txtShusanDay"
        Me.txtShusanDay.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtShusanDay.Size = New System.Drawing.Size(30, 20)
        Me.txtShusanDay.TabIndex = 7
        Me.txtShusanDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtShusanDay.Value = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(311, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 162
        Me.Label15.Text = "月"
        '
        'txtShusanMonth
        '
        Me.txtShusanMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtShusanMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShusanMonth.Location = New System.Drawing.Point(276, 55)
        Me.txtShusanMonth.MaxLength = 2
        Me.txtShusanMonth.Name = "txtShusanMonth"
        Me.txtShusanMonth.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtShusanMonth.Size = New System.Drawing.Size(30, 20)
        Me.txtShusanMonth.TabIndex = 6
        Me.txtShusanMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtShusanMonth.Value = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(248, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 160
        Me.Label14.Text = "年"
        '
        'txtShusanYear
        '
        Me.txtShusanYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtShusanYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShusanYear.Location = New System.Drawing.Point(215, 55)
        Me.txtShusanYear.MaxLength = 2
        Me.txtShusanYear.Name = "txtShusanYear"
        Me.txtShusanYear.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtShusanYear.Size = New System.Drawing.Size(30, 20)
        Me.txtShusanYear.TabIndex = 5
        Me.txtShusanYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtShusanYear.Value = ""
        '
        'txtNyuinNisu
        '
        Me.txtNyuinNisu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtNyuinNisu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNyuinNisu.Location = New System.Drawing.Point(700, 83)
        Me.txtNyuinNisu.MaxLength = 3
        Me.txtNyuinNisu.Name = "txtNyuinNisu"
        Me.txtNyuinNisu.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtNyuinNisu.Size = New System.Drawing.Size(42, 20)
        Me.txtNyuinNisu.TabIndex = 10
        Me.txtNyuinNisu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNyuinNisu.Value = ""
        '
        'txtZaitaiShu
        '
        Me.txtZaitaiShu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtZaitaiShu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZaitaiShu.Location = New System.Drawing.Point(700, 51)
        Me.txtZaitaiShu.MaxLength = 2
        Me.txtZaitaiShu.Name = "txtZaitaiShu"
        Me.txtZaitaiShu.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57)}
        Me.txtZaitaiShu.Size = New System.Drawing.Size(42, 20)
        Me.txtZaitaiShu.TabIndex = 8
        Me.txtZaitaiShu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtZaitaiShu.Value = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 13)
        Me.Label11.TabIndex = 111
        Me.Label11.Text = "* 産科医療補償制度"
        '
        'cmbSankaIryoSeido
        '
        Me.cmbSankaIryoSeido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSankaIryoSeido.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSankaIryoSeido.FormattingEnabled = True
        Me.cmbSankaIryoSeido.Location = New System.Drawing.Point(156, 86)
        Me.cmbSankaIryoSeido.Name = "cmbSankaIryoSeido"
        Me.cmbSankaIryoSeido.Size = New System.Drawing.Size(126, 21)
        Me.cmbSankaIryoSeido.TabIndex = 9
        '
        'cmbBunbenKbn
        '
        Me.cmbBunbenKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBunbenKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBunbenKbn.FormattingEnabled = True
        Me.cmbBunbenKbn.Location = New System.Drawing.Point(156, 22)
        Me.cmbBunbenKbn.Name = "cmbBunbenKbn"
        Me.cmbBunbenKbn.Size = New System.Drawing.Size(98, 21)
        Me.cmbBunbenKbn.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 13)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "* 分娩区分"
        '
        'cmbShussanVol
        '
        Me.cmbShussanVol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShussanVol.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbShussanVol.FormattingEnabled = True
        Me.cmbShussanVol.Location = New System.Drawing.Point(700, 21)
        Me.cmbShussanVol.Name = "cmbShussanVol"
        Me.cmbShussanVol.Size = New System.Drawing.Size(42, 21)
        Me.cmbShussanVol.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(611, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "* 在胎週数"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(299, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "* 死産有無"
        '
        'cmbSizanUm
        '
        Me.cmbSizanUm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSizanUm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSizanUm.FormattingEnabled = True
        Me.cmbSizanUm.Location = New System.Drawing.Point(388, 21)
        Me.cmbSizanUm.Name = "cmbSizanUm"
        Me.cmbSizanUm.Size = New System.Drawing.Size(91, 21)
        Me.cmbSizanUm.TabIndex = 2
        '
        'cmbShusanGengo
        '
        Me.cmbShusanGengo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShusanGengo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbShusanGengo.FormattingEnabled = True
        Me.cmbShusanGengo.Location = New System.Drawing.Point(156, 54)
        Me.cmbShusanGengo.Name = "cmbShusanGengo"
        Me.cmbShusanGengo.Size = New System.Drawing.Size(53, 21)
        Me.cmbShusanGengo.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "* 出産年月日"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(611, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "* 出産数"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(611, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "* 入院日数"
        '
        'cmbTeisyutsusaki
        '
        Me.cmbTeisyutsusaki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeisyutsusaki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTeisyutsusaki.FormattingEnabled = True
        Me.cmbTeisyutsusaki.Location = New System.Drawing.Point(124, 37)
        Me.cmbTeisyutsusaki.Name = "cmbTeisyutsusaki"
        Me.cmbTeisyutsusaki.Size = New System.Drawing.Size(187, 21)
        Me.cmbTeisyutsusaki.TabIndex = 158
        '
        'lblTeisyutuSaki
        '
        Me.lblTeisyutuSaki.AutoSize = True
        Me.lblTeisyutuSaki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTeisyutuSaki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTeisyutuSaki.Location = New System.Drawing.Point(28, 40)
        Me.lblTeisyutuSaki.Name = "lblTeisyutuSaki"
        Me.lblTeisyutuSaki.Size = New System.Drawing.Size(68, 13)
        Me.lblTeisyutuSaki.TabIndex = 157
        Me.lblTeisyutuSaki.Text = "* 提出先"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(827, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(167, 16)
        Me.Label17.TabIndex = 159
        Me.Label17.Text = "*は入力必須項目です"
        '
        'frmEditData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbTeisyutsusaki)
        Me.Controls.Add(Me.lblTeisyutuSaki)
        Me.Controls.Add(Me.gpbSyusanJyoho)
        Me.Controls.Add(Me.lblSeikyuNen)
        Me.Controls.Add(Me.UserStatusBar1)
        Me.Controls.Add(Me.lblSeikyuTuki)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.lblSeikyuGengo)
        Me.Controls.Add(Me.lblKabetu)
        Me.Controls.Add(Me.lblSeikyuTuki1)
        Me.Controls.Add(Me.lblSeikyuNen1)
        Me.Controls.Add(Me.gpbMessage)
        Me.Controls.Add(Me.lblSeikyuNenGetu)
        Me.Controls.Add(Me.lblKabetu1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.gpbBiko)
        Me.Controls.Add(Me.gpbSeikyuNaiyo)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblKikanName)
        Me.Controls.Add(Me.lblKikanCD)
        Me.Controls.Add(Me.gpbJyukyusyaJyoho)
        Me.Controls.Add(Me.lblKikan1)
        Me.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.Name = "frmEditData"
        Me.Text = "出産育児一時金請求書データ作成 - 訂正"
        Me.gpbSeikyuNaiyo.ResumeLayout(False)
        Me.gpbSeikyuNaiyo.PerformLayout()
        Me.gpbBiko.ResumeLayout(False)
        Me.gpbBiko.PerformLayout()
        Me.gpbMessage.ResumeLayout(False)
        Me.gpbJyukyusyaJyoho.ResumeLayout(False)
        Me.gpbJyukyusyaJyoho.PerformLayout()
        Me.gpbSyusanJyoho.ResumeLayout(False)
        Me.gpbSyusanJyoho.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
