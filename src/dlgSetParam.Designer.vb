<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetParam
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSetParam))
        Me.BTN_OK = New System.Windows.Forms.Button()
        Me.LNK_VERSION = New System.Windows.Forms.LinkLabel()
        Me.LNK_STARTUP = New System.Windows.Forms.LinkLabel()
        Me.LNK_HELP = New System.Windows.Forms.LinkLabel()
        Me.GRB_PARAM2 = New DelayedStartUp1.ColoredGroupBox2()
        Me.BTN_FILENAME2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NUD_SECONDS2 = New System.Windows.Forms.NumericUpDown()
        Me.CCN_FILENAME2 = New DelayedStartUp1.TXT_FILENAME()
        Me.CHK_USE2 = New System.Windows.Forms.CheckBox()
        Me.GRB_PARAM1 = New DelayedStartUp1.ColoredGroupBox2()
        Me.BTN_FILENAME1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUD_SECONDS1 = New System.Windows.Forms.NumericUpDown()
        Me.CCN_FILENAME1 = New DelayedStartUp1.TXT_FILENAME()
        Me.CHK_USE1 = New System.Windows.Forms.CheckBox()
        Me.GRB_PARAM0 = New DelayedStartUp1.ColoredGroupBox2()
        Me.BTN_FILENAME0 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUD_SECONDS0 = New System.Windows.Forms.NumericUpDown()
        Me.CCN_FILENAME0 = New DelayedStartUp1.TXT_FILENAME()
        Me.CHK_USE0 = New System.Windows.Forms.CheckBox()
        Me.LNK_STARTDEL = New System.Windows.Forms.LinkLabel()
        Me.PNL_STATUS = New System.Windows.Forms.Panel()
        Me.STS_GUIDE = New System.Windows.Forms.Label()
        Me.CHK_OutputLog = New System.Windows.Forms.CheckBox()
        Me.GRB_PARAM2.SuspendLayout()
        CType(Me.NUD_SECONDS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB_PARAM1.SuspendLayout()
        CType(Me.NUD_SECONDS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB_PARAM0.SuspendLayout()
        CType(Me.NUD_SECONDS0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNL_STATUS.SuspendLayout()
        Me.SuspendLayout()
        '
        'BTN_OK
        '
        Me.BTN_OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_OK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTN_OK.ForeColor = System.Drawing.Color.Red
        Me.BTN_OK.Location = New System.Drawing.Point(512, 289)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(97, 28)
        Me.BTN_OK.TabIndex = 4
        Me.BTN_OK.Text = "登録"
        Me.BTN_OK.UseVisualStyleBackColor = False
        '
        'LNK_VERSION
        '
        Me.LNK_VERSION.AutoSize = True
        Me.LNK_VERSION.Location = New System.Drawing.Point(12, 298)
        Me.LNK_VERSION.Name = "LNK_VERSION"
        Me.LNK_VERSION.Size = New System.Drawing.Size(82, 12)
        Me.LNK_VERSION.TabIndex = 11
        Me.LNK_VERSION.TabStop = True
        Me.LNK_VERSION.Text = "バージョン情報"
        '
        'LNK_STARTUP
        '
        Me.LNK_STARTUP.AutoSize = True
        Me.LNK_STARTUP.Location = New System.Drawing.Point(178, 298)
        Me.LNK_STARTUP.Name = "LNK_STARTUP"
        Me.LNK_STARTUP.Size = New System.Drawing.Size(100, 12)
        Me.LNK_STARTUP.TabIndex = 13
        Me.LNK_STARTUP.TabStop = True
        Me.LNK_STARTUP.Text = "スタートアップ登録"
        '
        'LNK_HELP
        '
        Me.LNK_HELP.AutoSize = True
        Me.LNK_HELP.Location = New System.Drawing.Point(108, 298)
        Me.LNK_HELP.Name = "LNK_HELP"
        Me.LNK_HELP.Size = New System.Drawing.Size(53, 12)
        Me.LNK_HELP.TabIndex = 12
        Me.LNK_HELP.TabStop = True
        Me.LNK_HELP.Text = "概要説明"
        '
        'GRB_PARAM2
        '
        Me.GRB_PARAM2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.GRB_PARAM2.Controls.Add(Me.BTN_FILENAME2)
        Me.GRB_PARAM2.Controls.Add(Me.Label5)
        Me.GRB_PARAM2.Controls.Add(Me.Label6)
        Me.GRB_PARAM2.Controls.Add(Me.NUD_SECONDS2)
        Me.GRB_PARAM2.Controls.Add(Me.CCN_FILENAME2)
        Me.GRB_PARAM2.Controls.Add(Me.CHK_USE2)
        Me.GRB_PARAM2.Location = New System.Drawing.Point(8, 187)
        Me.GRB_PARAM2.Name = "GRB_PARAM2"
        Me.GRB_PARAM2.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.GRB_PARAM2.Size = New System.Drawing.Size(601, 84)
        Me.GRB_PARAM2.TabIndex = 2
        Me.GRB_PARAM2.TitleFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GRB_PARAM2.TitleForeColor = System.Drawing.Color.Purple
        Me.GRB_PARAM2.TitleText = "スタートアップ③"
        '
        'BTN_FILENAME2
        '
        Me.BTN_FILENAME2.Location = New System.Drawing.Point(580, 32)
        Me.BTN_FILENAME2.Name = "BTN_FILENAME2"
        Me.BTN_FILENAME2.Size = New System.Drawing.Size(18, 22)
        Me.BTN_FILENAME2.TabIndex = 3
        Me.BTN_FILENAME2.TabStop = False
        Me.BTN_FILENAME2.Text = "-"
        Me.BTN_FILENAME2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(25, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "遅延秒数"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.Location = New System.Drawing.Point(8, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 12)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "起動ファイル"
        '
        'NUD_SECONDS2
        '
        Me.NUD_SECONDS2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD_SECONDS2.Location = New System.Drawing.Point(80, 58)
        Me.NUD_SECONDS2.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NUD_SECONDS2.Name = "NUD_SECONDS2"
        Me.NUD_SECONDS2.Size = New System.Drawing.Size(43, 20)
        Me.NUD_SECONDS2.TabIndex = 2
        Me.NUD_SECONDS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CCN_FILENAME2
        '
        Me.CCN_FILENAME2.AllowDrop = True
        Me.CCN_FILENAME2.BackColor = System.Drawing.Color.White
        Me.CCN_FILENAME2.FileName = ""
        Me.CCN_FILENAME2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CCN_FILENAME2.Location = New System.Drawing.Point(80, 33)
        Me.CCN_FILENAME2.MaxLength = 1024
        Me.CCN_FILENAME2.Name = "CCN_FILENAME2"
        Me.CCN_FILENAME2.ReadOnly = True
        Me.CCN_FILENAME2.Size = New System.Drawing.Size(500, 20)
        Me.CCN_FILENAME2.TabIndex = 1
        '
        'CHK_USE2
        '
        Me.CHK_USE2.AutoSize = True
        Me.CHK_USE2.ForeColor = System.Drawing.Color.Green
        Me.CHK_USE2.Location = New System.Drawing.Point(23, 14)
        Me.CHK_USE2.Name = "CHK_USE2"
        Me.CHK_USE2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CHK_USE2.Size = New System.Drawing.Size(72, 16)
        Me.CHK_USE2.TabIndex = 0
        Me.CHK_USE2.Text = "使用区分"
        Me.CHK_USE2.UseVisualStyleBackColor = True
        '
        'GRB_PARAM1
        '
        Me.GRB_PARAM1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.GRB_PARAM1.Controls.Add(Me.BTN_FILENAME1)
        Me.GRB_PARAM1.Controls.Add(Me.Label3)
        Me.GRB_PARAM1.Controls.Add(Me.Label4)
        Me.GRB_PARAM1.Controls.Add(Me.NUD_SECONDS1)
        Me.GRB_PARAM1.Controls.Add(Me.CCN_FILENAME1)
        Me.GRB_PARAM1.Controls.Add(Me.CHK_USE1)
        Me.GRB_PARAM1.Location = New System.Drawing.Point(7, 96)
        Me.GRB_PARAM1.Name = "GRB_PARAM1"
        Me.GRB_PARAM1.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.GRB_PARAM1.Size = New System.Drawing.Size(601, 84)
        Me.GRB_PARAM1.TabIndex = 1
        Me.GRB_PARAM1.TitleFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GRB_PARAM1.TitleForeColor = System.Drawing.Color.Purple
        Me.GRB_PARAM1.TitleText = "スタートアップ②"
        '
        'BTN_FILENAME1
        '
        Me.BTN_FILENAME1.Location = New System.Drawing.Point(580, 32)
        Me.BTN_FILENAME1.Name = "BTN_FILENAME1"
        Me.BTN_FILENAME1.Size = New System.Drawing.Size(18, 22)
        Me.BTN_FILENAME1.TabIndex = 3
        Me.BTN_FILENAME1.TabStop = False
        Me.BTN_FILENAME1.Text = "-"
        Me.BTN_FILENAME1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(25, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "遅延秒数"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Location = New System.Drawing.Point(8, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "起動ファイル"
        '
        'NUD_SECONDS1
        '
        Me.NUD_SECONDS1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD_SECONDS1.Location = New System.Drawing.Point(80, 58)
        Me.NUD_SECONDS1.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NUD_SECONDS1.Name = "NUD_SECONDS1"
        Me.NUD_SECONDS1.Size = New System.Drawing.Size(43, 20)
        Me.NUD_SECONDS1.TabIndex = 2
        Me.NUD_SECONDS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CCN_FILENAME1
        '
        Me.CCN_FILENAME1.AllowDrop = True
        Me.CCN_FILENAME1.BackColor = System.Drawing.Color.White
        Me.CCN_FILENAME1.FileName = ""
        Me.CCN_FILENAME1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CCN_FILENAME1.Location = New System.Drawing.Point(80, 33)
        Me.CCN_FILENAME1.MaxLength = 1024
        Me.CCN_FILENAME1.Name = "CCN_FILENAME1"
        Me.CCN_FILENAME1.ReadOnly = True
        Me.CCN_FILENAME1.Size = New System.Drawing.Size(500, 20)
        Me.CCN_FILENAME1.TabIndex = 1
        '
        'CHK_USE1
        '
        Me.CHK_USE1.AutoSize = True
        Me.CHK_USE1.ForeColor = System.Drawing.Color.Green
        Me.CHK_USE1.Location = New System.Drawing.Point(23, 14)
        Me.CHK_USE1.Name = "CHK_USE1"
        Me.CHK_USE1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CHK_USE1.Size = New System.Drawing.Size(72, 16)
        Me.CHK_USE1.TabIndex = 0
        Me.CHK_USE1.Text = "使用区分"
        Me.CHK_USE1.UseVisualStyleBackColor = True
        '
        'GRB_PARAM0
        '
        Me.GRB_PARAM0.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.GRB_PARAM0.Controls.Add(Me.BTN_FILENAME0)
        Me.GRB_PARAM0.Controls.Add(Me.Label2)
        Me.GRB_PARAM0.Controls.Add(Me.Label1)
        Me.GRB_PARAM0.Controls.Add(Me.NUD_SECONDS0)
        Me.GRB_PARAM0.Controls.Add(Me.CCN_FILENAME0)
        Me.GRB_PARAM0.Controls.Add(Me.CHK_USE0)
        Me.GRB_PARAM0.Location = New System.Drawing.Point(7, 5)
        Me.GRB_PARAM0.Name = "GRB_PARAM0"
        Me.GRB_PARAM0.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.GRB_PARAM0.Size = New System.Drawing.Size(601, 84)
        Me.GRB_PARAM0.TabIndex = 0
        Me.GRB_PARAM0.TitleFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GRB_PARAM0.TitleForeColor = System.Drawing.Color.Purple
        Me.GRB_PARAM0.TitleText = "スタートアップ①"
        '
        'BTN_FILENAME0
        '
        Me.BTN_FILENAME0.Location = New System.Drawing.Point(580, 32)
        Me.BTN_FILENAME0.Name = "BTN_FILENAME0"
        Me.BTN_FILENAME0.Size = New System.Drawing.Size(18, 22)
        Me.BTN_FILENAME0.TabIndex = 3
        Me.BTN_FILENAME0.TabStop = False
        Me.BTN_FILENAME0.Text = "-"
        Me.BTN_FILENAME0.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(25, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "遅延秒数"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(8, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "起動ファイル"
        '
        'NUD_SECONDS0
        '
        Me.NUD_SECONDS0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD_SECONDS0.Location = New System.Drawing.Point(80, 58)
        Me.NUD_SECONDS0.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NUD_SECONDS0.Name = "NUD_SECONDS0"
        Me.NUD_SECONDS0.Size = New System.Drawing.Size(43, 20)
        Me.NUD_SECONDS0.TabIndex = 2
        Me.NUD_SECONDS0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CCN_FILENAME0
        '
        Me.CCN_FILENAME0.AllowDrop = True
        Me.CCN_FILENAME0.BackColor = System.Drawing.Color.White
        Me.CCN_FILENAME0.FileName = ""
        Me.CCN_FILENAME0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CCN_FILENAME0.Location = New System.Drawing.Point(80, 33)
        Me.CCN_FILENAME0.MaxLength = 1024
        Me.CCN_FILENAME0.Name = "CCN_FILENAME0"
        Me.CCN_FILENAME0.ReadOnly = True
        Me.CCN_FILENAME0.Size = New System.Drawing.Size(500, 20)
        Me.CCN_FILENAME0.TabIndex = 1
        '
        'CHK_USE0
        '
        Me.CHK_USE0.AutoSize = True
        Me.CHK_USE0.ForeColor = System.Drawing.Color.Green
        Me.CHK_USE0.Location = New System.Drawing.Point(23, 14)
        Me.CHK_USE0.Name = "CHK_USE0"
        Me.CHK_USE0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CHK_USE0.Size = New System.Drawing.Size(72, 16)
        Me.CHK_USE0.TabIndex = 0
        Me.CHK_USE0.Text = "使用区分"
        Me.CHK_USE0.UseVisualStyleBackColor = True
        '
        'LNK_STARTDEL
        '
        Me.LNK_STARTDEL.AutoSize = True
        Me.LNK_STARTDEL.Location = New System.Drawing.Point(296, 297)
        Me.LNK_STARTDEL.Name = "LNK_STARTDEL"
        Me.LNK_STARTDEL.Size = New System.Drawing.Size(100, 12)
        Me.LNK_STARTDEL.TabIndex = 14
        Me.LNK_STARTDEL.TabStop = True
        Me.LNK_STARTDEL.Text = "スタートアップ削除"
        '
        'PNL_STATUS
        '
        Me.PNL_STATUS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PNL_STATUS.Controls.Add(Me.STS_GUIDE)
        Me.PNL_STATUS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PNL_STATUS.Location = New System.Drawing.Point(0, 322)
        Me.PNL_STATUS.Margin = New System.Windows.Forms.Padding(0)
        Me.PNL_STATUS.Name = "PNL_STATUS"
        Me.PNL_STATUS.Size = New System.Drawing.Size(615, 22)
        Me.PNL_STATUS.TabIndex = 8
        '
        'STS_GUIDE
        '
        Me.STS_GUIDE.AutoSize = True
        Me.STS_GUIDE.Dock = System.Windows.Forms.DockStyle.Left
        Me.STS_GUIDE.Location = New System.Drawing.Point(0, 0)
        Me.STS_GUIDE.Name = "STS_GUIDE"
        Me.STS_GUIDE.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.STS_GUIDE.Size = New System.Drawing.Size(82, 18)
        Me.STS_GUIDE.TabIndex = 0
        Me.STS_GUIDE.Text = "あああああああ"
        '
        'CHK_OutputLog
        '
        Me.CHK_OutputLog.AutoSize = True
        Me.CHK_OutputLog.ForeColor = System.Drawing.Color.Blue
        Me.CHK_OutputLog.Location = New System.Drawing.Point(16, 276)
        Me.CHK_OutputLog.Name = "CHK_OutputLog"
        Me.CHK_OutputLog.Size = New System.Drawing.Size(419, 16)
        Me.CHK_OutputLog.TabIndex = 3
        Me.CHK_OutputLog.TabStop = False
        Me.CHK_OutputLog.Text = "起動・終了とエラー状態をログに出力する(マイドキュメント下のLOGフォルダ内)"
        Me.CHK_OutputLog.UseVisualStyleBackColor = True
        '
        'dlgSetParam
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(615, 344)
        Me.Controls.Add(Me.CHK_OutputLog)
        Me.Controls.Add(Me.PNL_STATUS)
        Me.Controls.Add(Me.LNK_STARTDEL)
        Me.Controls.Add(Me.LNK_HELP)
        Me.Controls.Add(Me.LNK_STARTUP)
        Me.Controls.Add(Me.LNK_VERSION)
        Me.Controls.Add(Me.BTN_OK)
        Me.Controls.Add(Me.GRB_PARAM2)
        Me.Controls.Add(Me.GRB_PARAM1)
        Me.Controls.Add(Me.GRB_PARAM0)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetParam"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スタートアップ遅延起動プログラム(設定)"
        Me.GRB_PARAM2.ResumeLayout(False)
        Me.GRB_PARAM2.PerformLayout()
        CType(Me.NUD_SECONDS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB_PARAM1.ResumeLayout(False)
        Me.GRB_PARAM1.PerformLayout()
        CType(Me.NUD_SECONDS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB_PARAM0.ResumeLayout(False)
        Me.GRB_PARAM0.PerformLayout()
        CType(Me.NUD_SECONDS0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNL_STATUS.ResumeLayout(False)
        Me.PNL_STATUS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB_PARAM0 As ColoredGroupBox2
    Friend WithEvents NUD_SECONDS0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CCN_FILENAME0 As TXT_FILENAME
    Friend WithEvents CHK_USE0 As System.Windows.Forms.CheckBox
    Friend WithEvents BTN_FILENAME0 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GRB_PARAM1 As ColoredGroupBox2
    Friend WithEvents BTN_FILENAME1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUD_SECONDS1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CCN_FILENAME1 As TXT_FILENAME
    Friend WithEvents CHK_USE1 As System.Windows.Forms.CheckBox
    Friend WithEvents GRB_PARAM2 As ColoredGroupBox2
    Friend WithEvents BTN_FILENAME2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NUD_SECONDS2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CCN_FILENAME2 As TXT_FILENAME
    Friend WithEvents CHK_USE2 As System.Windows.Forms.CheckBox
    Friend WithEvents BTN_OK As System.Windows.Forms.Button
    Friend WithEvents LNK_VERSION As System.Windows.Forms.LinkLabel
    Friend WithEvents LNK_STARTUP As System.Windows.Forms.LinkLabel
    Friend WithEvents LNK_HELP As System.Windows.Forms.LinkLabel
    Friend WithEvents LNK_STARTDEL As System.Windows.Forms.LinkLabel
    Friend WithEvents PNL_STATUS As System.Windows.Forms.Panel
    Friend WithEvents STS_GUIDE As System.Windows.Forms.Label
    Friend WithEvents CHK_OutputLog As System.Windows.Forms.CheckBox

End Class
