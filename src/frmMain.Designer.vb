Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TreeView = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.PnlConfiguracao = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBoxCh2 = New System.Windows.Forms.GroupBox
        Me.BttWrite12 = New System.Windows.Forms.Button
        Me.BttWrite11 = New System.Windows.Forms.Button
        Me.BttWrite10 = New System.Windows.Forms.Button
        Me.BttWrite9 = New System.Windows.Forms.Button
        Me.cmbTotEnableCh2 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPresetValueCh2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.BttWrite8 = New System.Windows.Forms.Button
        Me.BttWrite7 = New System.Windows.Forms.Button
        Me.cmbFunctionCh2 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbUnitCh2 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt100Ch2 = New System.Windows.Forms.TextBox
        Me.txt0Ch2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBoxChannel1 = New System.Windows.Forms.GroupBox
        Me.BttWrite6 = New System.Windows.Forms.Button
        Me.BttWrite5 = New System.Windows.Forms.Button
        Me.BttWrite4 = New System.Windows.Forms.Button
        Me.BttWrite3 = New System.Windows.Forms.Button
        Me.cmbTotEnableCh1 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPresetValueCh1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.BttWrite2 = New System.Windows.Forms.Button
        Me.BttWrite1 = New System.Windows.Forms.Button
        Me.cmbFunctionCh1 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbUnitCh1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt100Ch1 = New System.Windows.Forms.TextBox
        Me.txt0Ch1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSerialNumberDataSheet = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.PnlTot = New System.Windows.Forms.Panel
        Me.GroupBox_Ch2 = New System.Windows.Forms.GroupBox
        Me.BttWrite20 = New System.Windows.Forms.Button
        Me.BttWrite19 = New System.Windows.Forms.Button
        Me.BttWrite18 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtVazaotot2 = New System.Windows.Forms.TextBox
        Me.BttWrite21 = New System.Windows.Forms.Button
        Me.cmbenabletot2 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbunittot2 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTot2 = New System.Windows.Forms.TextBox
        Me.txtPresetValueTot2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtResetValue = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.BttWrite16 = New System.Windows.Forms.Button
        Me.BttWrite15 = New System.Windows.Forms.Button
        Me.BttWrite14 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtVazaotot1 = New System.Windows.Forms.TextBox
        Me.BttWrite17 = New System.Windows.Forms.Button
        Me.cmbenabletot1 = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cmbunittot1 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtTot1 = New System.Windows.Forms.TextBox
        Me.txtPresetValueTot1 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.pnlPicture = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PnlTrimCurrent = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.lbChn1Status20mA = New System.Windows.Forms.Label
        Me.lbChn1Status4mA = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbChn2Status20mA = New System.Windows.Forms.Label
        Me.lbChn2Status4mA = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtCurrentActual = New System.Windows.Forms.TextBox
        Me.RdBtt20mA = New System.Windows.Forms.RadioButton
        Me.RdBtt4mA = New System.Windows.Forms.RadioButton
        Me.Label27 = New System.Windows.Forms.Label
        Me.ApplyCurrent = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.PictMain = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TimerCurrent = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTotalizacao = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.PnlConfiguracao.SuspendLayout()
        Me.GroupBoxCh2.SuspendLayout()
        Me.GroupBoxChannel1.SuspendLayout()
        Me.PnlTot.SuspendLayout()
        Me.GroupBox_Ch2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.pnlPicture.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTrimCurrent.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TreeView)
        Me.Panel2.Location = New System.Drawing.Point(12, 119)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(280, 529)
        Me.Panel2.TabIndex = 17
        '
        'TreeView
        '
        Me.TreeView.ImageIndex = 10
        Me.TreeView.ImageList = Me.ImageList1
        Me.TreeView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TreeView.Location = New System.Drawing.Point(13, 15)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.Scrollable = False
        Me.TreeView.SelectedImageIndex = 10
        Me.TreeView.Size = New System.Drawing.Size(248, 495)
        Me.TreeView.TabIndex = 15
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "archos_unmount.ico")
        Me.ImageList1.Images.SetKeyName(1, "configure.ico")
        Me.ImageList1.Images.SetKeyName(2, "exec.ico")
        Me.ImageList1.Images.SetKeyName(3, "folder2_crystal1.ico")
        Me.ImageList1.Images.SetKeyName(4, "forward1.ico")
        Me.ImageList1.Images.SetKeyName(5, "forward3.ico")
        Me.ImageList1.Images.SetKeyName(6, "kpresenter1.ico")
        Me.ImageList1.Images.SetKeyName(7, "kde3.ico")
        Me.ImageList1.Images.SetKeyName(8, "kcmpci.ico")
        Me.ImageList1.Images.SetKeyName(9, "konsole4.ico")
        Me.ImageList1.Images.SetKeyName(10, "konqueror8.ico")
        Me.ImageList1.Images.SetKeyName(11, "kmail1.ico")
        Me.ImageList1.Images.SetKeyName(12, "lime3.ico")
        Me.ImageList1.Images.SetKeyName(13, "linneighborhood2.ico")
        Me.ImageList1.Images.SetKeyName(14, "linneighborhood1.ico")
        Me.ImageList1.Images.SetKeyName(15, "micro3.ico")
        Me.ImageList1.Images.SetKeyName(16, "openterm.ico")
        Me.ImageList1.Images.SetKeyName(17, "openoffice.ico")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(367, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 33)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "OBRAREN10 Tool "
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 675)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(851, 22)
        Me.StatusStrip.TabIndex = 92
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'PnlConfiguracao
        '
        Me.PnlConfiguracao.Controls.Add(Me.Label29)
        Me.PnlConfiguracao.Controls.Add(Me.GroupBoxCh2)
        Me.PnlConfiguracao.Controls.Add(Me.GroupBoxChannel1)
        Me.PnlConfiguracao.Controls.Add(Me.txtSerialNumberDataSheet)
        Me.PnlConfiguracao.Controls.Add(Me.Label4)
        Me.PnlConfiguracao.Controls.Add(Me.Label12)
        Me.PnlConfiguracao.Location = New System.Drawing.Point(314, 100)
        Me.PnlConfiguracao.Name = "PnlConfiguracao"
        Me.PnlConfiguracao.Size = New System.Drawing.Size(537, 548)
        Me.PnlConfiguracao.TabIndex = 95
        Me.PnlConfiguracao.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(18, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(134, 24)
        Me.Label29.TabIndex = 49
        Me.Label29.Text = "Configuração"
        '
        'GroupBoxCh2
        '
        Me.GroupBoxCh2.Controls.Add(Me.BttWrite12)
        Me.GroupBoxCh2.Controls.Add(Me.BttWrite11)
        Me.GroupBoxCh2.Controls.Add(Me.BttWrite10)
        Me.GroupBoxCh2.Controls.Add(Me.BttWrite9)
        Me.GroupBoxCh2.Controls.Add(Me.cmbTotEnableCh2)
        Me.GroupBoxCh2.Controls.Add(Me.Label11)
        Me.GroupBoxCh2.Controls.Add(Me.txtPresetValueCh2)
        Me.GroupBoxCh2.Controls.Add(Me.Label13)
        Me.GroupBoxCh2.Controls.Add(Me.BttWrite8)
        Me.GroupBoxCh2.Controls.Add(Me.BttWrite7)
        Me.GroupBoxCh2.Controls.Add(Me.cmbFunctionCh2)
        Me.GroupBoxCh2.Controls.Add(Me.Label14)
        Me.GroupBoxCh2.Controls.Add(Me.cmbUnitCh2)
        Me.GroupBoxCh2.Controls.Add(Me.Label15)
        Me.GroupBoxCh2.Controls.Add(Me.txt100Ch2)
        Me.GroupBoxCh2.Controls.Add(Me.txt0Ch2)
        Me.GroupBoxCh2.Controls.Add(Me.Label16)
        Me.GroupBoxCh2.Controls.Add(Me.Label17)
        Me.GroupBoxCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCh2.Location = New System.Drawing.Point(39, 323)
        Me.GroupBoxCh2.Name = "GroupBoxCh2"
        Me.GroupBoxCh2.Size = New System.Drawing.Size(406, 209)
        Me.GroupBoxCh2.TabIndex = 48
        Me.GroupBoxCh2.TabStop = False
        Me.GroupBoxCh2.Text = "Channel 2"
        Me.GroupBoxCh2.Visible = False
        '
        'BttWrite12
        '
        Me.BttWrite12.Location = New System.Drawing.Point(272, 163)
        Me.BttWrite12.Name = "BttWrite12"
        Me.BttWrite12.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite12.TabIndex = 58
        Me.BttWrite12.Text = "Write"
        Me.BttWrite12.UseVisualStyleBackColor = True
        '
        'BttWrite11
        '
        Me.BttWrite11.Location = New System.Drawing.Point(272, 134)
        Me.BttWrite11.Name = "BttWrite11"
        Me.BttWrite11.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite11.TabIndex = 57
        Me.BttWrite11.Text = "Write"
        Me.BttWrite11.UseVisualStyleBackColor = True
        '
        'BttWrite10
        '
        Me.BttWrite10.Location = New System.Drawing.Point(272, 105)
        Me.BttWrite10.Name = "BttWrite10"
        Me.BttWrite10.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite10.TabIndex = 56
        Me.BttWrite10.Text = "Write"
        Me.BttWrite10.UseVisualStyleBackColor = True
        '
        'BttWrite9
        '
        Me.BttWrite9.Location = New System.Drawing.Point(272, 76)
        Me.BttWrite9.Name = "BttWrite9"
        Me.BttWrite9.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite9.TabIndex = 55
        Me.BttWrite9.Text = "Write"
        Me.BttWrite9.UseVisualStyleBackColor = True
        '
        'cmbTotEnableCh2
        '
        Me.cmbTotEnableCh2.FormattingEnabled = True
        Me.cmbTotEnableCh2.Location = New System.Drawing.Point(133, 141)
        Me.cmbTotEnableCh2.Name = "cmbTotEnableCh2"
        Me.cmbTotEnableCh2.Size = New System.Drawing.Size(117, 21)
        Me.cmbTotEnableCh2.TabIndex = 54
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Tot Enable:"
        '
        'txtPresetValueCh2
        '
        Me.txtPresetValueCh2.Location = New System.Drawing.Point(133, 171)
        Me.txtPresetValueCh2.Name = "txtPresetValueCh2"
        Me.txtPresetValueCh2.Size = New System.Drawing.Size(119, 20)
        Me.txtPresetValueCh2.TabIndex = 52
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Preset Value:"
        '
        'BttWrite8
        '
        Me.BttWrite8.Location = New System.Drawing.Point(272, 47)
        Me.BttWrite8.Name = "BttWrite8"
        Me.BttWrite8.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite8.TabIndex = 50
        Me.BttWrite8.Text = "Write"
        Me.BttWrite8.UseVisualStyleBackColor = True
        '
        'BttWrite7
        '
        Me.BttWrite7.Location = New System.Drawing.Point(272, 18)
        Me.BttWrite7.Name = "BttWrite7"
        Me.BttWrite7.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite7.TabIndex = 49
        Me.BttWrite7.Text = "Write"
        Me.BttWrite7.UseVisualStyleBackColor = True
        '
        'cmbFunctionCh2
        '
        Me.cmbFunctionCh2.FormattingEnabled = True
        Me.cmbFunctionCh2.Location = New System.Drawing.Point(133, 111)
        Me.cmbFunctionCh2.Name = "cmbFunctionCh2"
        Me.cmbFunctionCh2.Size = New System.Drawing.Size(117, 21)
        Me.cmbFunctionCh2.TabIndex = 48
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "Função:"
        '
        'cmbUnitCh2
        '
        Me.cmbUnitCh2.FormattingEnabled = True
        Me.cmbUnitCh2.Location = New System.Drawing.Point(133, 23)
        Me.cmbUnitCh2.Name = "cmbUnitCh2"
        Me.cmbUnitCh2.Size = New System.Drawing.Size(117, 21)
        Me.cmbUnitCh2.TabIndex = 45
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Unidade::"
        '
        'txt100Ch2
        '
        Me.txt100Ch2.Location = New System.Drawing.Point(133, 82)
        Me.txt100Ch2.Name = "txt100Ch2"
        Me.txt100Ch2.Size = New System.Drawing.Size(119, 20)
        Me.txt100Ch2.TabIndex = 41
        '
        'txt0Ch2
        '
        Me.txt0Ch2.Location = New System.Drawing.Point(133, 53)
        Me.txt0Ch2.Name = "txt0Ch2"
        Me.txt0Ch2.Size = New System.Drawing.Size(119, 20)
        Me.txt0Ch2.TabIndex = 40
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "EU 100%:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 13)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "EU 0%:"
        '
        'GroupBoxChannel1
        '
        Me.GroupBoxChannel1.Controls.Add(Me.BttWrite6)
        Me.GroupBoxChannel1.Controls.Add(Me.BttWrite5)
        Me.GroupBoxChannel1.Controls.Add(Me.BttWrite4)
        Me.GroupBoxChannel1.Controls.Add(Me.BttWrite3)
        Me.GroupBoxChannel1.Controls.Add(Me.cmbTotEnableCh1)
        Me.GroupBoxChannel1.Controls.Add(Me.Label9)
        Me.GroupBoxChannel1.Controls.Add(Me.txtPresetValueCh1)
        Me.GroupBoxChannel1.Controls.Add(Me.Label10)
        Me.GroupBoxChannel1.Controls.Add(Me.BttWrite2)
        Me.GroupBoxChannel1.Controls.Add(Me.BttWrite1)
        Me.GroupBoxChannel1.Controls.Add(Me.cmbFunctionCh1)
        Me.GroupBoxChannel1.Controls.Add(Me.Label23)
        Me.GroupBoxChannel1.Controls.Add(Me.cmbUnitCh1)
        Me.GroupBoxChannel1.Controls.Add(Me.Label3)
        Me.GroupBoxChannel1.Controls.Add(Me.txt100Ch1)
        Me.GroupBoxChannel1.Controls.Add(Me.txt0Ch1)
        Me.GroupBoxChannel1.Controls.Add(Me.Label6)
        Me.GroupBoxChannel1.Controls.Add(Me.Label5)
        Me.GroupBoxChannel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxChannel1.Location = New System.Drawing.Point(39, 103)
        Me.GroupBoxChannel1.Name = "GroupBoxChannel1"
        Me.GroupBoxChannel1.Size = New System.Drawing.Size(406, 214)
        Me.GroupBoxChannel1.TabIndex = 46
        Me.GroupBoxChannel1.TabStop = False
        Me.GroupBoxChannel1.Text = "Channel 1"
        '
        'BttWrite6
        '
        Me.BttWrite6.Location = New System.Drawing.Point(275, 165)
        Me.BttWrite6.Name = "BttWrite6"
        Me.BttWrite6.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite6.TabIndex = 58
        Me.BttWrite6.Text = "Write"
        Me.BttWrite6.UseVisualStyleBackColor = True
        '
        'BttWrite5
        '
        Me.BttWrite5.Location = New System.Drawing.Point(275, 136)
        Me.BttWrite5.Name = "BttWrite5"
        Me.BttWrite5.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite5.TabIndex = 57
        Me.BttWrite5.Text = "Write"
        Me.BttWrite5.UseVisualStyleBackColor = True
        '
        'BttWrite4
        '
        Me.BttWrite4.Location = New System.Drawing.Point(275, 107)
        Me.BttWrite4.Name = "BttWrite4"
        Me.BttWrite4.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite4.TabIndex = 56
        Me.BttWrite4.Text = "Write"
        Me.BttWrite4.UseVisualStyleBackColor = True
        '
        'BttWrite3
        '
        Me.BttWrite3.Location = New System.Drawing.Point(275, 78)
        Me.BttWrite3.Name = "BttWrite3"
        Me.BttWrite3.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite3.TabIndex = 55
        Me.BttWrite3.Text = "Write"
        Me.BttWrite3.UseVisualStyleBackColor = True
        '
        'cmbTotEnableCh1
        '
        Me.cmbTotEnableCh1.FormattingEnabled = True
        Me.cmbTotEnableCh1.Location = New System.Drawing.Point(136, 143)
        Me.cmbTotEnableCh1.Name = "cmbTotEnableCh1"
        Me.cmbTotEnableCh1.Size = New System.Drawing.Size(117, 21)
        Me.cmbTotEnableCh1.TabIndex = 54
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Tot Enable:"
        '
        'txtPresetValueCh1
        '
        Me.txtPresetValueCh1.Location = New System.Drawing.Point(136, 173)
        Me.txtPresetValueCh1.Name = "txtPresetValueCh1"
        Me.txtPresetValueCh1.Size = New System.Drawing.Size(119, 20)
        Me.txtPresetValueCh1.TabIndex = 52
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 174)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Preset Value:"
        '
        'BttWrite2
        '
        Me.BttWrite2.Location = New System.Drawing.Point(275, 49)
        Me.BttWrite2.Name = "BttWrite2"
        Me.BttWrite2.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite2.TabIndex = 50
        Me.BttWrite2.Text = "Write"
        Me.BttWrite2.UseVisualStyleBackColor = True
        '
        'BttWrite1
        '
        Me.BttWrite1.Location = New System.Drawing.Point(275, 20)
        Me.BttWrite1.Name = "BttWrite1"
        Me.BttWrite1.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite1.TabIndex = 49
        Me.BttWrite1.Text = "Write"
        Me.BttWrite1.UseVisualStyleBackColor = True
        '
        'cmbFunctionCh1
        '
        Me.cmbFunctionCh1.FormattingEnabled = True
        Me.cmbFunctionCh1.Location = New System.Drawing.Point(136, 113)
        Me.cmbFunctionCh1.Name = "cmbFunctionCh1"
        Me.cmbFunctionCh1.Size = New System.Drawing.Size(117, 21)
        Me.cmbFunctionCh1.TabIndex = 48
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(16, 116)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 13)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Função:"
        '
        'cmbUnitCh1
        '
        Me.cmbUnitCh1.FormattingEnabled = True
        Me.cmbUnitCh1.Location = New System.Drawing.Point(136, 25)
        Me.cmbUnitCh1.Name = "cmbUnitCh1"
        Me.cmbUnitCh1.Size = New System.Drawing.Size(117, 21)
        Me.cmbUnitCh1.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Unidade:"
        '
        'txt100Ch1
        '
        Me.txt100Ch1.Location = New System.Drawing.Point(136, 84)
        Me.txt100Ch1.Name = "txt100Ch1"
        Me.txt100Ch1.Size = New System.Drawing.Size(119, 20)
        Me.txt100Ch1.TabIndex = 41
        '
        'txt0Ch1
        '
        Me.txt0Ch1.Location = New System.Drawing.Point(136, 55)
        Me.txt0Ch1.Name = "txt0Ch1"
        Me.txt0Ch1.Size = New System.Drawing.Size(119, 20)
        Me.txt0Ch1.TabIndex = 40
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "EU 100%:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "EU 0%:"
        '
        'txtSerialNumberDataSheet
        '
        Me.txtSerialNumberDataSheet.Enabled = False
        Me.txtSerialNumberDataSheet.Location = New System.Drawing.Point(175, 77)
        Me.txtSerialNumberDataSheet.Name = "txtSerialNumberDataSheet"
        Me.txtSerialNumberDataSheet.Size = New System.Drawing.Size(117, 20)
        Me.txtSerialNumberDataSheet.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Numero de Série:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(22, -28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 24)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "DataSheet"
        '
        'PnlTot
        '
        Me.PnlTot.Controls.Add(Me.GroupBox_Ch2)
        Me.PnlTot.Controls.Add(Me.txtResetValue)
        Me.PnlTot.Controls.Add(Me.Label48)
        Me.PnlTot.Controls.Add(Me.GroupBox12)
        Me.PnlTot.Location = New System.Drawing.Point(314, 100)
        Me.PnlTot.Name = "PnlTot"
        Me.PnlTot.Size = New System.Drawing.Size(537, 544)
        Me.PnlTot.TabIndex = 96
        Me.PnlTot.Visible = False
        '
        'GroupBox_Ch2
        '
        Me.GroupBox_Ch2.Controls.Add(Me.BttWrite20)
        Me.GroupBox_Ch2.Controls.Add(Me.BttWrite19)
        Me.GroupBox_Ch2.Controls.Add(Me.BttWrite18)
        Me.GroupBox_Ch2.Controls.Add(Me.Label7)
        Me.GroupBox_Ch2.Controls.Add(Me.txtVazaotot2)
        Me.GroupBox_Ch2.Controls.Add(Me.BttWrite21)
        Me.GroupBox_Ch2.Controls.Add(Me.cmbenabletot2)
        Me.GroupBox_Ch2.Controls.Add(Me.Label8)
        Me.GroupBox_Ch2.Controls.Add(Me.cmbunittot2)
        Me.GroupBox_Ch2.Controls.Add(Me.Label18)
        Me.GroupBox_Ch2.Controls.Add(Me.txtTot2)
        Me.GroupBox_Ch2.Controls.Add(Me.txtPresetValueTot2)
        Me.GroupBox_Ch2.Controls.Add(Me.Label19)
        Me.GroupBox_Ch2.Controls.Add(Me.Label20)
        Me.GroupBox_Ch2.Location = New System.Drawing.Point(15, 304)
        Me.GroupBox_Ch2.Name = "GroupBox_Ch2"
        Me.GroupBox_Ch2.Size = New System.Drawing.Size(423, 221)
        Me.GroupBox_Ch2.TabIndex = 69
        Me.GroupBox_Ch2.TabStop = False
        Me.GroupBox_Ch2.Text = "Tot 2"
        Me.GroupBox_Ch2.Visible = False
        '
        'BttWrite20
        '
        Me.BttWrite20.Location = New System.Drawing.Point(259, 121)
        Me.BttWrite20.Name = "BttWrite20"
        Me.BttWrite20.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite20.TabIndex = 69
        Me.BttWrite20.Text = "Write"
        Me.BttWrite20.UseVisualStyleBackColor = True
        '
        'BttWrite19
        '
        Me.BttWrite19.Location = New System.Drawing.Point(259, 92)
        Me.BttWrite19.Name = "BttWrite19"
        Me.BttWrite19.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite19.TabIndex = 57
        Me.BttWrite19.Text = "Write"
        Me.BttWrite19.UseVisualStyleBackColor = True
        '
        'BttWrite18
        '
        Me.BttWrite18.Location = New System.Drawing.Point(259, 63)
        Me.BttWrite18.Name = "BttWrite18"
        Me.BttWrite18.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite18.TabIndex = 56
        Me.BttWrite18.Text = "Reset"
        Me.BttWrite18.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Vazão"
        '
        'txtVazaotot2
        '
        Me.txtVazaotot2.Enabled = False
        Me.txtVazaotot2.Location = New System.Drawing.Point(117, 39)
        Me.txtVazaotot2.Name = "txtVazaotot2"
        Me.txtVazaotot2.Size = New System.Drawing.Size(119, 20)
        Me.txtVazaotot2.TabIndex = 53
        '
        'BttWrite21
        '
        Me.BttWrite21.Location = New System.Drawing.Point(259, 150)
        Me.BttWrite21.Name = "BttWrite21"
        Me.BttWrite21.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite21.TabIndex = 52
        Me.BttWrite21.Text = "Write"
        Me.BttWrite21.UseVisualStyleBackColor = True
        '
        'cmbenabletot2
        '
        Me.cmbenabletot2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbenabletot2.FormattingEnabled = True
        Me.cmbenabletot2.Location = New System.Drawing.Point(117, 152)
        Me.cmbenabletot2.Name = "cmbenabletot2"
        Me.cmbenabletot2.Size = New System.Drawing.Size(117, 21)
        Me.cmbenabletot2.TabIndex = 48
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(25, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Enable Tot"
        '
        'cmbunittot2
        '
        Me.cmbunittot2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbunittot2.FormattingEnabled = True
        Me.cmbunittot2.Location = New System.Drawing.Point(117, 123)
        Me.cmbunittot2.Name = "cmbunittot2"
        Me.cmbunittot2.Size = New System.Drawing.Size(117, 21)
        Me.cmbunittot2.TabIndex = 45
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Totalização"
        '
        'txtTot2
        '
        Me.txtTot2.Enabled = False
        Me.txtTot2.Location = New System.Drawing.Point(117, 67)
        Me.txtTot2.Name = "txtTot2"
        Me.txtTot2.Size = New System.Drawing.Size(119, 20)
        Me.txtTot2.TabIndex = 41
        '
        'txtPresetValueTot2
        '
        Me.txtPresetValueTot2.Location = New System.Drawing.Point(117, 95)
        Me.txtPresetValueTot2.Name = "txtPresetValueTot2"
        Me.txtPresetValueTot2.Size = New System.Drawing.Size(119, 20)
        Me.txtPresetValueTot2.TabIndex = 40
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(25, 131)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Unidade"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(25, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 13)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "Preset Value"
        '
        'txtResetValue
        '
        Me.txtResetValue.Enabled = False
        Me.txtResetValue.Location = New System.Drawing.Point(453, 10)
        Me.txtResetValue.Name = "txtResetValue"
        Me.txtResetValue.Size = New System.Drawing.Size(70, 20)
        Me.txtResetValue.TabIndex = 68
        Me.txtResetValue.Text = "0"
        Me.txtResetValue.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(18, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(113, 24)
        Me.Label48.TabIndex = 45
        Me.Label48.Text = "Totalizador"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.BttWrite16)
        Me.GroupBox12.Controls.Add(Me.BttWrite15)
        Me.GroupBox12.Controls.Add(Me.BttWrite14)
        Me.GroupBox12.Controls.Add(Me.Label1)
        Me.GroupBox12.Controls.Add(Me.txtVazaotot1)
        Me.GroupBox12.Controls.Add(Me.BttWrite17)
        Me.GroupBox12.Controls.Add(Me.cmbenabletot1)
        Me.GroupBox12.Controls.Add(Me.Label39)
        Me.GroupBox12.Controls.Add(Me.cmbunittot1)
        Me.GroupBox12.Controls.Add(Me.Label40)
        Me.GroupBox12.Controls.Add(Me.txtTot1)
        Me.GroupBox12.Controls.Add(Me.txtPresetValueTot1)
        Me.GroupBox12.Controls.Add(Me.Label41)
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.GroupBox12.Location = New System.Drawing.Point(15, 66)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(423, 221)
        Me.GroupBox12.TabIndex = 43
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Tot 1"
        '
        'BttWrite16
        '
        Me.BttWrite16.Location = New System.Drawing.Point(259, 121)
        Me.BttWrite16.Name = "BttWrite16"
        Me.BttWrite16.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite16.TabIndex = 69
        Me.BttWrite16.Text = "Write"
        Me.BttWrite16.UseVisualStyleBackColor = True
        '
        'BttWrite15
        '
        Me.BttWrite15.Location = New System.Drawing.Point(259, 92)
        Me.BttWrite15.Name = "BttWrite15"
        Me.BttWrite15.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite15.TabIndex = 57
        Me.BttWrite15.Text = "Write"
        Me.BttWrite15.UseVisualStyleBackColor = True
        '
        'BttWrite14
        '
        Me.BttWrite14.Location = New System.Drawing.Point(259, 63)
        Me.BttWrite14.Name = "BttWrite14"
        Me.BttWrite14.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite14.TabIndex = 56
        Me.BttWrite14.Text = "Reset"
        Me.BttWrite14.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Vazão"
        '
        'txtVazaotot1
        '
        Me.txtVazaotot1.Enabled = False
        Me.txtVazaotot1.Location = New System.Drawing.Point(117, 39)
        Me.txtVazaotot1.Name = "txtVazaotot1"
        Me.txtVazaotot1.Size = New System.Drawing.Size(119, 20)
        Me.txtVazaotot1.TabIndex = 53
        '
        'BttWrite17
        '
        Me.BttWrite17.Location = New System.Drawing.Point(259, 150)
        Me.BttWrite17.Name = "BttWrite17"
        Me.BttWrite17.Size = New System.Drawing.Size(107, 26)
        Me.BttWrite17.TabIndex = 52
        Me.BttWrite17.Text = "Write"
        Me.BttWrite17.UseVisualStyleBackColor = True
        '
        'cmbenabletot1
        '
        Me.cmbenabletot1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbenabletot1.FormattingEnabled = True
        Me.cmbenabletot1.Location = New System.Drawing.Point(117, 152)
        Me.cmbenabletot1.Name = "cmbenabletot1"
        Me.cmbenabletot1.Size = New System.Drawing.Size(117, 21)
        Me.cmbenabletot1.TabIndex = 48
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(25, 160)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(59, 13)
        Me.Label39.TabIndex = 47
        Me.Label39.Text = "Enable Tot"
        '
        'cmbunittot1
        '
        Me.cmbunittot1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbunittot1.FormattingEnabled = True
        Me.cmbunittot1.Location = New System.Drawing.Point(117, 123)
        Me.cmbunittot1.Name = "cmbunittot1"
        Me.cmbunittot1.Size = New System.Drawing.Size(117, 21)
        Me.cmbunittot1.TabIndex = 45
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(25, 74)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(62, 13)
        Me.Label40.TabIndex = 44
        Me.Label40.Text = "Totalização"
        '
        'txtTot1
        '
        Me.txtTot1.Enabled = False
        Me.txtTot1.Location = New System.Drawing.Point(117, 67)
        Me.txtTot1.Name = "txtTot1"
        Me.txtTot1.Size = New System.Drawing.Size(119, 20)
        Me.txtTot1.TabIndex = 41
        '
        'txtPresetValueTot1
        '
        Me.txtPresetValueTot1.Location = New System.Drawing.Point(117, 95)
        Me.txtPresetValueTot1.Name = "txtPresetValueTot1"
        Me.txtPresetValueTot1.Size = New System.Drawing.Size(119, 20)
        Me.txtPresetValueTot1.TabIndex = 40
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(25, 131)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 13)
        Me.Label41.TabIndex = 39
        Me.Label41.Text = "Unidade"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(25, 102)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(67, 13)
        Me.Label42.TabIndex = 38
        Me.Label42.Text = "Preset Value"
        '
        'pnlPicture
        '
        Me.pnlPicture.BackColor = System.Drawing.Color.White
        Me.pnlPicture.Controls.Add(Me.PictureBox1)
        Me.pnlPicture.Location = New System.Drawing.Point(314, 100)
        Me.pnlPicture.Name = "pnlPicture"
        Me.pnlPicture.Size = New System.Drawing.Size(537, 546)
        Me.pnlPicture.TabIndex = 97
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.OBRAREN10
        Me.PictureBox1.Location = New System.Drawing.Point(118, 129)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(298, 253)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PnlTrimCurrent
        '
        Me.PnlTrimCurrent.Controls.Add(Me.GroupBox1)
        Me.PnlTrimCurrent.Controls.Add(Me.GroupBox4)
        Me.PnlTrimCurrent.Controls.Add(Me.GroupBox7)
        Me.PnlTrimCurrent.Controls.Add(Me.ApplyCurrent)
        Me.PnlTrimCurrent.Controls.Add(Me.Label28)
        Me.PnlTrimCurrent.Location = New System.Drawing.Point(314, 100)
        Me.PnlTrimCurrent.Name = "PnlTrimCurrent"
        Me.PnlTrimCurrent.Size = New System.Drawing.Size(537, 544)
        Me.PnlTrimCurrent.TabIndex = 98
        Me.PnlTrimCurrent.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.lbChn1Status20mA)
        Me.GroupBox1.Controls.Add(Me.lbChn1Status4mA)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Location = New System.Drawing.Point(39, 388)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 59)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status Channel 1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(11, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(82, 15)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "(Channel1 )"
        '
        'lbChn1Status20mA
        '
        Me.lbChn1Status20mA.AutoSize = True
        Me.lbChn1Status20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbChn1Status20mA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbChn1Status20mA.Location = New System.Drawing.Point(325, 29)
        Me.lbChn1Status20mA.Name = "lbChn1Status20mA"
        Me.lbChn1Status20mA.Size = New System.Drawing.Size(79, 15)
        Me.lbChn1Status20mA.TabIndex = 26
        Me.lbChn1Status20mA.Text = "Não Trimado"
        '
        'lbChn1Status4mA
        '
        Me.lbChn1Status4mA.AutoSize = True
        Me.lbChn1Status4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbChn1Status4mA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbChn1Status4mA.Location = New System.Drawing.Point(147, 29)
        Me.lbChn1Status4mA.Name = "lbChn1Status4mA"
        Me.lbChn1Status4mA.Size = New System.Drawing.Size(79, 15)
        Me.lbChn1Status4mA.TabIndex = 25
        Me.lbChn1Status4mA.Text = "Não Trimado"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(267, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 15)
        Me.Label37.TabIndex = 24
        Me.Label37.Text = "20 mA : "
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(98, 29)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 15)
        Me.Label38.TabIndex = 23
        Me.Label38.Text = "4 mA : "
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbChn2Status20mA)
        Me.GroupBox4.Controls.Add(Me.lbChn2Status4mA)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Location = New System.Drawing.Point(39, 460)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(449, 57)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Status Channel 2"
        Me.GroupBox4.Visible = False
        '
        'lbChn2Status20mA
        '
        Me.lbChn2Status20mA.AutoSize = True
        Me.lbChn2Status20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbChn2Status20mA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbChn2Status20mA.Location = New System.Drawing.Point(330, 28)
        Me.lbChn2Status20mA.Name = "lbChn2Status20mA"
        Me.lbChn2Status20mA.Size = New System.Drawing.Size(79, 15)
        Me.lbChn2Status20mA.TabIndex = 30
        Me.lbChn2Status20mA.Text = "Não Trimado"
        '
        'lbChn2Status4mA
        '
        Me.lbChn2Status4mA.AutoSize = True
        Me.lbChn2Status4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbChn2Status4mA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbChn2Status4mA.Location = New System.Drawing.Point(152, 28)
        Me.lbChn2Status4mA.Name = "lbChn2Status4mA"
        Me.lbChn2Status4mA.Size = New System.Drawing.Size(79, 15)
        Me.lbChn2Status4mA.TabIndex = 29
        Me.lbChn2Status4mA.Text = "Não Trimado"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(272, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 15)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "20 mA: "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(16, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(134, 15)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "(Channel2)    4 mA: "
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtCurrentActual)
        Me.GroupBox7.Controls.Add(Me.RdBtt20mA)
        Me.GroupBox7.Controls.Add(Me.RdBtt4mA)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Location = New System.Drawing.Point(43, 84)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(449, 81)
        Me.GroupBox7.TabIndex = 54
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Corrente"
        '
        'txtCurrentActual
        '
        Me.txtCurrentActual.Enabled = False
        Me.txtCurrentActual.Location = New System.Drawing.Point(92, 30)
        Me.txtCurrentActual.Name = "txtCurrentActual"
        Me.txtCurrentActual.Size = New System.Drawing.Size(116, 20)
        Me.txtCurrentActual.TabIndex = 57
        '
        'RdBtt20mA
        '
        Me.RdBtt20mA.AutoSize = True
        Me.RdBtt20mA.Location = New System.Drawing.Point(323, 33)
        Me.RdBtt20mA.Name = "RdBtt20mA"
        Me.RdBtt20mA.Size = New System.Drawing.Size(55, 17)
        Me.RdBtt20mA.TabIndex = 55
        Me.RdBtt20mA.Text = "20 mA"
        Me.RdBtt20mA.UseVisualStyleBackColor = True
        '
        'RdBtt4mA
        '
        Me.RdBtt4mA.AutoSize = True
        Me.RdBtt4mA.Checked = True
        Me.RdBtt4mA.Location = New System.Drawing.Point(224, 32)
        Me.RdBtt4mA.Name = "RdBtt4mA"
        Me.RdBtt4mA.Size = New System.Drawing.Size(49, 17)
        Me.RdBtt4mA.TabIndex = 54
        Me.RdBtt4mA.TabStop = True
        Me.RdBtt4mA.Text = "4 mA"
        Me.RdBtt4mA.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(30, 33)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "Corrente:"
        '
        'ApplyCurrent
        '
        Me.ApplyCurrent.Location = New System.Drawing.Point(397, 180)
        Me.ApplyCurrent.Name = "ApplyCurrent"
        Me.ApplyCurrent.Size = New System.Drawing.Size(95, 28)
        Me.ApplyCurrent.TabIndex = 48
        Me.ApplyCurrent.Text = "Aplicar"
        Me.ApplyCurrent.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(18, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(169, 24)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "Trim de Corrente"
        '
        'PictMain
        '
        Me.PictMain.Location = New System.Drawing.Point(316, 98)
        Me.PictMain.Name = "PictMain"
        Me.PictMain.Size = New System.Drawing.Size(537, 550)
        Me.PictMain.TabIndex = 93
        Me.PictMain.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.PictureBox3.Location = New System.Drawing.Point(-3, 84)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(856, 14)
        Me.PictureBox3.TabIndex = 90
        Me.PictureBox3.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Image = My.Resources.Resources.Logo
        Me.PictureBox5.Location = New System.Drawing.Point(12, 16)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(183, 55)
        Me.PictureBox5.TabIndex = 89
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.Location = New System.Drawing.Point(311, 99)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1, 550)
        Me.PictureBox2.TabIndex = 99
        Me.PictureBox2.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(851, 697)
        Me.Controls.Add(Me.PnlConfiguracao)
        Me.Controls.Add(Me.PnlTot)
        Me.Controls.Add(Me.PnlTrimCurrent)
        Me.Controls.Add(Me.pnlPicture)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictMain)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OBRAREN10 Tool"
        Me.Panel2.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.PnlConfiguracao.ResumeLayout(False)
        Me.PnlConfiguracao.PerformLayout()
        Me.GroupBoxCh2.ResumeLayout(False)
        Me.GroupBoxCh2.PerformLayout()
        Me.GroupBoxChannel1.ResumeLayout(False)
        Me.GroupBoxChannel1.PerformLayout()
        Me.PnlTot.ResumeLayout(False)
        Me.PnlTot.PerformLayout()
        Me.GroupBox_Ch2.ResumeLayout(False)
        Me.GroupBox_Ch2.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.pnlPicture.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTrimCurrent.ResumeLayout(False)
        Me.PnlTrimCurrent.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
