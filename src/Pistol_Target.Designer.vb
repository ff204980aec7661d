Partial Class Pistol_Target
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pistol_Target))
        Me.選手名_TextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.所属_TextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.競技名_ComboBox = New System.Windows.Forms.ComboBox
        Me.EXIT_Button = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.表示時間_ComboBox2 = New System.Windows.Forms.ComboBox
        Me.再表示_Button = New System.Windows.Forms.Button
        Me.自動再生_CheckBox = New System.Windows.Forms.CheckBox
        Me.READY_Button = New System.Windows.Forms.Button
        Me.軌跡表示_CheckBox = New System.Windows.Forms.CheckBox
        Me.X点合計_TextBox = New System.Windows.Forms.TextBox
        Me.X点60_TextBox = New System.Windows.Forms.TextBox
        Me.X点50_TextBox = New System.Windows.Forms.TextBox
        Me.X点40_TextBox = New System.Windows.Forms.TextBox
        Me.X点30_TextBox = New System.Windows.Forms.TextBox
        Me.X点20_TextBox = New System.Windows.Forms.TextBox
        Me.X点10_TextBox = New System.Windows.Forms.TextBox
        Me.ファイナルCheckBox = New System.Windows.Forms.CheckBox
        Me.終了_Button = New System.Windows.Forms.Button
        Me.開始_Button = New System.Windows.Forms.Button
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.点数61_TextBox1 = New System.Windows.Forms.TextBox
        Me.弾数51_60Button = New System.Windows.Forms.Button
        Me.弾数41_50Button = New System.Windows.Forms.Button
        Me.弾数31_40Button = New System.Windows.Forms.Button
        Me.弾数21_30Button = New System.Windows.Forms.Button
        Me.弾数11_20Button = New System.Windows.Forms.Button
        Me.合計点数60_TextBox = New System.Windows.Forms.TextBox
        Me.合計点数_TextBox = New System.Windows.Forms.TextBox
        Me.合計点数50_TextBox = New System.Windows.Forms.TextBox
        Me.合計点数40_TextBox = New System.Windows.Forms.TextBox
        Me.合計点数10_TextBox = New System.Windows.Forms.TextBox
        Me.合計点数20_TextBox = New System.Windows.Forms.TextBox
        Me.合計点数30_TextBox = New System.Windows.Forms.TextBox
        Me.弾数1_10Button = New System.Windows.Forms.Button
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.得点_TextBox = New System.Windows.Forms.TextBox
        Me.試射_Button = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.方向10_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向9_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向8_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向7_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向6_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向5_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向4_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向3_PictureBox = New System.Windows.Forms.PictureBox
        Me.方向2_PictureBox = New System.Windows.Forms.PictureBox
        Me.弾数9_Button = New System.Windows.Forms.Button
        Me.弾数8_Button = New System.Windows.Forms.Button
        Me.方向1_PictureBox = New System.Windows.Forms.PictureBox
        Me.弾数7_Button = New System.Windows.Forms.Button
        Me.弾数6_Button = New System.Windows.Forms.Button
        Me.弾数5_Button = New System.Windows.Forms.Button
        Me.弾数1_Button = New System.Windows.Forms.Button
        Me.弾数2_Button = New System.Windows.Forms.Button
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.点数10_TextBox = New System.Windows.Forms.TextBox
        Me.点数9_TextBox = New System.Windows.Forms.TextBox
        Me.点数8_TextBox = New System.Windows.Forms.TextBox
        Me.点数7_TextBox = New System.Windows.Forms.TextBox
        Me.点数6_TextBox = New System.Windows.Forms.TextBox
        Me.点数5_TextBox = New System.Windows.Forms.TextBox
        Me.点数4_TextBox = New System.Windows.Forms.TextBox
        Me.点数2_TextBox = New System.Windows.Forms.TextBox
        Me.点数1_TextBox = New System.Windows.Forms.TextBox
        Me.点数3_TextBox = New System.Windows.Forms.TextBox
        Me.弾数3_Button = New System.Windows.Forms.Button
        Me.弾数4_Button = New System.Windows.Forms.Button
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.弾数10_Button = New System.Windows.Forms.Button
        Me.本射_Button = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.UP_Button = New System.Windows.Forms.Button
        Me.Down_Button = New System.Windows.Forms.Button
        Me.弾数2_TextBox = New System.Windows.Forms.TextBox
        Me.得点2_TextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.表示時間_ComboBox = New System.Windows.Forms.ComboBox
        Me.戻る_Button = New System.Windows.Forms.Button
        Me.垂直_Button = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.水平_Button = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.再生_Button = New System.Windows.Forms.Button
        Me.拡大_Button = New System.Windows.Forms.Button
        Me.縮小_Button = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.印刷_TextBox = New System.Windows.Forms.RichTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Log_TextBox = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.T_Ver_Label = New System.Windows.Forms.Label
        Me.Ver_Label = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Printer_CheckBox = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Print_Test_Button = New System.Windows.Forms.Button
        Me.JOBID_TextBox = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.PrinterName_TextBox = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Font_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.PrinterPortName_ComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Sound_play_Button = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.サウンドON_CheckBox = New System.Windows.Forms.CheckBox
        Me.SoundFile_TextBox = New System.Windows.Forms.TextBox
        Me.読み込み_TextBox = New System.Windows.Forms.RichTextBox
        Me.書き込み_TextBox = New System.Windows.Forms.RichTextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.ライフル_CheckBox = New System.Windows.Forms.CheckBox
        Me.Tokuten_TextBox5 = New System.Windows.Forms.TextBox
        Me.Tokuten_TextBox4 = New System.Windows.Forms.TextBox
        Me.Tokuten_TextBox3 = New System.Windows.Forms.TextBox
        Me.Tokuten_TextBox2 = New System.Windows.Forms.TextBox
        Me.KAKUDO_TextBox = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.保存_Button = New System.Windows.Forms.Button
        Me.読み込み_Button = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Tokuten_TextBox = New System.Windows.Forms.TextBox
        Me.YPOS_TextBox = New System.Windows.Forms.TextBox
        Me.XPOS_TextBox = New System.Windows.Forms.TextBox
        Me.標的印刷_CheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Err_TextBox = New System.Windows.Forms.TextBox
        Me.TargetPortNameComboBox = New System.Windows.Forms.ComboBox
        Me.Rxd1_TextBox = New System.Windows.Forms.TextBox
        Me.Target_bps_ComboBox = New System.Windows.Forms.ComboBox
        Me.接続_Button = New System.Windows.Forms.Button
        Me.Printer_Setuzoku_Button = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.方向10_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向9_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向8_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向7_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向6_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向5_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向4_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向3_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向2_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.方向1_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Font_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        '選手名_TextBox
        '
        Me.選手名_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.選手名_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.選手名_TextBox.Location = New System.Drawing.Point(87, 9)
        Me.選手名_TextBox.Name = "選手名_TextBox"
        Me.選手名_TextBox.Size = New System.Drawing.Size(224, 23)
        Me.選手名_TextBox.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "選手名"
        '
        '所属_TextBox
        '
        Me.所属_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.所属_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.所属_TextBox.Location = New System.Drawing.Point(374, 9)
        Me.所属_TextBox.Name = "所属_TextBox"
        Me.所属_TextBox.Size = New System.Drawing.Size(285, 23)
        Me.所属_TextBox.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(328, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "所属"
        '
        '競技名_ComboBox
        '
        Me.競技名_ComboBox.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.競技名_ComboBox.FormattingEnabled = True
        Me.競技名_ComboBox.Items.AddRange(New Object() {"BP40JM", "BP40JW", "BP60JM", "BP60JW"})
        Me.競技名_ComboBox.Location = New System.Drawing.Point(754, 9)
        Me.競技名_ComboBox.Name = "競技名_ComboBox"
        Me.競技名_ComboBox.Size = New System.Drawing.Size(134, 24)
        Me.競技名_ComboBox.TabIndex = 4
        '
        'EXIT_Button
        '
        Me.EXIT_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EXIT_Button.Location = New System.Drawing.Point(148, 134)
        Me.EXIT_Button.Name = "EXIT_Button"
        Me.EXIT_Button.Size = New System.Drawing.Size(65, 23)
        Me.EXIT_Button.TabIndex = 10
        Me.EXIT_Button.Text = "終了"
        Me.EXIT_Button.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(10, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1040, 609)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.表示時間_ComboBox2)
        Me.TabPage1.Controls.Add(Me.再表示_Button)
        Me.TabPage1.Controls.Add(Me.自動再生_CheckBox)
        Me.TabPage1.Controls.Add(Me.READY_Button)
        Me.TabPage1.Controls.Add(Me.軌跡表示_CheckBox)
        Me.TabPage1.Controls.Add(Me.X点合計_TextBox)
        Me.TabPage1.Controls.Add(Me.X点60_TextBox)
        Me.TabPage1.Controls.Add(Me.X点50_TextBox)
        Me.TabPage1.Controls.Add(Me.X点40_TextBox)
        Me.TabPage1.Controls.Add(Me.X点30_TextBox)
        Me.TabPage1.Controls.Add(Me.X点20_TextBox)
        Me.TabPage1.Controls.Add(Me.X点10_TextBox)
        Me.TabPage1.Controls.Add(Me.ファイナルCheckBox)
        Me.TabPage1.Controls.Add(Me.終了_Button)
        Me.TabPage1.Controls.Add(Me.開始_Button)
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.得点_TextBox)
        Me.TabPage1.Controls.Add(Me.試射_Button)
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Controls.Add(Me.本射_Button)
        Me.TabPage1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1032, 580)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "HOME"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(957, 211)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "表示時間"
        '
        '表示時間_ComboBox2
        '
        Me.表示時間_ComboBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.表示時間_ComboBox2.FormattingEnabled = True
        Me.表示時間_ComboBox2.Items.AddRange(New Object() {"４秒", "２秒", "１秒"})
        Me.表示時間_ComboBox2.Location = New System.Drawing.Point(959, 228)
        Me.表示時間_ComboBox2.Name = "表示時間_ComboBox2"
        Me.表示時間_ComboBox2.Size = New System.Drawing.Size(50, 24)
        Me.表示時間_ComboBox2.TabIndex = 64
        '
        '再表示_Button
        '
        Me.再表示_Button.Enabled = False
        Me.再表示_Button.Location = New System.Drawing.Point(870, 229)
        Me.再表示_Button.Name = "再表示_Button"
        Me.再表示_Button.Size = New System.Drawing.Size(71, 23)
        Me.再表示_Button.TabIndex = 63
        Me.再表示_Button.Text = "再表示"
        Me.再表示_Button.UseVisualStyleBackColor = True
        '
        '自動再生_CheckBox
        '
        Me.自動再生_CheckBox.AutoSize = True
        Me.自動再生_CheckBox.Enabled = False
        Me.自動再生_CheckBox.Location = New System.Drawing.Point(769, 232)
        Me.自動再生_CheckBox.Name = "自動再生_CheckBox"
        Me.自動再生_CheckBox.Size = New System.Drawing.Size(95, 20)
        Me.自動再生_CheckBox.TabIndex = 62
        Me.自動再生_CheckBox.Text = "自動再生"
        Me.自動再生_CheckBox.UseVisualStyleBackColor = True
        '
        'READY_Button
        '
        Me.READY_Button.BackColor = System.Drawing.Color.Lime
        Me.READY_Button.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.READY_Button.Location = New System.Drawing.Point(87, 6)
        Me.READY_Button.Name = "READY_Button"
        Me.READY_Button.Size = New System.Drawing.Size(357, 56)
        Me.READY_Button.TabIndex = 61
        Me.READY_Button.Text = "READY"
        Me.READY_Button.UseVisualStyleBackColor = False
        Me.READY_Button.Visible = False
        '
        '軌跡表示_CheckBox
        '
        Me.軌跡表示_CheckBox.AutoSize = True
        Me.軌跡表示_CheckBox.Checked = True
        Me.軌跡表示_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.軌跡表示_CheckBox.Location = New System.Drawing.Point(769, 206)
        Me.軌跡表示_CheckBox.Name = "軌跡表示_CheckBox"
        Me.軌跡表示_CheckBox.Size = New System.Drawing.Size(95, 20)
        Me.軌跡表示_CheckBox.TabIndex = 60
        Me.軌跡表示_CheckBox.Text = "軌跡表示"
        Me.軌跡表示_CheckBox.UseVisualStyleBackColor = True
        '
        'X点合計_TextBox
        '
        Me.X点合計_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.X点合計_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.X点合計_TextBox.Location = New System.Drawing.Point(956, 537)
        Me.X点合計_TextBox.Name = "X点合計_TextBox"
        Me.X点合計_TextBox.Size = New System.Drawing.Size(36, 28)
        Me.X点合計_TextBox.TabIndex = 59
        Me.X点合計_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X点60_TextBox
        '
        Me.X点60_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.X点60_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.X点60_TextBox.Location = New System.Drawing.Point(956, 465)
        Me.X点60_TextBox.Name = "X点60_TextBox"
        Me.X点60_TextBox.Size = New System.Drawing.Size(36, 28)
        Me.X点60_TextBox.TabIndex = 58
        Me.X点60_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X点50_TextBox
        '
        Me.X点50_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.X点50_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.X点50_TextBox.Location = New System.Drawing.Point(956, 432)
        Me.X点50_TextBox.Name = "X点50_TextBox"
        Me.X点50_TextBox.Size = New System.Drawing.Size(36, 28)
        Me.X点50_TextBox.TabIndex = 57
        Me.X点50_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X点40_TextBox
        '
        Me.X点40_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.X点40_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.X点40_TextBox.Location = New System.Drawing.Point(956, 397)
        Me.X点40_TextBox.Name = "X点40_TextBox"
        Me.X点40_TextBox.Size = New System.Drawing.Size(36, 28)
        Me.X点40_TextBox.TabIndex = 56
        Me.X点40_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X点30_TextBox
        '
        Me.X点30_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.X点30_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.X点30_TextBox.Location = New System.Drawing.Point(956, 362)
        Me.X点30_TextBox.Name = "X点30_TextBox"
        Me.X点30_TextBox.Size = New System.Drawing.Size(36, 28)
        Me.X点30_TextBox.TabIndex = 55
        Me.X点30_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X点20_TextBox
        '
        Me.X点20_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.X点20_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.X点20_TextBox.Location = New System.Drawing.Point(956, 327)
        Me.X点20_TextBox.Name = "X点20_TextBox"
        Me.X点20_TextBox.Size = New System.Drawing.Size(36, 28)
        Me.X点20_TextBox.TabIndex = 54
        Me.X点20_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X点10_TextBox
        '
        Me.X点10_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.X点10_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.X点10_TextBox.Location = New System.Drawing.Point(956, 291)
        Me.X点10_TextBox.Name = "X点10_TextBox"
        Me.X点10_TextBox.Size = New System.Drawing.Size(36, 28)
        Me.X点10_TextBox.TabIndex = 53
        Me.X点10_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ファイナルCheckBox
        '
        Me.ファイナルCheckBox.AutoSize = True
        Me.ファイナルCheckBox.Location = New System.Drawing.Point(769, 180)
        Me.ファイナルCheckBox.Name = "ファイナルCheckBox"
        Me.ファイナルCheckBox.Size = New System.Drawing.Size(190, 20)
        Me.ファイナルCheckBox.TabIndex = 52
        Me.ファイナルCheckBox.Text = "ファイナル(小数点表示）"
        Me.ファイナルCheckBox.UseVisualStyleBackColor = True
        '
        '終了_Button
        '
        Me.終了_Button.BackColor = System.Drawing.Color.Orange
        Me.終了_Button.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.終了_Button.Location = New System.Drawing.Point(647, 41)
        Me.終了_Button.Name = "終了_Button"
        Me.終了_Button.Size = New System.Drawing.Size(98, 40)
        Me.終了_Button.TabIndex = 15
        Me.終了_Button.Text = "終了"
        Me.終了_Button.UseVisualStyleBackColor = False
        '
        '開始_Button
        '
        Me.開始_Button.BackColor = System.Drawing.Color.Transparent
        Me.開始_Button.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.開始_Button.Location = New System.Drawing.Point(538, 41)
        Me.開始_Button.Name = "開始_Button"
        Me.開始_Button.Size = New System.Drawing.Size(98, 40)
        Me.開始_Button.TabIndex = 14
        Me.開始_Button.Text = "開始"
        Me.開始_Button.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.点数61_TextBox1, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.弾数51_60Button, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.弾数41_50Button, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.弾数31_40Button, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.弾数21_30Button, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.弾数11_20Button, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.合計点数60_TextBox, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.合計点数_TextBox, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.合計点数50_TextBox, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.合計点数40_TextBox, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.合計点数10_TextBox, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.合計点数20_TextBox, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.合計点数30_TextBox, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.弾数1_10Button, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox50, 0, 7)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(769, 289)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 8
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(181, 280)
        Me.TableLayoutPanel2.TabIndex = 13
        '
        '点数61_TextBox1
        '
        Me.点数61_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.点数61_TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数61_TextBox1.Location = New System.Drawing.Point(93, 213)
        Me.点数61_TextBox1.Name = "点数61_TextBox1"
        Me.点数61_TextBox1.ReadOnly = True
        Me.点数61_TextBox1.Size = New System.Drawing.Size(85, 28)
        Me.点数61_TextBox1.TabIndex = 18
        Me.点数61_TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '弾数51_60Button
        '
        Me.弾数51_60Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数51_60Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数51_60Button.ForeColor = System.Drawing.Color.Black
        Me.弾数51_60Button.Location = New System.Drawing.Point(3, 178)
        Me.弾数51_60Button.Name = "弾数51_60Button"
        Me.弾数51_60Button.Size = New System.Drawing.Size(84, 26)
        Me.弾数51_60Button.TabIndex = 34
        Me.弾数51_60Button.Text = "6"
        Me.弾数51_60Button.UseVisualStyleBackColor = True
        '
        '弾数41_50Button
        '
        Me.弾数41_50Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数41_50Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数41_50Button.ForeColor = System.Drawing.Color.Black
        Me.弾数41_50Button.Location = New System.Drawing.Point(3, 143)
        Me.弾数41_50Button.Name = "弾数41_50Button"
        Me.弾数41_50Button.Size = New System.Drawing.Size(84, 26)
        Me.弾数41_50Button.TabIndex = 33
        Me.弾数41_50Button.Text = "5"
        Me.弾数41_50Button.UseVisualStyleBackColor = True
        '
        '弾数31_40Button
        '
        Me.弾数31_40Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数31_40Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数31_40Button.ForeColor = System.Drawing.Color.Black
        Me.弾数31_40Button.Location = New System.Drawing.Point(3, 108)
        Me.弾数31_40Button.Name = "弾数31_40Button"
        Me.弾数31_40Button.Size = New System.Drawing.Size(84, 26)
        Me.弾数31_40Button.TabIndex = 32
        Me.弾数31_40Button.Text = "4"
        Me.弾数31_40Button.UseVisualStyleBackColor = True
        '
        '弾数21_30Button
        '
        Me.弾数21_30Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数21_30Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数21_30Button.ForeColor = System.Drawing.Color.Black
        Me.弾数21_30Button.Location = New System.Drawing.Point(3, 73)
        Me.弾数21_30Button.Name = "弾数21_30Button"
        Me.弾数21_30Button.Size = New System.Drawing.Size(84, 26)
        Me.弾数21_30Button.TabIndex = 31
        Me.弾数21_30Button.Text = "3"
        Me.弾数21_30Button.UseVisualStyleBackColor = True
        '
        '弾数11_20Button
        '
        Me.弾数11_20Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数11_20Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数11_20Button.ForeColor = System.Drawing.Color.Black
        Me.弾数11_20Button.Location = New System.Drawing.Point(3, 38)
        Me.弾数11_20Button.Name = "弾数11_20Button"
        Me.弾数11_20Button.Size = New System.Drawing.Size(84, 26)
        Me.弾数11_20Button.TabIndex = 30
        Me.弾数11_20Button.Text = "2"
        Me.弾数11_20Button.UseVisualStyleBackColor = True
        '
        '合計点数60_TextBox
        '
        Me.合計点数60_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.合計点数60_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.合計点数60_TextBox.Location = New System.Drawing.Point(93, 178)
        Me.合計点数60_TextBox.Name = "合計点数60_TextBox"
        Me.合計点数60_TextBox.ReadOnly = True
        Me.合計点数60_TextBox.Size = New System.Drawing.Size(85, 28)
        Me.合計点数60_TextBox.TabIndex = 17
        Me.合計点数60_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '合計点数_TextBox
        '
        Me.合計点数_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.合計点数_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.合計点数_TextBox.Location = New System.Drawing.Point(93, 248)
        Me.合計点数_TextBox.Name = "合計点数_TextBox"
        Me.合計点数_TextBox.ReadOnly = True
        Me.合計点数_TextBox.Size = New System.Drawing.Size(84, 28)
        Me.合計点数_TextBox.TabIndex = 27
        Me.合計点数_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '合計点数50_TextBox
        '
        Me.合計点数50_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.合計点数50_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.合計点数50_TextBox.Location = New System.Drawing.Point(93, 143)
        Me.合計点数50_TextBox.Name = "合計点数50_TextBox"
        Me.合計点数50_TextBox.ReadOnly = True
        Me.合計点数50_TextBox.Size = New System.Drawing.Size(85, 28)
        Me.合計点数50_TextBox.TabIndex = 25
        Me.合計点数50_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '合計点数40_TextBox
        '
        Me.合計点数40_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.合計点数40_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.合計点数40_TextBox.Location = New System.Drawing.Point(93, 108)
        Me.合計点数40_TextBox.Name = "合計点数40_TextBox"
        Me.合計点数40_TextBox.ReadOnly = True
        Me.合計点数40_TextBox.Size = New System.Drawing.Size(85, 28)
        Me.合計点数40_TextBox.TabIndex = 23
        Me.合計点数40_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '合計点数10_TextBox
        '
        Me.合計点数10_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.合計点数10_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.合計点数10_TextBox.Location = New System.Drawing.Point(93, 3)
        Me.合計点数10_TextBox.Name = "合計点数10_TextBox"
        Me.合計点数10_TextBox.ReadOnly = True
        Me.合計点数10_TextBox.Size = New System.Drawing.Size(85, 28)
        Me.合計点数10_TextBox.TabIndex = 18
        Me.合計点数10_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '合計点数20_TextBox
        '
        Me.合計点数20_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.合計点数20_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.合計点数20_TextBox.Location = New System.Drawing.Point(93, 38)
        Me.合計点数20_TextBox.Name = "合計点数20_TextBox"
        Me.合計点数20_TextBox.ReadOnly = True
        Me.合計点数20_TextBox.Size = New System.Drawing.Size(85, 28)
        Me.合計点数20_TextBox.TabIndex = 17
        Me.合計点数20_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '合計点数30_TextBox
        '
        Me.合計点数30_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.合計点数30_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.合計点数30_TextBox.Location = New System.Drawing.Point(93, 73)
        Me.合計点数30_TextBox.Name = "合計点数30_TextBox"
        Me.合計点数30_TextBox.ReadOnly = True
        Me.合計点数30_TextBox.Size = New System.Drawing.Size(85, 28)
        Me.合計点数30_TextBox.TabIndex = 19
        Me.合計点数30_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '弾数1_10Button
        '
        Me.弾数1_10Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数1_10Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数1_10Button.ForeColor = System.Drawing.Color.Black
        Me.弾数1_10Button.Location = New System.Drawing.Point(3, 3)
        Me.弾数1_10Button.Name = "弾数1_10Button"
        Me.弾数1_10Button.Size = New System.Drawing.Size(84, 26)
        Me.弾数1_10Button.TabIndex = 29
        Me.弾数1_10Button.Text = "1"
        Me.弾数1_10Button.UseVisualStyleBackColor = True
        '
        'TextBox50
        '
        Me.TextBox50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox50.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox50.Location = New System.Drawing.Point(3, 248)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.ReadOnly = True
        Me.TextBox50.Size = New System.Drawing.Size(84, 28)
        Me.TextBox50.TabIndex = 28
        Me.TextBox50.Text = "合 計"
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(557, 473)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 16)
        Me.Label6.TabIndex = 12
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(5, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(500, 500)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        '得点_TextBox
        '
        Me.得点_TextBox.BackColor = System.Drawing.Color.White
        Me.得点_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.得点_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.得点_TextBox.ForeColor = System.Drawing.Color.Black
        Me.得点_TextBox.Location = New System.Drawing.Point(769, 44)
        Me.得点_TextBox.Name = "得点_TextBox"
        Me.得点_TextBox.ReadOnly = True
        Me.得点_TextBox.Size = New System.Drawing.Size(181, 103)
        Me.得点_TextBox.TabIndex = 7
        Me.得点_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '試射_Button
        '
        Me.試射_Button.BackColor = System.Drawing.Color.Orange
        Me.試射_Button.Enabled = False
        Me.試射_Button.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.試射_Button.Location = New System.Drawing.Point(538, 107)
        Me.試射_Button.Name = "試射_Button"
        Me.試射_Button.Size = New System.Drawing.Size(98, 40)
        Me.試射_Button.TabIndex = 5
        Me.試射_Button.Text = "試射"
        Me.試射_Button.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 243.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.方向10_PictureBox, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.方向9_PictureBox, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.方向8_PictureBox, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.方向7_PictureBox, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.方向6_PictureBox, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.方向5_PictureBox, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.方向4_PictureBox, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.方向3_PictureBox, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.方向2_PictureBox, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数9_Button, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数8_Button, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.方向1_PictureBox, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数7_Button, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数6_Button, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数5_Button, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数1_Button, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数2_Button, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox25, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.点数10_TextBox, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.点数9_TextBox, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.点数8_TextBox, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.点数7_TextBox, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.点数6_TextBox, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.点数5_TextBox, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.点数4_TextBox, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.点数2_TextBox, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.点数1_TextBox, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.点数3_TextBox, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数3_Button, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数4_Button, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox27, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox24, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.弾数10_Button, 0, 10)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(538, 181)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 11
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(198, 389)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        '方向10_PictureBox
        '
        Me.方向10_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向10_PictureBox.Location = New System.Drawing.Point(151, 358)
        Me.方向10_PictureBox.Name = "方向10_PictureBox"
        Me.方向10_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向10_PictureBox.TabIndex = 26
        Me.方向10_PictureBox.TabStop = False
        '
        '方向9_PictureBox
        '
        Me.方向9_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向9_PictureBox.Location = New System.Drawing.Point(151, 322)
        Me.方向9_PictureBox.Name = "方向9_PictureBox"
        Me.方向9_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向9_PictureBox.TabIndex = 26
        Me.方向9_PictureBox.TabStop = False
        '
        '方向8_PictureBox
        '
        Me.方向8_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向8_PictureBox.Location = New System.Drawing.Point(151, 286)
        Me.方向8_PictureBox.Name = "方向8_PictureBox"
        Me.方向8_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向8_PictureBox.TabIndex = 26
        Me.方向8_PictureBox.TabStop = False
        '
        '方向7_PictureBox
        '
        Me.方向7_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向7_PictureBox.Location = New System.Drawing.Point(151, 250)
        Me.方向7_PictureBox.Name = "方向7_PictureBox"
        Me.方向7_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向7_PictureBox.TabIndex = 26
        Me.方向7_PictureBox.TabStop = False
        '
        '方向6_PictureBox
        '
        Me.方向6_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向6_PictureBox.Location = New System.Drawing.Point(151, 214)
        Me.方向6_PictureBox.Name = "方向6_PictureBox"
        Me.方向6_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向6_PictureBox.TabIndex = 26
        Me.方向6_PictureBox.TabStop = False
        '
        '方向5_PictureBox
        '
        Me.方向5_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向5_PictureBox.Location = New System.Drawing.Point(151, 178)
        Me.方向5_PictureBox.Name = "方向5_PictureBox"
        Me.方向5_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向5_PictureBox.TabIndex = 26
        Me.方向5_PictureBox.TabStop = False
        '
        '方向4_PictureBox
        '
        Me.方向4_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向4_PictureBox.Location = New System.Drawing.Point(151, 142)
        Me.方向4_PictureBox.Name = "方向4_PictureBox"
        Me.方向4_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向4_PictureBox.TabIndex = 26
        Me.方向4_PictureBox.TabStop = False
        '
        '方向3_PictureBox
        '
        Me.方向3_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向3_PictureBox.Location = New System.Drawing.Point(151, 106)
        Me.方向3_PictureBox.Name = "方向3_PictureBox"
        Me.方向3_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向3_PictureBox.TabIndex = 26
        Me.方向3_PictureBox.TabStop = False
        '
        '方向2_PictureBox
        '
        Me.方向2_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向2_PictureBox.Location = New System.Drawing.Point(151, 70)
        Me.方向2_PictureBox.Name = "方向2_PictureBox"
        Me.方向2_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向2_PictureBox.TabIndex = 26
        Me.方向2_PictureBox.TabStop = False
        '
        '弾数9_Button
        '
        Me.弾数9_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数9_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数9_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数9_Button.Location = New System.Drawing.Point(6, 322)
        Me.弾数9_Button.Name = "弾数9_Button"
        Me.弾数9_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数9_Button.TabIndex = 15
        Me.弾数9_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数9_Button.UseVisualStyleBackColor = True
        '
        '弾数8_Button
        '
        Me.弾数8_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数8_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数8_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数8_Button.Location = New System.Drawing.Point(6, 286)
        Me.弾数8_Button.Name = "弾数8_Button"
        Me.弾数8_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数8_Button.TabIndex = 15
        Me.弾数8_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数8_Button.UseVisualStyleBackColor = True
        '
        '方向1_PictureBox
        '
        Me.方向1_PictureBox.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.方向1_PictureBox.Location = New System.Drawing.Point(151, 34)
        Me.方向1_PictureBox.Name = "方向1_PictureBox"
        Me.方向1_PictureBox.Size = New System.Drawing.Size(42, 24)
        Me.方向1_PictureBox.TabIndex = 16
        Me.方向1_PictureBox.TabStop = False
        '
        '弾数7_Button
        '
        Me.弾数7_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数7_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数7_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数7_Button.Location = New System.Drawing.Point(6, 250)
        Me.弾数7_Button.Name = "弾数7_Button"
        Me.弾数7_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数7_Button.TabIndex = 15
        Me.弾数7_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数7_Button.UseVisualStyleBackColor = True
        '
        '弾数6_Button
        '
        Me.弾数6_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数6_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数6_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数6_Button.Location = New System.Drawing.Point(6, 214)
        Me.弾数6_Button.Name = "弾数6_Button"
        Me.弾数6_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数6_Button.TabIndex = 15
        Me.弾数6_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数6_Button.UseVisualStyleBackColor = True
        '
        '弾数5_Button
        '
        Me.弾数5_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数5_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数5_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数5_Button.Location = New System.Drawing.Point(6, 178)
        Me.弾数5_Button.Name = "弾数5_Button"
        Me.弾数5_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数5_Button.TabIndex = 15
        Me.弾数5_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数5_Button.UseVisualStyleBackColor = True
        '
        '弾数1_Button
        '
        Me.弾数1_Button.BackColor = System.Drawing.Color.Transparent
        Me.弾数1_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.弾数1_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数1_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数1_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数1_Button.Location = New System.Drawing.Point(6, 34)
        Me.弾数1_Button.Name = "弾数1_Button"
        Me.弾数1_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数1_Button.TabIndex = 14
        Me.弾数1_Button.Text = "1"
        Me.弾数1_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数1_Button.UseVisualStyleBackColor = False
        '
        '弾数2_Button
        '
        Me.弾数2_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数2_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数2_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数2_Button.Location = New System.Drawing.Point(6, 70)
        Me.弾数2_Button.Name = "弾数2_Button"
        Me.弾数2_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数2_Button.TabIndex = 26
        Me.弾数2_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数2_Button.UseVisualStyleBackColor = True
        '
        'TextBox25
        '
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox25.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(60, 6)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(82, 19)
        Me.TextBox25.TabIndex = 15
        Me.TextBox25.Text = "点数"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数10_TextBox
        '
        Me.点数10_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数10_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数10_TextBox.Location = New System.Drawing.Point(60, 358)
        Me.点数10_TextBox.Name = "点数10_TextBox"
        Me.点数10_TextBox.ReadOnly = True
        Me.点数10_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数10_TextBox.TabIndex = 14
        Me.点数10_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数9_TextBox
        '
        Me.点数9_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数9_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数9_TextBox.Location = New System.Drawing.Point(60, 322)
        Me.点数9_TextBox.Name = "点数9_TextBox"
        Me.点数9_TextBox.ReadOnly = True
        Me.点数9_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数9_TextBox.TabIndex = 14
        Me.点数9_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数8_TextBox
        '
        Me.点数8_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数8_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数8_TextBox.Location = New System.Drawing.Point(60, 286)
        Me.点数8_TextBox.Name = "点数8_TextBox"
        Me.点数8_TextBox.ReadOnly = True
        Me.点数8_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数8_TextBox.TabIndex = 14
        Me.点数8_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数7_TextBox
        '
        Me.点数7_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数7_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数7_TextBox.Location = New System.Drawing.Point(60, 250)
        Me.点数7_TextBox.Name = "点数7_TextBox"
        Me.点数7_TextBox.ReadOnly = True
        Me.点数7_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数7_TextBox.TabIndex = 14
        Me.点数7_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数6_TextBox
        '
        Me.点数6_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数6_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数6_TextBox.Location = New System.Drawing.Point(60, 214)
        Me.点数6_TextBox.Name = "点数6_TextBox"
        Me.点数6_TextBox.ReadOnly = True
        Me.点数6_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数6_TextBox.TabIndex = 14
        Me.点数6_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数5_TextBox
        '
        Me.点数5_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数5_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数5_TextBox.Location = New System.Drawing.Point(60, 178)
        Me.点数5_TextBox.Name = "点数5_TextBox"
        Me.点数5_TextBox.ReadOnly = True
        Me.点数5_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数5_TextBox.TabIndex = 15
        Me.点数5_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数4_TextBox
        '
        Me.点数4_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数4_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数4_TextBox.Location = New System.Drawing.Point(60, 142)
        Me.点数4_TextBox.Name = "点数4_TextBox"
        Me.点数4_TextBox.ReadOnly = True
        Me.点数4_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数4_TextBox.TabIndex = 14
        Me.点数4_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数2_TextBox
        '
        Me.点数2_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数2_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数2_TextBox.Location = New System.Drawing.Point(60, 70)
        Me.点数2_TextBox.Name = "点数2_TextBox"
        Me.点数2_TextBox.ReadOnly = True
        Me.点数2_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数2_TextBox.TabIndex = 12
        Me.点数2_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数1_TextBox
        '
        Me.点数1_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数1_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数1_TextBox.Location = New System.Drawing.Point(60, 34)
        Me.点数1_TextBox.Name = "点数1_TextBox"
        Me.点数1_TextBox.ReadOnly = True
        Me.点数1_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数1_TextBox.TabIndex = 1
        Me.点数1_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '点数3_TextBox
        '
        Me.点数3_TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.点数3_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.点数3_TextBox.Location = New System.Drawing.Point(60, 106)
        Me.点数3_TextBox.Name = "点数3_TextBox"
        Me.点数3_TextBox.ReadOnly = True
        Me.点数3_TextBox.Size = New System.Drawing.Size(82, 19)
        Me.点数3_TextBox.TabIndex = 13
        Me.点数3_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '弾数3_Button
        '
        Me.弾数3_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数3_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数3_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数3_Button.Location = New System.Drawing.Point(6, 106)
        Me.弾数3_Button.Name = "弾数3_Button"
        Me.弾数3_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数3_Button.TabIndex = 15
        Me.弾数3_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数3_Button.UseVisualStyleBackColor = True
        '
        '弾数4_Button
        '
        Me.弾数4_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数4_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数4_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数4_Button.Location = New System.Drawing.Point(6, 142)
        Me.弾数4_Button.Name = "弾数4_Button"
        Me.弾数4_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数4_Button.TabIndex = 15
        Me.弾数4_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数4_Button.UseVisualStyleBackColor = True
        '
        'TextBox27
        '
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox27.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(6, 6)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(45, 19)
        Me.TextBox27.TabIndex = 15
        Me.TextBox27.Text = "弾数"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox24
        '
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox24.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(151, 6)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(45, 19)
        Me.TextBox24.TabIndex = 15
        Me.TextBox24.Text = "方向"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '弾数10_Button
        '
        Me.弾数10_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.弾数10_Button.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数10_Button.ForeColor = System.Drawing.Color.Black
        Me.弾数10_Button.Location = New System.Drawing.Point(6, 358)
        Me.弾数10_Button.Name = "弾数10_Button"
        Me.弾数10_Button.Size = New System.Drawing.Size(45, 27)
        Me.弾数10_Button.TabIndex = 15
        Me.弾数10_Button.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.弾数10_Button.UseVisualStyleBackColor = True
        '
        '本射_Button
        '
        Me.本射_Button.BackColor = System.Drawing.Color.LightGray
        Me.本射_Button.Enabled = False
        Me.本射_Button.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.本射_Button.Location = New System.Drawing.Point(647, 107)
        Me.本射_Button.Name = "本射_Button"
        Me.本射_Button.Size = New System.Drawing.Size(98, 40)
        Me.本射_Button.TabIndex = 6
        Me.本射_Button.Text = "本射"
        Me.本射_Button.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.表示時間_ComboBox)
        Me.TabPage2.Controls.Add(Me.戻る_Button)
        Me.TabPage2.Controls.Add(Me.垂直_Button)
        Me.TabPage2.Controls.Add(Me.PictureBox3)
        Me.TabPage2.Controls.Add(Me.水平_Button)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.再生_Button)
        Me.TabPage2.Controls.Add(Me.拡大_Button)
        Me.TabPage2.Controls.Add(Me.縮小_Button)
        Me.TabPage2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1032, 580)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "グラフ"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.UP_Button)
        Me.GroupBox2.Controls.Add(Me.Down_Button)
        Me.GroupBox2.Controls.Add(Me.弾数2_TextBox)
        Me.GroupBox2.Controls.Add(Me.得点2_TextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(747, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(197, 60)
        Me.GroupBox2.TabIndex = 74
        Me.GroupBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(114, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 12)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "点数"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 12)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "弾数"
        '
        'UP_Button
        '
        Me.UP_Button.Location = New System.Drawing.Point(173, 12)
        Me.UP_Button.Name = "UP_Button"
        Me.UP_Button.Size = New System.Drawing.Size(18, 18)
        Me.UP_Button.TabIndex = 72
        Me.UP_Button.Text = "↑"
        Me.UP_Button.UseVisualStyleBackColor = True
        '
        'Down_Button
        '
        Me.Down_Button.Location = New System.Drawing.Point(173, 36)
        Me.Down_Button.Name = "Down_Button"
        Me.Down_Button.Size = New System.Drawing.Size(18, 18)
        Me.Down_Button.TabIndex = 73
        Me.Down_Button.Text = "↓"
        Me.Down_Button.UseVisualStyleBackColor = True
        '
        '弾数2_TextBox
        '
        Me.弾数2_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弾数2_TextBox.Location = New System.Drawing.Point(18, 24)
        Me.弾数2_TextBox.Name = "弾数2_TextBox"
        Me.弾数2_TextBox.ReadOnly = True
        Me.弾数2_TextBox.Size = New System.Drawing.Size(65, 26)
        Me.弾数2_TextBox.TabIndex = 71
        Me.弾数2_TextBox.Text = "1"
        Me.弾数2_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '得点2_TextBox
        '
        Me.得点2_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.得点2_TextBox.Location = New System.Drawing.Point(102, 24)
        Me.得点2_TextBox.Name = "得点2_TextBox"
        Me.得点2_TextBox.ReadOnly = True
        Me.得点2_TextBox.Size = New System.Drawing.Size(65, 26)
        Me.得点2_TextBox.TabIndex = 70
        Me.得点2_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(355, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "表示時間"
        '
        '表示時間_ComboBox
        '
        Me.表示時間_ComboBox.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.表示時間_ComboBox.FormattingEnabled = True
        Me.表示時間_ComboBox.Items.AddRange(New Object() {"４秒", "２秒", "１秒"})
        Me.表示時間_ComboBox.Location = New System.Drawing.Point(433, 17)
        Me.表示時間_ComboBox.Name = "表示時間_ComboBox"
        Me.表示時間_ComboBox.Size = New System.Drawing.Size(50, 24)
        Me.表示時間_ComboBox.TabIndex = 40
        '
        '戻る_Button
        '
        Me.戻る_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.戻る_Button.Location = New System.Drawing.Point(6, 17)
        Me.戻る_Button.Name = "戻る_Button"
        Me.戻る_Button.Size = New System.Drawing.Size(75, 23)
        Me.戻る_Button.TabIndex = 21
        Me.戻る_Button.Text = "戻る"
        Me.戻る_Button.UseVisualStyleBackColor = True
        '
        '垂直_Button
        '
        Me.垂直_Button.BackColor = System.Drawing.Color.Blue
        Me.垂直_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.垂直_Button.ForeColor = System.Drawing.Color.White
        Me.垂直_Button.Location = New System.Drawing.Point(626, 17)
        Me.垂直_Button.Name = "垂直_Button"
        Me.垂直_Button.Size = New System.Drawing.Size(83, 23)
        Me.垂直_Button.TabIndex = 20
        Me.垂直_Button.Text = "垂直グラフ"
        Me.垂直_Button.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(531, 69)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(495, 500)
        Me.PictureBox3.TabIndex = 11
        Me.PictureBox3.TabStop = False
        '
        '水平_Button
        '
        Me.水平_Button.BackColor = System.Drawing.Color.Red
        Me.水平_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.水平_Button.ForeColor = System.Drawing.Color.White
        Me.水平_Button.Location = New System.Drawing.Point(532, 17)
        Me.水平_Button.Name = "水平_Button"
        Me.水平_Button.Size = New System.Drawing.Size(85, 23)
        Me.水平_Button.TabIndex = 19
        Me.水平_Button.Text = "水平グラフ"
        Me.水平_Button.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(6, 69)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(500, 500)
        Me.PictureBox2.TabIndex = 10
        Me.PictureBox2.TabStop = False
        '
        '再生_Button
        '
        Me.再生_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.再生_Button.Location = New System.Drawing.Point(254, 17)
        Me.再生_Button.Name = "再生_Button"
        Me.再生_Button.Size = New System.Drawing.Size(75, 23)
        Me.再生_Button.TabIndex = 18
        Me.再生_Button.Text = "再生"
        Me.再生_Button.UseVisualStyleBackColor = True
        '
        '拡大_Button
        '
        Me.拡大_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.拡大_Button.Location = New System.Drawing.Point(87, 17)
        Me.拡大_Button.Name = "拡大_Button"
        Me.拡大_Button.Size = New System.Drawing.Size(75, 23)
        Me.拡大_Button.TabIndex = 16
        Me.拡大_Button.Text = "拡大(F1)"
        Me.拡大_Button.UseVisualStyleBackColor = True
        '
        '縮小_Button
        '
        Me.縮小_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.縮小_Button.Location = New System.Drawing.Point(168, 17)
        Me.縮小_Button.Name = "縮小_Button"
        Me.縮小_Button.Size = New System.Drawing.Size(75, 23)
        Me.縮小_Button.TabIndex = 17
        Me.縮小_Button.Text = "縮小(F2)"
        Me.縮小_Button.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.印刷_TextBox)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Log_TextBox)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.読み込み_TextBox)
        Me.TabPage3.Controls.Add(Me.書き込み_TextBox)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1032, 580)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "設定"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(726, 526)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 22)
        Me.TextBox1.TabIndex = 55
        '
        '印刷_TextBox
        '
        Me.印刷_TextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.印刷_TextBox.Location = New System.Drawing.Point(673, 376)
        Me.印刷_TextBox.Name = "印刷_TextBox"
        Me.印刷_TextBox.ReadOnly = True
        Me.印刷_TextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.印刷_TextBox.Size = New System.Drawing.Size(280, 73)
        Me.印刷_TextBox.TabIndex = 54
        Me.印刷_TextBox.Text = ""
        Me.印刷_TextBox.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 329)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 15)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "ログファイル"
        '
        'Log_TextBox
        '
        Me.Log_TextBox.Location = New System.Drawing.Point(10, 348)
        Me.Log_TextBox.Name = "Log_TextBox"
        Me.Log_TextBox.Size = New System.Drawing.Size(571, 22)
        Me.Log_TextBox.TabIndex = 52
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.T_Ver_Label)
        Me.GroupBox7.Controls.Add(Me.Ver_Label)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 497)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(270, 64)
        Me.GroupBox7.TabIndex = 50
        Me.GroupBox7.TabStop = False
        '
        'T_Ver_Label
        '
        Me.T_Ver_Label.AutoSize = True
        Me.T_Ver_Label.Location = New System.Drawing.Point(6, 18)
        Me.T_Ver_Label.Name = "T_Ver_Label"
        Me.T_Ver_Label.Size = New System.Drawing.Size(48, 15)
        Me.T_Ver_Label.TabIndex = 56
        Me.T_Ver_Label.Text = "Target"
        '
        'Ver_Label
        '
        Me.Ver_Label.AutoSize = True
        Me.Ver_Label.Location = New System.Drawing.Point(6, 36)
        Me.Ver_Label.Name = "Ver_Label"
        Me.Ver_Label.Size = New System.Drawing.Size(56, 15)
        Me.Ver_Label.TabIndex = 48
        Me.Ver_Label.Text = "Ver1.00"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(364, 474)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 15)
        Me.Label15.TabIndex = 49
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Printer_CheckBox)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Print_Test_Button)
        Me.GroupBox6.Controls.Add(Me.JOBID_TextBox)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.PrinterName_TextBox)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Font_NumericUpDown)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.PrinterPortName_ComboBox)
        Me.GroupBox6.Location = New System.Drawing.Point(301, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(366, 193)
        Me.GroupBox6.TabIndex = 47
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ラインプリンタ設定"
        '
        'Printer_CheckBox
        '
        Me.Printer_CheckBox.AutoSize = True
        Me.Printer_CheckBox.Location = New System.Drawing.Point(10, 101)
        Me.Printer_CheckBox.Name = "Printer_CheckBox"
        Me.Printer_CheckBox.Size = New System.Drawing.Size(100, 19)
        Me.Printer_CheckBox.TabIndex = 9
        Me.Printer_CheckBox.Text = "プリンターON"
        Me.Printer_CheckBox.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 161)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 15)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "JOB ID"
        Me.Label14.Visible = False
        '
        'Print_Test_Button
        '
        Me.Print_Test_Button.Location = New System.Drawing.Point(219, 158)
        Me.Print_Test_Button.Name = "Print_Test_Button"
        Me.Print_Test_Button.Size = New System.Drawing.Size(55, 23)
        Me.Print_Test_Button.TabIndex = 4
        Me.Print_Test_Button.Text = "Test"
        Me.Print_Test_Button.UseVisualStyleBackColor = True
        Me.Print_Test_Button.Visible = False
        '
        'JOBID_TextBox
        '
        Me.JOBID_TextBox.Location = New System.Drawing.Point(142, 158)
        Me.JOBID_TextBox.Name = "JOBID_TextBox"
        Me.JOBID_TextBox.Size = New System.Drawing.Size(56, 22)
        Me.JOBID_TextBox.TabIndex = 7
        Me.JOBID_TextBox.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "ライン プリンタ名"
        '
        'PrinterName_TextBox
        '
        Me.PrinterName_TextBox.Location = New System.Drawing.Point(120, 64)
        Me.PrinterName_TextBox.Name = "PrinterName_TextBox"
        Me.PrinterName_TextBox.Size = New System.Drawing.Size(222, 22)
        Me.PrinterName_TextBox.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 131)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "フォントサイズ"
        Me.Label12.Visible = False
        '
        'Font_NumericUpDown
        '
        Me.Font_NumericUpDown.Location = New System.Drawing.Point(142, 124)
        Me.Font_NumericUpDown.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Font_NumericUpDown.Minimum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Font_NumericUpDown.Name = "Font_NumericUpDown"
        Me.Font_NumericUpDown.Size = New System.Drawing.Size(41, 22)
        Me.Font_NumericUpDown.TabIndex = 2
        Me.Font_NumericUpDown.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Font_NumericUpDown.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "プリンタ名"
        '
        'PrinterPortName_ComboBox
        '
        Me.PrinterPortName_ComboBox.FormattingEnabled = True
        Me.PrinterPortName_ComboBox.Location = New System.Drawing.Point(81, 31)
        Me.PrinterPortName_ComboBox.Name = "PrinterPortName_ComboBox"
        Me.PrinterPortName_ComboBox.Size = New System.Drawing.Size(261, 23)
        Me.PrinterPortName_ComboBox.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Sound_play_Button)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.サウンドON_CheckBox)
        Me.GroupBox5.Controls.Add(Me.SoundFile_TextBox)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 217)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(571, 100)
        Me.GroupBox5.TabIndex = 46
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "サウンド設定"
        '
        'Sound_play_Button
        '
        Me.Sound_play_Button.Location = New System.Drawing.Point(339, 22)
        Me.Sound_play_Button.Name = "Sound_play_Button"
        Me.Sound_play_Button.Size = New System.Drawing.Size(56, 23)
        Me.Sound_play_Button.TabIndex = 46
        Me.Sound_play_Button.Text = "再生"
        Me.Sound_play_Button.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 15)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "ファイル名"
        Me.Label10.Visible = False
        '
        'サウンドON_CheckBox
        '
        Me.サウンドON_CheckBox.AutoSize = True
        Me.サウンドON_CheckBox.Checked = True
        Me.サウンドON_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.サウンドON_CheckBox.Location = New System.Drawing.Point(6, 22)
        Me.サウンドON_CheckBox.Name = "サウンドON_CheckBox"
        Me.サウンドON_CheckBox.Size = New System.Drawing.Size(47, 19)
        Me.サウンドON_CheckBox.TabIndex = 44
        Me.サウンドON_CheckBox.Text = "ON"
        Me.サウンドON_CheckBox.UseVisualStyleBackColor = True
        '
        'SoundFile_TextBox
        '
        Me.SoundFile_TextBox.Location = New System.Drawing.Point(6, 71)
        Me.SoundFile_TextBox.Name = "SoundFile_TextBox"
        Me.SoundFile_TextBox.Size = New System.Drawing.Size(389, 22)
        Me.SoundFile_TextBox.TabIndex = 43
        Me.SoundFile_TextBox.Text = "C:\Users\user\Documents\welronor\Sond\gun_001.wav"
        Me.SoundFile_TextBox.Visible = False
        '
        '読み込み_TextBox
        '
        Me.読み込み_TextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.読み込み_TextBox.Location = New System.Drawing.Point(673, 288)
        Me.読み込み_TextBox.Name = "読み込み_TextBox"
        Me.読み込み_TextBox.ReadOnly = True
        Me.読み込み_TextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.読み込み_TextBox.Size = New System.Drawing.Size(280, 73)
        Me.読み込み_TextBox.TabIndex = 42
        Me.読み込み_TextBox.Text = ""
        Me.読み込み_TextBox.Visible = False
        '
        '書き込み_TextBox
        '
        Me.書き込み_TextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.書き込み_TextBox.Location = New System.Drawing.Point(673, 207)
        Me.書き込み_TextBox.Name = "書き込み_TextBox"
        Me.書き込み_TextBox.ReadOnly = True
        Me.書き込み_TextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.書き込み_TextBox.Size = New System.Drawing.Size(280, 75)
        Me.書き込み_TextBox.TabIndex = 41
        Me.書き込み_TextBox.Text = ""
        Me.書き込み_TextBox.Visible = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ライフル_CheckBox)
        Me.GroupBox14.Controls.Add(Me.Tokuten_TextBox5)
        Me.GroupBox14.Controls.Add(Me.Tokuten_TextBox4)
        Me.GroupBox14.Controls.Add(Me.Tokuten_TextBox3)
        Me.GroupBox14.Controls.Add(Me.Tokuten_TextBox2)
        Me.GroupBox14.Controls.Add(Me.KAKUDO_TextBox)
        Me.GroupBox14.Controls.Add(Me.Label33)
        Me.GroupBox14.Controls.Add(Me.Label32)
        Me.GroupBox14.Controls.Add(Me.EXIT_Button)
        Me.GroupBox14.Controls.Add(Me.保存_Button)
        Me.GroupBox14.Controls.Add(Me.読み込み_Button)
        Me.GroupBox14.Controls.Add(Me.Label31)
        Me.GroupBox14.Controls.Add(Me.Tokuten_TextBox)
        Me.GroupBox14.Controls.Add(Me.YPOS_TextBox)
        Me.GroupBox14.Controls.Add(Me.XPOS_TextBox)
        Me.GroupBox14.Controls.Add(Me.標的印刷_CheckBox)
        Me.GroupBox14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(673, 18)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(339, 163)
        Me.GroupBox14.TabIndex = 40
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "TARGET"
        Me.GroupBox14.Visible = False
        '
        'ライフル_CheckBox
        '
        Me.ライフル_CheckBox.AutoSize = True
        Me.ライフル_CheckBox.Location = New System.Drawing.Point(187, 111)
        Me.ライフル_CheckBox.Name = "ライフル_CheckBox"
        Me.ライフル_CheckBox.Size = New System.Drawing.Size(102, 16)
        Me.ライフル_CheckBox.TabIndex = 80
        Me.ライフル_CheckBox.Text = "ライフルターゲット"
        Me.ライフル_CheckBox.UseVisualStyleBackColor = True
        '
        'Tokuten_TextBox5
        '
        Me.Tokuten_TextBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tokuten_TextBox5.Location = New System.Drawing.Point(148, 67)
        Me.Tokuten_TextBox5.Name = "Tokuten_TextBox5"
        Me.Tokuten_TextBox5.ReadOnly = True
        Me.Tokuten_TextBox5.Size = New System.Drawing.Size(65, 23)
        Me.Tokuten_TextBox5.TabIndex = 79
        Me.Tokuten_TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tokuten_TextBox4
        '
        Me.Tokuten_TextBox4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tokuten_TextBox4.Location = New System.Drawing.Point(236, 30)
        Me.Tokuten_TextBox4.Name = "Tokuten_TextBox4"
        Me.Tokuten_TextBox4.ReadOnly = True
        Me.Tokuten_TextBox4.Size = New System.Drawing.Size(65, 23)
        Me.Tokuten_TextBox4.TabIndex = 78
        Me.Tokuten_TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tokuten_TextBox3
        '
        Me.Tokuten_TextBox3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tokuten_TextBox3.Location = New System.Drawing.Point(77, 67)
        Me.Tokuten_TextBox3.Name = "Tokuten_TextBox3"
        Me.Tokuten_TextBox3.ReadOnly = True
        Me.Tokuten_TextBox3.Size = New System.Drawing.Size(65, 23)
        Me.Tokuten_TextBox3.TabIndex = 77
        Me.Tokuten_TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tokuten_TextBox2
        '
        Me.Tokuten_TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tokuten_TextBox2.Location = New System.Drawing.Point(6, 67)
        Me.Tokuten_TextBox2.Name = "Tokuten_TextBox2"
        Me.Tokuten_TextBox2.ReadOnly = True
        Me.Tokuten_TextBox2.Size = New System.Drawing.Size(65, 23)
        Me.Tokuten_TextBox2.TabIndex = 76
        Me.Tokuten_TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KAKUDO_TextBox
        '
        Me.KAKUDO_TextBox.Location = New System.Drawing.Point(6, 109)
        Me.KAKUDO_TextBox.Name = "KAKUDO_TextBox"
        Me.KAKUDO_TextBox.Size = New System.Drawing.Size(65, 19)
        Me.KAKUDO_TextBox.TabIndex = 75
        Me.KAKUDO_TextBox.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(161, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 12)
        Me.Label33.TabIndex = 74
        Me.Label33.Text = "Ｙ座標"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(88, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 12)
        Me.Label32.TabIndex = 73
        Me.Label32.Text = "Ｘ座標"
        '
        '保存_Button
        '
        Me.保存_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.保存_Button.Location = New System.Drawing.Point(77, 134)
        Me.保存_Button.Name = "保存_Button"
        Me.保存_Button.Size = New System.Drawing.Size(65, 23)
        Me.保存_Button.TabIndex = 37
        Me.保存_Button.Text = "保存"
        Me.保存_Button.UseVisualStyleBackColor = True
        '
        '読み込み_Button
        '
        Me.読み込み_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.読み込み_Button.Location = New System.Drawing.Point(6, 134)
        Me.読み込み_Button.Name = "読み込み_Button"
        Me.読み込み_Button.Size = New System.Drawing.Size(65, 23)
        Me.読み込み_Button.TabIndex = 39
        Me.読み込み_Button.Text = "読込み"
        Me.読み込み_Button.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(22, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 72
        Me.Label31.Text = "得点"
        '
        'Tokuten_TextBox
        '
        Me.Tokuten_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tokuten_TextBox.Location = New System.Drawing.Point(6, 31)
        Me.Tokuten_TextBox.Name = "Tokuten_TextBox"
        Me.Tokuten_TextBox.ReadOnly = True
        Me.Tokuten_TextBox.Size = New System.Drawing.Size(65, 23)
        Me.Tokuten_TextBox.TabIndex = 69
        Me.Tokuten_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'YPOS_TextBox
        '
        Me.YPOS_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.YPOS_TextBox.Location = New System.Drawing.Point(148, 31)
        Me.YPOS_TextBox.Name = "YPOS_TextBox"
        Me.YPOS_TextBox.ReadOnly = True
        Me.YPOS_TextBox.Size = New System.Drawing.Size(65, 23)
        Me.YPOS_TextBox.TabIndex = 71
        Me.YPOS_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'XPOS_TextBox
        '
        Me.XPOS_TextBox.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XPOS_TextBox.Location = New System.Drawing.Point(77, 31)
        Me.XPOS_TextBox.Name = "XPOS_TextBox"
        Me.XPOS_TextBox.ReadOnly = True
        Me.XPOS_TextBox.Size = New System.Drawing.Size(65, 23)
        Me.XPOS_TextBox.TabIndex = 70
        Me.XPOS_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '標的印刷_CheckBox
        '
        Me.標的印刷_CheckBox.AutoSize = True
        Me.標的印刷_CheckBox.Enabled = False
        Me.標的印刷_CheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.標的印刷_CheckBox.Location = New System.Drawing.Point(90, 111)
        Me.標的印刷_CheckBox.Name = "標的印刷_CheckBox"
        Me.標的印刷_CheckBox.Size = New System.Drawing.Size(78, 17)
        Me.標的印刷_CheckBox.TabIndex = 51
        Me.標的印刷_CheckBox.Text = "標的印刷"
        Me.標的印刷_CheckBox.UseVisualStyleBackColor = True
        Me.標的印刷_CheckBox.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Err_TextBox)
        Me.GroupBox1.Controls.Add(Me.TargetPortNameComboBox)
        Me.GroupBox1.Controls.Add(Me.Rxd1_TextBox)
        Me.GroupBox1.Controls.Add(Me.Target_bps_ComboBox)
        Me.GroupBox1.Controls.Add(Me.接続_Button)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 186)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tartget 通信設定"
        '
        'Err_TextBox
        '
        Me.Err_TextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Err_TextBox.Location = New System.Drawing.Point(6, 90)
        Me.Err_TextBox.MaxLength = 65536
        Me.Err_TextBox.Multiline = True
        Me.Err_TextBox.Name = "Err_TextBox"
        Me.Err_TextBox.ReadOnly = True
        Me.Err_TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Err_TextBox.Size = New System.Drawing.Size(264, 45)
        Me.Err_TextBox.TabIndex = 41
        Me.Err_TextBox.Visible = False
        '
        'TargetPortNameComboBox
        '
        Me.TargetPortNameComboBox.AutoCompleteCustomSource.AddRange(New String() {"9600", "19200", "38400", "57600", "115200"})
        Me.TargetPortNameComboBox.FormattingEnabled = True
        Me.TargetPortNameComboBox.Location = New System.Drawing.Point(6, 29)
        Me.TargetPortNameComboBox.Name = "TargetPortNameComboBox"
        Me.TargetPortNameComboBox.Size = New System.Drawing.Size(80, 23)
        Me.TargetPortNameComboBox.TabIndex = 33
        '
        'Rxd1_TextBox
        '
        Me.Rxd1_TextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rxd1_TextBox.Location = New System.Drawing.Point(6, 141)
        Me.Rxd1_TextBox.MaxLength = 65536
        Me.Rxd1_TextBox.Multiline = True
        Me.Rxd1_TextBox.Name = "Rxd1_TextBox"
        Me.Rxd1_TextBox.ReadOnly = True
        Me.Rxd1_TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Rxd1_TextBox.Size = New System.Drawing.Size(264, 39)
        Me.Rxd1_TextBox.TabIndex = 40
        Me.Rxd1_TextBox.Visible = False
        '
        'Target_bps_ComboBox
        '
        Me.Target_bps_ComboBox.FormattingEnabled = True
        Me.Target_bps_ComboBox.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.Target_bps_ComboBox.Location = New System.Drawing.Point(97, 29)
        Me.Target_bps_ComboBox.Name = "Target_bps_ComboBox"
        Me.Target_bps_ComboBox.Size = New System.Drawing.Size(80, 23)
        Me.Target_bps_ComboBox.TabIndex = 32
        Me.Target_bps_ComboBox.Visible = False
        '
        '接続_Button
        '
        Me.接続_Button.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接続_Button.Location = New System.Drawing.Point(200, 29)
        Me.接続_Button.Name = "接続_Button"
        Me.接続_Button.Size = New System.Drawing.Size(65, 23)
        Me.接続_Button.TabIndex = 35
        Me.接続_Button.Text = "接続"
        Me.接続_Button.UseVisualStyleBackColor = True
        '
        'Printer_Setuzoku_Button
        '
        Me.Printer_Setuzoku_Button.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Printer_Setuzoku_Button.Location = New System.Drawing.Point(813, 57)
        Me.Printer_Setuzoku_Button.Name = "Printer_Setuzoku_Button"
        Me.Printer_Setuzoku_Button.Size = New System.Drawing.Size(105, 23)
        Me.Printer_Setuzoku_Button.TabIndex = 36
        Me.Printer_Setuzoku_Button.Text = "ラインプリンタ 印刷"
        Me.Printer_Setuzoku_Button.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(1010, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 15)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "XX"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(935, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 21)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "WELRONOR"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.ReadBufferSize = 10000
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(692, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "競技名"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument2
        '
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1050, 26)
        Me.MenuStrip1.TabIndex = 77
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開くToolStripMenuItem, Me.保存ToolStripMenuItem, Me.ToolStripMenuItem1, Me.印刷ToolStripMenuItem, Me.ToolStripMenuItem2, Me.終了ToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル"
        '
        '開くToolStripMenuItem
        '
        Me.開くToolStripMenuItem.Name = "開くToolStripMenuItem"
        Me.開くToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.開くToolStripMenuItem.Text = "開く"
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.保存ToolStripMenuItem.Text = "保存"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(97, 6)
        '
        '印刷ToolStripMenuItem
        '
        Me.印刷ToolStripMenuItem.Name = "印刷ToolStripMenuItem"
        Me.印刷ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.印刷ToolStripMenuItem.Text = "印刷"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(97, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.競技名_ComboBox)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.所属_TextBox)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.選手名_TextBox)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(137, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(909, 38)
        Me.GroupBox3.TabIndex = 78
        Me.GroupBox3.TabStop = False
        '
        'Pistol_Target
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1050, 672)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Printer_Setuzoku_Button)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pistol_Target"
        Me.Text = "ビームピストル"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.方向10_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向9_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向8_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向7_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向6_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向5_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向4_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向3_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向2_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.方向1_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.Font_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
