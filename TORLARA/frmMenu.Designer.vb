<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits Publics.Share.Util.CommonForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnNewEntry As System.Windows.Forms.Button
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblSeikyuTuki = New System.Windows.Forms.Label()
        Me.cmbSeikyuTuki = New System.Windows.Forms.ComboBox()
        Me.lblSeikyuNen = New System.Windows.Forms.Label()
        Me.cmbSeikyuNen = New System.Windows.Forms.ComboBox()
        Me.cmbSeikyuGengo = New System.Windows.Forms.ComboBox()
        Me.lblSeikyuNenGetu = New System.Windows.Forms.Label()
        Me.btnNewEntry = New System.Windows.Forms.Button()
        Me.btnMakeFile = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnMedicalInfo = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.gpbMessage = New System.Windows.Forms.GroupBox()
        Me.rtbMessage = New System.Windows.Forms.RichTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtToiawase = New System.Windows.Forms.RichTextBox()
        Me.UserStatusBar1 = New Publics.Share.Util.UserStatusBar()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gpbMessage.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.lblSeikyuTuki)
        Me.GroupBox1.Controls.Add(Me.cmbSeikyuTuki)
        Me.GroupBox1.Controls.Add(Me.lblSeikyuNen)
        Me.GroupBox1.Controls.Add(Me.cmbSeikyuNen)
        Me.GroupBox1.Controls.Add(Me.cmbSeikyuGengo)
        Me.GroupBox1.Controls.Add(Me.lblSeikyuNenGetu)
        Me.GroupBox1.Controls.Add(Me.btnNewEntry)
        Me.GroupBox1.Controls.Add(Me.btnMakeFile)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(57, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(466, 327)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "◆ 請求データ作成"
        '
        'lblSeikyuTuki
        '
        Me.lblSeikyuTuki.AutoSize = True
        Me.lblSeikyuTuki.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuTuki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuTuki.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSeikyuTuki.Location = New System.Drawing.Point(368, 60)
        Me.lblSeikyuTuki.Name = "lblSeikyuTuki"
        Me.lblSeikyuTuki.Size = New System.Drawing.Size(29, 19)
        Me.lblSeikyuTuki.TabIndex = 103
        Me.lblSeikyuTuki.Text = "月"
        '
        'cmbSeikyuTuki
        '
        Me.cmbSeikyuTuki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeikyuTuki.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeikyuTuki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbSeikyuTuki.FormattingEnabled = True
        Me.cmbSeikyuTuki.Location = New System.Drawing.Point(312, 55)
        Me.cmbSeikyuTuki.Name = "cmbSeikyuTuki"
        Me.cmbSeikyuTuki.Size = New System.Drawing.Size(55, 27)
        Me.cmbSeikyuTuki.TabIndex = 3
        '
        'lblSeikyuNen
        '
        Me.lblSeikyuNen.AutoSize = True
        Me.lblSeikyuNen.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuNen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSeikyuNen.Location = New System.Drawing.Point(277, 60)
        Me.lblSeikyuNen.Name = "lblSeikyuNen"
        Me.lblSeikyuNen.Size = New System.Drawing.Size(29, 19)
        Me.lblSeikyuNen.TabIndex = 102
        Me.lblSeikyuNen.Text = "年"
        '
        'cmbSeikyuNen
        '
        Me.cmbSeikyuNen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeikyuNen.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeikyuNen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbSeikyuNen.FormattingEnabled = True
        Me.cmbSeikyuNen.Location = New System.Drawing.Point(211, 55)
        Me.cmbSeikyuNen.Name = "cmbSeikyuNen"
        Me.cmbSeikyuNen.Size = New System.Drawing.Size(60, 27)
        Me.cmbSeikyuNen.TabIndex = 2
        '
        'cmbSeikyuGengo
        '
        Me.cmbSeikyuGengo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeikyuGengo.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeikyuGengo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbSeikyuGengo.FormattingEnabled = True
        Me.cmbSeikyuGengo.Items.AddRange(New Object() {"平成"})
        Me.cmbSeikyuGengo.Location = New System.Drawing.Point(137, 55)
        Me.cmbSeikyuGengo.Name = "cmbSeikyuGengo"
        Me.cmbSeikyuGengo.Size = New System.Drawing.Size(68, 27)
        Me.cmbSeikyuGengo.TabIndex = 1
        '
        'lblSeikyuNenGetu
        '
        Me.lblSeikyuNenGetu.AutoSize = True
        Me.lblSeikyuNenGetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNenGetu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSeikyuNenGetu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSeikyuNenGetu.Location = New System.Drawing.Point(31, 60)
        Me.lblSeikyuNenGetu.Name = "lblSeikyuNenGetu"
        Me.lblSeikyuNenGetu.Size = New System.Drawing.Size(93, 19)
        Me.lblSeikyuNenGetu.TabIndex = 100
        Me.lblSeikyuNenGetu.Text = "請求年月"
        '
        'btnNewEntry
        '
        Me.btnNewEntry.BackColor = System.Drawing.Color.Transparent
        Me.btnNewEntry.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNewEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNewEntry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNewEntry.Location = New System.Drawing.Point(47, 121)
        Me.btnNewEntry.Name = "btnNewEntry"
        Me.btnNewEntry.Size = New System.Drawing.Size(343, 32)
        Me.btnNewEntry.TabIndex = 7
        Me.btnNewEntry.Text = "新規登録"
        Me.btnNewEntry.UseVisualStyleBackColor = False
        '
        'btnMakeFile
        '
        Me.btnMakeFile.BackColor = System.Drawing.Color.Transparent
        Me.btnMakeFile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMakeFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMakeFile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMakeFile.Location = New System.Drawing.Point(47, 252)
        Me.btnMakeFile.Name = "btnMakeFile"
        Me.btnMakeFile.Size = New System.Drawing.Size(343, 32)
        Me.btnMakeFile.TabIndex = 9
        Me.btnMakeFile.Text = "請求データファイル作成"
        Me.btnMakeFile.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSearch.Location = New System.Drawing.Point(46, 186)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(343, 32)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "検索・訂正"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.btnMedicalInfo)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(58, 375)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(465, 104)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "◆ システム管理"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(152, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 100)
        Me.Panel1.TabIndex = 104
        '
        'btnMedicalInfo
        '
        Me.btnMedicalInfo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnMedicalInfo.BackColor = System.Drawing.Color.Transparent
        Me.btnMedicalInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMedicalInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMedicalInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMedicalInfo.Location = New System.Drawing.Point(46, 39)
        Me.btnMedicalInfo.Name = "btnMedicalInfo"
        Me.btnMedicalInfo.Size = New System.Drawing.Size(343, 32)
        Me.btnMedicalInfo.TabIndex = 10
        Me.btnMedicalInfo.Text = "医療機関等基本情報登録"
        Me.btnMedicalInfo.UseVisualStyleBackColor = False
        '
        'btnFinish
        '
        Me.btnFinish.BackColor = System.Drawing.Color.Transparent
        Me.btnFinish.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFinish.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFinish.Location = New System.Drawing.Point(866, 533)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(111, 30)
        Me.btnFinish.TabIndex = 11
        Me.btnFinish.Tag = "2"
        Me.btnFinish.Text = "終了"
        Me.btnFinish.UseVisualStyleBackColor = False
        '
        'gpbMessage
        '
        Me.gpbMessage.Controls.Add(Me.rtbMessage)
        Me.gpbMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbMessage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbMessage.Location = New System.Drawing.Point(57, 569)
        Me.gpbMessage.Name = "gpbMessage"
        Me.gpbMessage.Size = New System.Drawing.Size(920, 135)
        Me.gpbMessage.TabIndex = 50
        Me.gpbMessage.TabStop = False
        Me.gpbMessage.Text = "メッセージ領域"
        '
        'rtbMessage
        '
        Me.rtbMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.rtbMessage.ForeColor = System.Drawing.Color.Red
        Me.rtbMessage.Location = New System.Drawing.Point(12, 27)
        Me.rtbMessage.Name = "rtbMessage"
        Me.rtbMessage.ReadOnly = True
        Me.rtbMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbMessage.Size = New System.Drawing.Size(898, 102)
        Me.rtbMessage.TabIndex = 92
        Me.rtbMessage.TabStop = False
        Me.rtbMessage.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox3.Controls.Add(Me.txtToiawase)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(551, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(427, 436)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "◆ 問い合わせ情報"
        '
        'txtToiawase
        '
        Me.txtToiawase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtToiawase.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtToiawase.Location = New System.Drawing.Point(19, 55)
        Me.txtToiawase.Name = "txtToiawase"
        Me.txtToiawase.ReadOnly = True
        Me.txtToiawase.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtToiawase.ShowSelectionMargin = True
        Me.txtToiawase.Size = New System.Drawing.Size(405, 275)
        Me.txtToiawase.TabIndex = 1
        Me.txtToiawase.TabStop = False
        Me.txtToiawase.Text = "お問い合わせ先" & Global.Microsoft.VisualBasic.ChrW(10) & "　　" & Global.Microsoft.VisualBasic.ChrW(10) & "　　　  ○○○○○○○○○○" & Global.Microsoft.VisualBasic.ChrW(10) & "　　　  ○○○○○" & Global.Microsoft.VisualBasic.ChrW(10) & "　　　  e-mail:xxxxx@x" & _
            "xxxxxx.xxx" & Global.Microsoft.VisualBasic.ChrW(10) & "        対応時間：９時～１７時３０分" & Global.Microsoft.VisualBasic.ChrW(10) & _
            "　　　　　　　　　　　　　　（月～金）"
        '
        'UserStatusBar1
        '
        Me.UserStatusBar1.BackGroundColor = System.Drawing.Color.Empty
        Me.UserStatusBar1.CurrentTime = "2010/04/19 14:32:18 "
        Me.UserStatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.UserStatusBar1.FontColor = System.Drawing.SystemColors.ControlText
        Me.UserStatusBar1.Interval = 1000
        Me.UserStatusBar1.Location = New System.Drawing.Point(0, 714)
        Me.UserStatusBar1.Name = "UserStatusBar1"
        Me.UserStatusBar1.ShowPanels = True
        Me.UserStatusBar1.Size = New System.Drawing.Size(1018, 22)
        Me.UserStatusBar1.SizingGrip = False
        Me.UserStatusBar1.TabIndex = 137
        Me.UserStatusBar1.Text = "UserStatusBar1"
        Me.UserStatusBar1.UserId = ""
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.UserStatusBar1)
        Me.Controls.Add(Me.gpbMessage)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.Name = "frmMenu"
        Me.Text = "出産育児一時金請求書データ作成業務 - ソフトウェアメニュー"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.gpbMessage.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMedicalInfo As System.Windows.Forms.Button
    Friend WithEvents lblSeikyuTuki As System.Windows.Forms.Label
    Friend WithEvents cmbSeikyuTuki As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSeikyuNen As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSeikyuGengo As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeikyuNenGetu As System.Windows.Forms.Label
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnMakeFile As System.Windows.Forms.Button
    Friend WithEvents gpbMessage As System.Windows.Forms.GroupBox
    Friend WithEvents rtbMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtToiawase As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSeikyuNen As System.Windows.Forms.Label
    Friend WithEvents UserStatusBar1 As Publics.Share.Util.UserStatusBar

End Class
