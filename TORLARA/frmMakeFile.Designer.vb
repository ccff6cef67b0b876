Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMakeFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMakeFile))
        Me.lblKabetsu = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblKikanName = New System.Windows.Forms.Label
        Me.lblKikanCD = New System.Windows.Forms.Label
        Me.lblKikan = New System.Windows.Forms.Label
        Me.lblSeikyuNengetsu = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnHozon = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbTeisyutsusaki = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFolderPath = New System.Windows.Forms.TextBox
        Me.btnFolder = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.lblDairiUketoriTotal = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblSyusanSu = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblKensu = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.gpbMessage = New System.Windows.Forms.GroupBox
        Me.rtbMessage = New System.Windows.Forms.RichTextBox
        Me.btnBack = New System.Windows.Forms.Button
        Me.UserStatusBar1 = New Publics.Share.Util.UserStatusBar
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.gpbMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblKabetsu
        '
        Me.lblKabetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKabetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKabetsu.Location = New System.Drawing.Point(457, 8)
        Me.lblKabetsu.Name = "lblKabetsu"
        Me.lblKabetsu.Size = New System.Drawing.Size(47, 18)
        Me.lblKabetsu.TabIndex = 134
        Me.lblKabetsu.Text = "医科"
        Me.lblKabetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(412, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 13)
        Me.Label20.TabIndex = 133
        Me.Label20.Text = "科別："
        '
        'lblKikanName
        '
        Me.lblKikanName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKikanName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanName.Location = New System.Drawing.Point(663, 8)
        Me.lblKikanName.Name = "lblKikanName"
        Me.lblKikanName.Size = New System.Drawing.Size(341, 18)
        Me.lblKikanName.TabIndex = 132
        Me.lblKikanName.Text = "零一二三四五六七八九零一二三四五六七八九零一二三四五六七八九零一二三四五六七八九"
        Me.lblKikanName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKikanCD
        '
        Me.lblKikanCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKikanCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanCD.Location = New System.Drawing.Point(599, 8)
        Me.lblKikanCD.Name = "lblKikanCD"
        Me.lblKikanCD.Size = New System.Drawing.Size(58, 18)
        Me.lblKikanCD.TabIndex = 131
        Me.lblKikanCD.Text = "0123456"
        Me.lblKikanCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKikan
        '
        Me.lblKikan.AutoSize = True
        Me.lblKikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKikan.Location = New System.Drawing.Point(510, 11)
        Me.lblKikan.Name = "lblKikan"
        Me.lblKikan.Size = New System.Drawing.Size(91, 13)
        Me.lblKikan.TabIndex = 130
        Me.lblKikan.Text = "医療機関等："
        '
        'lblSeikyuNengetsu
        '
        Me.lblSeikyuNengetsu.AutoSize = True
        Me.lblSeikyuNengetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuNengetsu.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSeikyuNengetsu.Location = New System.Drawing.Point(40, 35)
        Me.lblSeikyuNengetsu.Name = "lblSeikyuNengetsu"
        Me.lblSeikyuNengetsu.Size = New System.Drawing.Size(219, 19)
        Me.lblSeikyuNengetsu.TabIndex = 124
        Me.lblSeikyuNengetsu.Text = "平成　２１年　９月分"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(253, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(489, 19)
        Me.Label4.TabIndex = 124
        Me.Label4.Text = "の請求データファイルを指定フォルダに作成します。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(51, 244)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 19)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "保存先を指定してください。"
        '
        'btnHozon
        '
        Me.btnHozon.BackColor = System.Drawing.Color.Transparent
        Me.btnHozon.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHozon.Location = New System.Drawing.Point(12, 471)
        Me.btnHozon.Name = "btnHozon"
        Me.btnHozon.Size = New System.Drawing.Size(100, 28)
        Me.btnHozon.TabIndex = 2
        Me.btnHozon.Text = "実行"
        Me.btnHozon.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbTeisyutsusaki)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtFolderPath)
        Me.GroupBox1.Controls.Add(Me.btnFolder)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtFileName)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.groupBox2)
        Me.GroupBox1.Controls.Add(Me.lblSeikyuNengetsu)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(992, 358)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "◆ 請求データファイル作成"
        '
        'cmbTeisyutsusaki
        '
        Me.cmbTeisyutsusaki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeisyutsusaki.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTeisyutsusaki.FormattingEnabled = True
        Me.cmbTeisyutsusaki.Location = New System.Drawing.Point(165, 80)
        Me.cmbTeisyutsusaki.Name = "cmbTeisyutsusaki"
        Me.cmbTeisyutsusaki.Size = New System.Drawing.Size(279, 29)
        Me.cmbTeisyutsusaki.TabIndex = 155
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(51, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 21)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "* 提出先"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(143, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 21)
        Me.Label5.TabIndex = 153
        Me.Label5.Text = "："
        '
        'txtFolderPath
        '
        Me.txtFolderPath.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtFolderPath.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFolderPath.Location = New System.Drawing.Point(291, 241)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(586, 26)
        Me.txtFolderPath.TabIndex = 152
        Me.txtFolderPath.TabStop = False
        '
        'btnFolder
        '
        Me.btnFolder.BackColor = System.Drawing.Color.Transparent
        Me.btnFolder.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFolder.Location = New System.Drawing.Point(883, 238)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(64, 30)
        Me.btnFolder.TabIndex = 151
        Me.btnFolder.Text = "参照"
        Me.btnFolder.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(137, 279)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 19)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "作成ファイル名"
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFileName.Location = New System.Drawing.Point(291, 276)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(223, 26)
        Me.txtFileName.TabIndex = 148
        Me.txtFileName.TabStop = False
        Me.txtFileName.Text = "XAAAAAAA.UKE"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(263, 279)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 19)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "："
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.lblDairiUketoriTotal)
        Me.groupBox2.Controls.Add(Me.Label10)
        Me.groupBox2.Controls.Add(Me.lblSyusanSu)
        Me.groupBox2.Controls.Add(Me.Label12)
        Me.groupBox2.Controls.Add(Me.lblKensu)
        Me.groupBox2.Controls.Add(Me.Label14)
        Me.groupBox2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.groupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.groupBox2.Location = New System.Drawing.Point(48, 128)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(908, 72)
        Me.groupBox2.TabIndex = 140
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "対象請求データ"
        '
        'lblDairiUketoriTotal
        '
        Me.lblDairiUketoriTotal.BackColor = System.Drawing.Color.White
        Me.lblDairiUketoriTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDairiUketoriTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDairiUketoriTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDairiUketoriTotal.Location = New System.Drawing.Point(611, 28)
        Me.lblDairiUketoriTotal.Name = "lblDairiUketoriTotal"
        Me.lblDairiUketoriTotal.Size = New System.Drawing.Size(162, 25)
        Me.lblDairiUketoriTotal.TabIndex = 133
        Me.lblDairiUketoriTotal.Text = "999,999,999,999"
        Me.lblDairiUketoriTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(459, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 19)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "代理受取額合計："
        '
        'lblSyusanSu
        '
        Me.lblSyusanSu.BackColor = System.Drawing.Color.White
        Me.lblSyusanSu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSyusanSu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyusanSu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyusanSu.Location = New System.Drawing.Point(340, 27)
        Me.lblSyusanSu.Name = "lblSyusanSu"
        Me.lblSyusanSu.Size = New System.Drawing.Size(90, 25)
        Me.lblSyusanSu.TabIndex = 131
        Me.lblSyusanSu.Text = "999,999"
        Me.lblSyusanSu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(264, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 19)
        Me.Label12.TabIndex = 130
        Me.Label12.Text = "出産数："
        '
        'lblKensu
        '
        Me.lblKensu.BackColor = System.Drawing.Color.White
        Me.lblKensu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKensu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKensu.Location = New System.Drawing.Point(145, 27)
        Me.lblKensu.Name = "lblKensu"
        Me.lblKensu.Size = New System.Drawing.Size(90, 25)
        Me.lblKensu.TabIndex = 1
        Me.lblKensu.Text = "999,999"
        Me.lblKensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(89, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 19)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "件数："
        '
        'gpbMessage
        '
        Me.gpbMessage.Controls.Add(Me.rtbMessage)
        Me.gpbMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gpbMessage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gpbMessage.Location = New System.Drawing.Point(12, 505)
        Me.gpbMessage.Name = "gpbMessage"
        Me.gpbMessage.Size = New System.Drawing.Size(992, 203)
        Me.gpbMessage.TabIndex = 139
        Me.gpbMessage.TabStop = False
        Me.gpbMessage.Text = "メッセージ領域"
        '
        'rtbMessage
        '
        Me.rtbMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtbMessage.ForeColor = System.Drawing.Color.Red
        Me.rtbMessage.Location = New System.Drawing.Point(11, 22)
        Me.rtbMessage.Name = "rtbMessage"
        Me.rtbMessage.ReadOnly = True
        Me.rtbMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbMessage.Size = New System.Drawing.Size(971, 175)
        Me.rtbMessage.TabIndex = 32
        Me.rtbMessage.TabStop = False
        Me.rtbMessage.Text = ""
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.Location = New System.Drawing.Point(904, 474)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(100, 28)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'UserStatusBar1
        '
        Me.UserStatusBar1.BackGroundColor = System.Drawing.Color.Empty
        Me.UserStatusBar1.CurrentTime = "2010/04/19 15:32:02 "
        Me.UserStatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UserStatusBar1.FontColor = System.Drawing.Color.Empty
        Me.UserStatusBar1.Interval = 1000
        Me.UserStatusBar1.Location = New System.Drawing.Point(0, 714)
        Me.UserStatusBar1.Name = "UserStatusBar1"
        Me.UserStatusBar1.ShowPanels = True
        Me.UserStatusBar1.Size = New System.Drawing.Size(1018, 22)
        Me.UserStatusBar1.SizingGrip = False
        Me.UserStatusBar1.TabIndex = 136
        Me.UserStatusBar1.Text = "UserStatusBar1"
        Me.UserStatusBar1.UserId = ""
        '
        'frmMakeFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.gpbMessage)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnHozon)
        Me.Controls.Add(Me.UserStatusBar1)
        Me.Controls.Add(Me.lblKabetsu)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblKikanName)
        Me.Controls.Add(Me.lblKikanCD)
        Me.Controls.Add(Me.lblKikan)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.Name = "frmMakeFile"
        Me.Text = "出産育児一時金請求書データ作成業務 - 請求データファイル作成"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        Me.gpbMessage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblKabetsu As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblKikanName As System.Windows.Forms.Label
    Friend WithEvents lblKikanCD As System.Windows.Forms.Label
    Friend WithEvents lblKikan As System.Windows.Forms.Label
    Friend WithEvents lblSeikyuNengetsu As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UserStatusBar1 As Publics.Share.Util.UserStatusBar
    Friend WithEvents btnHozon As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gpbMessage As System.Windows.Forms.GroupBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents rtbMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDairiUketoriTotal As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSyusanSu As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblKensu As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbTeisyutsusaki As System.Windows.Forms.ComboBox
End Class
