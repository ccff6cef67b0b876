<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMedicalInfo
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMedicalInfo))
        Me.lblKikanName = New System.Windows.Forms.Label
        Me.txtKikanName = New System.Windows.Forms.TextBox
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnKakutei = New System.Windows.Forms.Button
        Me.lblKikanCD = New System.Windows.Forms.Label
        Me.lblTodofuken = New System.Windows.Forms.Label
        Me.lblKabetu = New System.Windows.Forms.Label
        Me.cmbKabetu = New System.Windows.Forms.ComboBox
        Me.gpbMessage = New System.Windows.Forms.GroupBox
        Me.rtbMessage = New System.Windows.Forms.RichTextBox
        Me.gpbKihon = New System.Windows.Forms.GroupBox
        Me.cmbFuken = New System.Windows.Forms.ComboBox
        Me.txtBunbenKikancd = New System.Windows.Forms.TextBox
        Me.lblSogoIppanKubun = New System.Windows.Forms.Label
        Me.txtKikanCD = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.UserStatusBar1 = New Publics.Share.Util.UserStatusBar
        Me.gpbMessage.SuspendLayout()
        Me.gpbKihon.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblKikanName
        '
        Me.lblKikanName.AutoSize = True
        Me.lblKikanName.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKikanName.Location = New System.Drawing.Point(19, 249)
        Me.lblKikanName.Name = "lblKikanName"
        Me.lblKikanName.Size = New System.Drawing.Size(211, 24)
        Me.lblKikanName.TabIndex = 12
        Me.lblKikanName.Text = "* 医療機関等名称"
        '
        'txtKikanName
        '
        Me.txtKikanName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKikanName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKikanName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKikanName.Location = New System.Drawing.Point(284, 249)
        Me.txtKikanName.MaxLength = 40
        Me.txtKikanName.Name = "txtKikanName"
        Me.txtKikanName.Size = New System.Drawing.Size(453, 28)
        Me.txtKikanName.TabIndex = 5
        Me.txtKikanName.Text = "零一二三四五六七八九零一二三四五六七八九"
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBack.Location = New System.Drawing.Point(890, 485)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(100, 30)
        Me.btnBack.TabIndex = 6
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'btnKakutei
        '
        Me.btnKakutei.BackColor = System.Drawing.Color.Transparent
        Me.btnKakutei.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKakutei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKakutei.Location = New System.Drawing.Point(29, 483)
        Me.btnKakutei.Name = "btnKakutei"
        Me.btnKakutei.Size = New System.Drawing.Size(100, 30)
        Me.btnKakutei.TabIndex = 5
        Me.btnKakutei.Text = "確定"
        Me.btnKakutei.UseVisualStyleBackColor = False
        '
        'lblKikanCD
        '
        Me.lblKikanCD.AutoSize = True
        Me.lblKikanCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanCD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKikanCD.Location = New System.Drawing.Point(19, 149)
        Me.lblKikanCD.Name = "lblKikanCD"
        Me.lblKikanCD.Size = New System.Drawing.Size(236, 24)
        Me.lblKikanCD.TabIndex = 22
        Me.lblKikanCD.Text = "* 医療機関等コード"
        '
        'lblTodofuken
        '
        Me.lblTodofuken.AutoSize = True
        Me.lblTodofuken.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTodofuken.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTodofuken.Location = New System.Drawing.Point(19, 49)
        Me.lblTodofuken.Name = "lblTodofuken"
        Me.lblTodofuken.Size = New System.Drawing.Size(136, 24)
        Me.lblTodofuken.TabIndex = 25
        Me.lblTodofuken.Text = "* 都道府県"
        '
        'lblKabetu
        '
        Me.lblKabetu.AutoSize = True
        Me.lblKabetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKabetu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKabetu.Location = New System.Drawing.Point(19, 99)
        Me.lblKabetu.Name = "lblKabetu"
        Me.lblKabetu.Size = New System.Drawing.Size(86, 24)
        Me.lblKabetu.TabIndex = 45
        Me.lblKabetu.Text = "* 科別"
        '
        'cmbKabetu
        '
        Me.cmbKabetu.BackColor = System.Drawing.Color.White
        Me.cmbKabetu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKabetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbKabetu.FormattingEnabled = True
        Me.cmbKabetu.Items.AddRange(New Object() {"医科", "歯科", "調剤", "訪問"})
        Me.cmbKabetu.Location = New System.Drawing.Point(284, 99)
        Me.cmbKabetu.Name = "cmbKabetu"
        Me.cmbKabetu.Size = New System.Drawing.Size(130, 29)
        Me.cmbKabetu.TabIndex = 2
        '
        'gpbMessage
        '
        Me.gpbMessage.Controls.Add(Me.rtbMessage)
        Me.gpbMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbMessage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbMessage.Location = New System.Drawing.Point(29, 521)
        Me.gpbMessage.Name = "gpbMessage"
        Me.gpbMessage.Size = New System.Drawing.Size(961, 186)
        Me.gpbMessage.TabIndex = 3
        Me.gpbMessage.TabStop = False
        Me.gpbMessage.Text = "メッセージ領域"
        '
        'rtbMessage
        '
        Me.rtbMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtbMessage.ForeColor = System.Drawing.Color.Red
        Me.rtbMessage.Location = New System.Drawing.Point(6, 27)
        Me.rtbMessage.Name = "rtbMessage"
        Me.rtbMessage.ReadOnly = True
        Me.rtbMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbMessage.Size = New System.Drawing.Size(949, 153)
        Me.rtbMessage.TabIndex = 31
        Me.rtbMessage.TabStop = False
        Me.rtbMessage.Text = resources.GetString("rtbMessage.Text")
        '
        'gpbKihon
        '
        Me.gpbKihon.Controls.Add(Me.cmbFuken)
        Me.gpbKihon.Controls.Add(Me.txtBunbenKikancd)
        Me.gpbKihon.Controls.Add(Me.lblSogoIppanKubun)
        Me.gpbKihon.Controls.Add(Me.lblTodofuken)
        Me.gpbKihon.Controls.Add(Me.txtKikanCD)
        Me.gpbKihon.Controls.Add(Me.txtKikanName)
        Me.gpbKihon.Controls.Add(Me.cmbKabetu)
        Me.gpbKihon.Controls.Add(Me.lblKikanName)
        Me.gpbKihon.Controls.Add(Me.lblKabetu)
        Me.gpbKihon.Controls.Add(Me.lblKikanCD)
        Me.gpbKihon.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbKihon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbKihon.Location = New System.Drawing.Point(29, 43)
        Me.gpbKihon.Name = "gpbKihon"
        Me.gpbKihon.Size = New System.Drawing.Size(961, 305)
        Me.gpbKihon.TabIndex = 1
        Me.gpbKihon.TabStop = False
        Me.gpbKihon.Text = "◆ 基本情報"
        '
        'cmbFuken
        '
        Me.cmbFuken.BackColor = System.Drawing.Color.White
        Me.cmbFuken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFuken.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbFuken.FormattingEnabled = True
        Me.cmbFuken.Location = New System.Drawing.Point(284, 49)
        Me.cmbFuken.Name = "cmbFuken"
        Me.cmbFuken.Size = New System.Drawing.Size(130, 29)
        Me.cmbFuken.TabIndex = 1
        '
        'txtBunbenKikancd
        '
        Me.txtBunbenKikancd.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBunbenKikancd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBunbenKikancd.Location = New System.Drawing.Point(284, 199)
        Me.txtBunbenKikancd.MaxLength = 10
        Me.txtBunbenKikancd.Name = "txtBunbenKikancd"
        Me.txtBunbenKikancd.Size = New System.Drawing.Size(130, 28)
        Me.txtBunbenKikancd.TabIndex = 4
        Me.txtBunbenKikancd.Text = "9999999999"
        Me.txtBunbenKikancd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSogoIppanKubun
        '
        Me.lblSogoIppanKubun.AutoSize = True
        Me.lblSogoIppanKubun.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSogoIppanKubun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSogoIppanKubun.Location = New System.Drawing.Point(45, 199)
        Me.lblSogoIppanKubun.Name = "lblSogoIppanKubun"
        Me.lblSogoIppanKubun.Size = New System.Drawing.Size(202, 24)
        Me.lblSogoIppanKubun.TabIndex = 47
        Me.lblSogoIppanKubun.Text = "分娩機関管理番号"
        '
        'txtKikanCD
        '
        Me.txtKikanCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKikanCD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKikanCD.Location = New System.Drawing.Point(284, 149)
        Me.txtKikanCD.MaxLength = 7
        Me.txtKikanCD.Name = "txtKikanCD"
        Me.txtKikanCD.Size = New System.Drawing.Size(108, 28)
        Me.txtKikanCD.TabIndex = 3
        Me.txtKikanCD.Text = "9999999"
        Me.txtKikanCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(823, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "*は入力必須項目です"
        '
        'UserStatusBar1
        '
        Me.UserStatusBar1.BackGroundColor = System.Drawing.Color.Empty
        Me.UserStatusBar1.CurrentTime = "2010/04/20 12:51:44 "
        Me.UserStatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UserStatusBar1.FontColor = System.Drawing.SystemColors.ControlText
        Me.UserStatusBar1.Interval = 1000
        Me.UserStatusBar1.Location = New System.Drawing.Point(0, 714)
        Me.UserStatusBar1.Name = "UserStatusBar1"
        Me.UserStatusBar1.ShowPanels = True
        Me.UserStatusBar1.Size = New System.Drawing.Size(1018, 22)
        Me.UserStatusBar1.SizingGrip = False
        Me.UserStatusBar1.TabIndex = 20
        Me.UserStatusBar1.Text = "UserStatusBar1"
        Me.UserStatusBar1.UserId = ""
        '
        'frmMedicalInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gpbKihon)
        Me.Controls.Add(Me.gpbMessage)
        Me.Controls.Add(Me.UserStatusBar1)
        Me.Controls.Add(Me.btnKakutei)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.MinimizeBox = False
        Me.Name = "frmMedicalInfo"
        Me.Text = "出産育児一時金請求書データ作成業務 - 医療機関等基本情報登録"
        Me.gpbMessage.ResumeLayout(False)
        Me.gpbKihon.ResumeLayout(False)
        Me.gpbKihon.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnKakutei As System.Windows.Forms.Button
    Friend WithEvents txtKikanName As System.Windows.Forms.TextBox
    Friend WithEvents lblKikanName As System.Windows.Forms.Label
    Friend WithEvents UserStatusBar1 As Publics.Share.Util.UserStatusBar
    Friend WithEvents lblKikanCD As System.Windows.Forms.Label
    Friend WithEvents lblTodofuken As System.Windows.Forms.Label
    Friend WithEvents lblKabetu As System.Windows.Forms.Label
    Friend WithEvents cmbKabetu As System.Windows.Forms.ComboBox
    Friend WithEvents gpbMessage As System.Windows.Forms.GroupBox
    Friend WithEvents gpbKihon As System.Windows.Forms.GroupBox
    Friend WithEvents lblSogoIppanKubun As System.Windows.Forms.Label
    Friend WithEvents rtbMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents txtBunbenKikancd As System.Windows.Forms.TextBox
    Friend WithEvents txtKikanCD As System.Windows.Forms.TextBox
    Friend WithEvents cmbFuken As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
