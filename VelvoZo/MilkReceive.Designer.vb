Partial Class MilkReceive
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cnew = New System.Windows.Forms.Button
        Me.refre = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cupdat = New System.Windows.Forms.Button
        Me.cdele = New System.Windows.Forms.Button
        Me.cset = New System.Windows.Forms.Button
        Me.csave = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ch2 = New System.Windows.Forms.CheckBox
        Me.ch1 = New System.Windows.Forms.CheckBox
        Me.shi2 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.d2 = New System.Windows.Forms.DateTimePicker
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.qtLT5 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.snfQ5 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.fatQ5 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.snfP5 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.fatP5 = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.qt5 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.snfQ4 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.fatQ4 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.snfP4 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.fatP4 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.qtLT4 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.qt4 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.purshi = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.purDat = New System.Windows.Forms.DateTimePicker
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.qtLT3 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.snfQ3 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.fatQ3 = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.bmc = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.far = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.snfP3 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.fatP3 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.qt3 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.qtLT2 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.snfQ2 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.fatQ2 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.snfP2 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.fatP2 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.qt2 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.shi = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.restLtr = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Mamt = New System.Windows.Forms.TextBox
        Me.qtLT = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.upMemo = New System.Windows.Forms.Button
        Me.downMemo = New System.Windows.Forms.Button
        Me.cNo = New System.Windows.Forms.ComboBox
        Me.snfQ = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.fatQ = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.snfP = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.fatP = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.qt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.rat = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cnam = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.crem = New System.Windows.Forms.TextBox
        Me.co = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.dgSum = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.cNam1 = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.totPeri = New System.Windows.Forms.Button
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.stack = New System.Windows.Forms.ComboBox
        Me.ItemPan = New System.Windows.Forms.Panel
        Me.Label52 = New System.Windows.Forms.Label
        Me.rat1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.delete_item = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.bsave_1 = New System.Windows.Forms.Button
        Me.Mamt1 = New System.Windows.Forms.TextBox
        Me.qtLT1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.snfQ1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.fatQ1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.snfP1 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.fatP1 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.qt1 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.kgs = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.kgf = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.kgL = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.kgq = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.ItemPan.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cnew)
        Me.Panel1.Controls.Add(Me.refre)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1370, 36)
        Me.Panel1.TabIndex = 316
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Yellow
        Me.cnew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(120, 3)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(96, 26)
        Me.cnew.TabIndex = 334
        Me.cnew.Text = "New Receive"
        Me.cnew.UseVisualStyleBackColor = False
        '
        'refre
        '
        Me.refre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.refre.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refre.Location = New System.Drawing.Point(582, 1)
        Me.refre.Margin = New System.Windows.Forms.Padding(4)
        Me.refre.Name = "refre"
        Me.refre.Size = New System.Drawing.Size(90, 29)
        Me.refre.TabIndex = 333
        Me.refre.Text = "Refresh"
        Me.refre.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(227, 4)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Milk Receive"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(687, 1)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(90, 29)
        Me.Button9.TabIndex = 324
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel3.Controls.Add(Me.cupdat)
        Me.Panel3.Controls.Add(Me.cdele)
        Me.Panel3.Controls.Add(Me.cset)
        Me.Panel3.Controls.Add(Me.csave)
        Me.Panel3.Location = New System.Drawing.Point(294, 243)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(288, 54)
        Me.Panel3.TabIndex = 337
        '
        'cupdat
        '
        Me.cupdat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cupdat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cupdat.Location = New System.Drawing.Point(119, 9)
        Me.cupdat.Margin = New System.Windows.Forms.Padding(4)
        Me.cupdat.Name = "cupdat"
        Me.cupdat.Size = New System.Drawing.Size(72, 38)
        Me.cupdat.TabIndex = 332
        Me.cupdat.Text = "Update"
        Me.cupdat.UseVisualStyleBackColor = False
        '
        'cdele
        '
        Me.cdele.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cdele.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdele.Location = New System.Drawing.Point(201, 9)
        Me.cdele.Margin = New System.Windows.Forms.Padding(4)
        Me.cdele.Name = "cdele"
        Me.cdele.Size = New System.Drawing.Size(73, 37)
        Me.cdele.TabIndex = 330
        Me.cdele.Text = "Delete"
        Me.cdele.UseVisualStyleBackColor = False
        '
        'cset
        '
        Me.cset.BackColor = System.Drawing.Color.White
        Me.cset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cset.Location = New System.Drawing.Point(4, 425)
        Me.cset.Margin = New System.Windows.Forms.Padding(4)
        Me.cset.Name = "cset"
        Me.cset.Size = New System.Drawing.Size(90, 66)
        Me.cset.TabIndex = 331
        Me.cset.Text = "Set Opening Balance New Commodity"
        Me.cset.UseVisualStyleBackColor = False
        Me.cset.Visible = False
        '
        'csave
        '
        Me.csave.BackColor = System.Drawing.Color.Lime
        Me.csave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csave.Location = New System.Drawing.Point(13, 7)
        Me.csave.Margin = New System.Windows.Forms.Padding(4)
        Me.csave.Name = "csave"
        Me.csave.Size = New System.Drawing.Size(90, 42)
        Me.csave.TabIndex = 9060
        Me.csave.Text = "Save New"
        Me.csave.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ch2)
        Me.Panel2.Controls.Add(Me.ch1)
        Me.Panel2.Controls.Add(Me.shi2)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.d2)
        Me.Panel2.Controls.Add(Me.Label71)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Label60)
        Me.Panel2.Controls.Add(Me.qtLT5)
        Me.Panel2.Controls.Add(Me.Label61)
        Me.Panel2.Controls.Add(Me.snfQ5)
        Me.Panel2.Controls.Add(Me.Label62)
        Me.Panel2.Controls.Add(Me.fatQ5)
        Me.Panel2.Controls.Add(Me.Label63)
        Me.Panel2.Controls.Add(Me.snfP5)
        Me.Panel2.Controls.Add(Me.Label64)
        Me.Panel2.Controls.Add(Me.fatP5)
        Me.Panel2.Controls.Add(Me.Label65)
        Me.Panel2.Controls.Add(Me.qt5)
        Me.Panel2.Controls.Add(Me.Label66)
        Me.Panel2.Controls.Add(Me.snfQ4)
        Me.Panel2.Controls.Add(Me.Label56)
        Me.Panel2.Controls.Add(Me.fatQ4)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Controls.Add(Me.snfP4)
        Me.Panel2.Controls.Add(Me.Label58)
        Me.Panel2.Controls.Add(Me.fatP4)
        Me.Panel2.Controls.Add(Me.Label59)
        Me.Panel2.Controls.Add(Me.qtLT4)
        Me.Panel2.Controls.Add(Me.Label54)
        Me.Panel2.Controls.Add(Me.qt4)
        Me.Panel2.Controls.Add(Me.Label55)
        Me.Panel2.Controls.Add(Me.Label51)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.purshi)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.purDat)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.qtLT3)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.snfQ3)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.fatQ3)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.snfP3)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.fatP3)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.qt3)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.qtLT2)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.snfQ2)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.fatQ2)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.snfP2)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.fatP2)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.qt2)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.shi)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.restLtr)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Mamt)
        Me.Panel2.Controls.Add(Me.qtLT)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.upMemo)
        Me.Panel2.Controls.Add(Me.downMemo)
        Me.Panel2.Controls.Add(Me.cNo)
        Me.Panel2.Controls.Add(Me.snfQ)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.fatQ)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.snfP)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.fatP)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.qt)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.cdat)
        Me.Panel2.Controls.Add(Me.rat)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cnam)
        Me.Panel2.Location = New System.Drawing.Point(12, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1358, 304)
        Me.Panel2.TabIndex = 336
        '
        'ch2
        '
        Me.ch2.AutoSize = True
        Me.ch2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch2.ForeColor = System.Drawing.Color.Red
        Me.ch2.Location = New System.Drawing.Point(364, 90)
        Me.ch2.Name = "ch2"
        Me.ch2.Size = New System.Drawing.Size(97, 19)
        Me.ch2.TabIndex = 20184
        Me.ch2.Text = "Use Date 2"
        Me.ch2.UseVisualStyleBackColor = True
        '
        'ch1
        '
        Me.ch1.AutoSize = True
        Me.ch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch1.ForeColor = System.Drawing.Color.Red
        Me.ch1.Location = New System.Drawing.Point(364, 6)
        Me.ch1.Name = "ch1"
        Me.ch1.Size = New System.Drawing.Size(93, 19)
        Me.ch1.TabIndex = 20183
        Me.ch1.Text = "Use Date1"
        Me.ch1.UseVisualStyleBackColor = True
        '
        'shi2
        '
        Me.shi2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shi2.FormattingEnabled = True
        Me.shi2.Location = New System.Drawing.Point(366, 143)
        Me.shi2.Name = "shi2"
        Me.shi2.Size = New System.Drawing.Size(88, 23)
        Me.shi2.TabIndex = 20182
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(283, 147)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 15)
        Me.Label28.TabIndex = 20181
        Me.Label28.Text = "Other Shift :"
        '
        'd2
        '
        Me.d2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.d2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.d2.Location = New System.Drawing.Point(366, 115)
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(88, 22)
        Me.d2.TabIndex = 20179
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(285, 119)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(72, 15)
        Me.Label71.TabIndex = 20180
        Me.Label71.Text = "Other Date:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(865, 252)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(354, 19)
        Me.Label2.TabIndex = 20178
        Me.Label2.Text = "Details of Received of the Purchase of Day && Shift:"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Cyan
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(594, 245)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(106, 45)
        Me.Button6.TabIndex = 20165
        Me.Button6.Text = "BMC Receive Status"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Red
        Me.Label60.Location = New System.Drawing.Point(790, 202)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(92, 30)
        Me.Label60.TabIndex = 20177
        Me.Label60.Text = "Already" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Total Received :"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'qtLT5
        '
        Me.qtLT5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtLT5.Location = New System.Drawing.Point(884, 210)
        Me.qtLT5.Name = "qtLT5"
        Me.qtLT5.Size = New System.Drawing.Size(71, 22)
        Me.qtLT5.TabIndex = 20165
        Me.qtLT5.Text = "0"
        Me.qtLT5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(888, 187)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(68, 15)
        Me.Label61.TabIndex = 20176
        Me.Label61.Text = "Qty in LTR"
        '
        'snfQ5
        '
        Me.snfQ5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfQ5.Location = New System.Drawing.Point(1280, 210)
        Me.snfQ5.Name = "snfQ5"
        Me.snfQ5.Size = New System.Drawing.Size(64, 22)
        Me.snfQ5.TabIndex = 20170
        Me.snfQ5.Text = "0"
        Me.snfQ5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(1285, 186)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(45, 15)
        Me.Label62.TabIndex = 20175
        Me.Label62.Text = "Kg Snf"
        '
        'fatQ5
        '
        Me.fatQ5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatQ5.Location = New System.Drawing.Point(1200, 211)
        Me.fatQ5.Name = "fatQ5"
        Me.fatQ5.Size = New System.Drawing.Size(61, 22)
        Me.fatQ5.TabIndex = 20169
        Me.fatQ5.Text = "0"
        Me.fatQ5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(1205, 187)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(43, 15)
        Me.Label63.TabIndex = 20174
        Me.Label63.Text = "Kg Fat"
        '
        'snfP5
        '
        Me.snfP5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfP5.Location = New System.Drawing.Point(1121, 211)
        Me.snfP5.Name = "snfP5"
        Me.snfP5.Size = New System.Drawing.Size(58, 22)
        Me.snfP5.TabIndex = 20168
        Me.snfP5.Text = "0"
        Me.snfP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(1125, 187)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(44, 15)
        Me.Label64.TabIndex = 20173
        Me.Label64.Text = "% Snf"
        '
        'fatP5
        '
        Me.fatP5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatP5.HideSelection = False
        Me.fatP5.Location = New System.Drawing.Point(1049, 211)
        Me.fatP5.Name = "fatP5"
        Me.fatP5.Size = New System.Drawing.Size(57, 22)
        Me.fatP5.TabIndex = 20167
        Me.fatP5.Text = "0"
        Me.fatP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(1055, 187)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(42, 15)
        Me.Label65.TabIndex = 20172
        Me.Label65.Text = "% Fat"
        '
        'qt5
        '
        Me.qt5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt5.Location = New System.Drawing.Point(968, 211)
        Me.qt5.Name = "qt5"
        Me.qt5.Size = New System.Drawing.Size(69, 22)
        Me.qt5.TabIndex = 20166
        Me.qt5.Text = "0"
        Me.qt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(972, 187)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(60, 15)
        Me.Label66.TabIndex = 20171
        Me.Label66.Text = "Qty in Kg"
        '
        'snfQ4
        '
        Me.snfQ4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfQ4.Location = New System.Drawing.Point(1280, 146)
        Me.snfQ4.Name = "snfQ4"
        Me.snfQ4.Size = New System.Drawing.Size(64, 22)
        Me.snfQ4.TabIndex = 20160
        Me.snfQ4.Text = "0"
        Me.snfQ4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(1285, 122)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(45, 15)
        Me.Label56.TabIndex = 20164
        Me.Label56.Text = "Kg Snf"
        '
        'fatQ4
        '
        Me.fatQ4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatQ4.Location = New System.Drawing.Point(1200, 145)
        Me.fatQ4.Name = "fatQ4"
        Me.fatQ4.Size = New System.Drawing.Size(61, 22)
        Me.fatQ4.TabIndex = 20159
        Me.fatQ4.Text = "0"
        Me.fatQ4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(1205, 121)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(43, 15)
        Me.Label57.TabIndex = 20163
        Me.Label57.Text = "Kg Fat"
        '
        'snfP4
        '
        Me.snfP4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfP4.Location = New System.Drawing.Point(1121, 145)
        Me.snfP4.Name = "snfP4"
        Me.snfP4.Size = New System.Drawing.Size(58, 22)
        Me.snfP4.TabIndex = 20158
        Me.snfP4.Text = "0"
        Me.snfP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(1125, 121)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(44, 15)
        Me.Label58.TabIndex = 20162
        Me.Label58.Text = "% Snf"
        '
        'fatP4
        '
        Me.fatP4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatP4.HideSelection = False
        Me.fatP4.Location = New System.Drawing.Point(1049, 145)
        Me.fatP4.Name = "fatP4"
        Me.fatP4.Size = New System.Drawing.Size(57, 22)
        Me.fatP4.TabIndex = 20157
        Me.fatP4.Text = "0"
        Me.fatP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(1055, 121)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(42, 15)
        Me.Label59.TabIndex = 20161
        Me.Label59.Text = "% Fat"
        '
        'qtLT4
        '
        Me.qtLT4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtLT4.Location = New System.Drawing.Point(884, 144)
        Me.qtLT4.Name = "qtLT4"
        Me.qtLT4.Size = New System.Drawing.Size(71, 22)
        Me.qtLT4.TabIndex = 20153
        Me.qtLT4.Text = "0"
        Me.qtLT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(888, 121)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(68, 15)
        Me.Label54.TabIndex = 20156
        Me.Label54.Text = "Qty in LTR"
        '
        'qt4
        '
        Me.qt4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt4.Location = New System.Drawing.Point(968, 145)
        Me.qt4.Name = "qt4"
        Me.qt4.Size = New System.Drawing.Size(69, 22)
        Me.qt4.TabIndex = 20154
        Me.qt4.Text = "0"
        Me.qt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(972, 121)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(60, 15)
        Me.Label55.TabIndex = 20155
        Me.Label55.Text = "Qty in Kg"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(787, 81)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 30)
        Me.Label51.TabIndex = 20152
        Me.Label51.Text = "Already Tested" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of  Purchase :"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Red
        Me.Label50.Location = New System.Drawing.Point(6, 205)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(124, 19)
        Me.Label50.TabIndex = 20151
        Me.Label50.Text = "Receive Qty ==>"
        '
        'purshi
        '
        Me.purshi.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.purshi.FormattingEnabled = True
        Me.purshi.Location = New System.Drawing.Point(366, 59)
        Me.purshi.Name = "purshi"
        Me.purshi.Size = New System.Drawing.Size(88, 23)
        Me.purshi.TabIndex = 20150
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(272, 63)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(93, 15)
        Me.Label48.TabIndex = 20149
        Me.Label48.Text = "Purchase Shift:"
        '
        'purDat
        '
        Me.purDat.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.purDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.purDat.Location = New System.Drawing.Point(366, 31)
        Me.purDat.Name = "purDat"
        Me.purDat.Size = New System.Drawing.Size(88, 22)
        Me.purDat.TabIndex = 20148
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(274, 35)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(91, 15)
        Me.Label49.TabIndex = 20147
        Me.Label49.Text = "Purchase Date:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Red
        Me.Label47.Location = New System.Drawing.Point(785, 148)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(94, 15)
        Me.Label47.TabIndex = 20146
        Me.Label47.Text = "Due to Receive :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Red
        Me.Label46.Location = New System.Drawing.Point(780, 30)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(99, 30)
        Me.Label46.TabIndex = 20145
        Me.Label46.Text = "Purchased of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Day-Shift-BMC :"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'qtLT3
        '
        Me.qtLT3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtLT3.Location = New System.Drawing.Point(881, 88)
        Me.qtLT3.Name = "qtLT3"
        Me.qtLT3.Size = New System.Drawing.Size(71, 22)
        Me.qtLT3.TabIndex = 20133
        Me.qtLT3.Text = "0"
        Me.qtLT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(885, 65)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(68, 15)
        Me.Label39.TabIndex = 20144
        Me.Label39.Text = "Qty in LTR"
        '
        'snfQ3
        '
        Me.snfQ3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfQ3.Location = New System.Drawing.Point(1277, 88)
        Me.snfQ3.Name = "snfQ3"
        Me.snfQ3.Size = New System.Drawing.Size(64, 22)
        Me.snfQ3.TabIndex = 20138
        Me.snfQ3.Text = "0"
        Me.snfQ3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(1282, 64)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(45, 15)
        Me.Label41.TabIndex = 20143
        Me.Label41.Text = "Kg Snf"
        '
        'fatQ3
        '
        Me.fatQ3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatQ3.Location = New System.Drawing.Point(1197, 89)
        Me.fatQ3.Name = "fatQ3"
        Me.fatQ3.Size = New System.Drawing.Size(61, 22)
        Me.fatQ3.TabIndex = 20137
        Me.fatQ3.Text = "0"
        Me.fatQ3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Thistle
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.bmc)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.far)
        Me.Panel4.Location = New System.Drawing.Point(518, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(248, 109)
        Me.Panel4.TabIndex = 338
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(120, 73)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(123, 26)
        Me.Button4.TabIndex = 9073
        Me.Button4.Text = "Receive Status"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'bmc
        '
        Me.bmc.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bmc.FormatString = "N0"
        Me.bmc.FormattingEnabled = True
        Me.bmc.Location = New System.Drawing.Point(53, 10)
        Me.bmc.Name = "bmc"
        Me.bmc.Size = New System.Drawing.Size(190, 23)
        Me.bmc.TabIndex = 9052
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(10, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(42, 15)
        Me.Label30.TabIndex = 9060
        Me.Label30.Text = "BMC :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 15)
        Me.Label5.TabIndex = 9072
        Me.Label5.Text = "Farmer :"
        '
        'far
        '
        Me.far.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.far.FormatString = "N0"
        Me.far.FormattingEnabled = True
        Me.far.Location = New System.Drawing.Point(67, 43)
        Me.far.Name = "far"
        Me.far.Size = New System.Drawing.Size(177, 21)
        Me.far.TabIndex = 9071
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(1202, 65)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(43, 15)
        Me.Label42.TabIndex = 20142
        Me.Label42.Text = "Kg Fat"
        '
        'snfP3
        '
        Me.snfP3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfP3.Location = New System.Drawing.Point(1118, 89)
        Me.snfP3.Name = "snfP3"
        Me.snfP3.Size = New System.Drawing.Size(58, 22)
        Me.snfP3.TabIndex = 20136
        Me.snfP3.Text = "0"
        Me.snfP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(1122, 65)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 15)
        Me.Label43.TabIndex = 20141
        Me.Label43.Text = "% Snf"
        '
        'fatP3
        '
        Me.fatP3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatP3.HideSelection = False
        Me.fatP3.Location = New System.Drawing.Point(1046, 89)
        Me.fatP3.Name = "fatP3"
        Me.fatP3.Size = New System.Drawing.Size(57, 22)
        Me.fatP3.TabIndex = 20135
        Me.fatP3.Text = "0"
        Me.fatP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(1052, 65)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 15)
        Me.Label44.TabIndex = 20140
        Me.Label44.Text = "% Fat"
        '
        'qt3
        '
        Me.qt3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt3.Location = New System.Drawing.Point(965, 89)
        Me.qt3.Name = "qt3"
        Me.qt3.Size = New System.Drawing.Size(69, 22)
        Me.qt3.TabIndex = 20134
        Me.qt3.Text = "0"
        Me.qt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(969, 65)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 15)
        Me.Label45.TabIndex = 20139
        Me.Label45.Text = "Qty in Kg"
        '
        'qtLT2
        '
        Me.qtLT2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtLT2.Location = New System.Drawing.Point(879, 37)
        Me.qtLT2.Name = "qtLT2"
        Me.qtLT2.Size = New System.Drawing.Size(71, 22)
        Me.qtLT2.TabIndex = 20121
        Me.qtLT2.Text = "0"
        Me.qtLT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(883, 14)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 15)
        Me.Label33.TabIndex = 20132
        Me.Label33.Text = "Qty in LTR"
        '
        'snfQ2
        '
        Me.snfQ2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfQ2.Location = New System.Drawing.Point(1275, 37)
        Me.snfQ2.Name = "snfQ2"
        Me.snfQ2.Size = New System.Drawing.Size(64, 22)
        Me.snfQ2.TabIndex = 20126
        Me.snfQ2.Text = "0"
        Me.snfQ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(1280, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 15)
        Me.Label34.TabIndex = 20131
        Me.Label34.Text = "Kg Snf"
        '
        'fatQ2
        '
        Me.fatQ2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatQ2.Location = New System.Drawing.Point(1195, 38)
        Me.fatQ2.Name = "fatQ2"
        Me.fatQ2.Size = New System.Drawing.Size(61, 22)
        Me.fatQ2.TabIndex = 20125
        Me.fatQ2.Text = "0"
        Me.fatQ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(1200, 14)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(43, 15)
        Me.Label35.TabIndex = 20130
        Me.Label35.Text = "Kg Fat"
        '
        'snfP2
        '
        Me.snfP2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfP2.Location = New System.Drawing.Point(1116, 38)
        Me.snfP2.Name = "snfP2"
        Me.snfP2.Size = New System.Drawing.Size(58, 22)
        Me.snfP2.TabIndex = 20124
        Me.snfP2.Text = "0"
        Me.snfP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(1120, 14)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 15)
        Me.Label36.TabIndex = 20129
        Me.Label36.Text = "% Snf"
        '
        'fatP2
        '
        Me.fatP2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatP2.HideSelection = False
        Me.fatP2.Location = New System.Drawing.Point(1044, 38)
        Me.fatP2.Name = "fatP2"
        Me.fatP2.Size = New System.Drawing.Size(57, 22)
        Me.fatP2.TabIndex = 20123
        Me.fatP2.Text = "0"
        Me.fatP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(1050, 14)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 15)
        Me.Label37.TabIndex = 20128
        Me.Label37.Text = "% Fat"
        '
        'qt2
        '
        Me.qt2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt2.Location = New System.Drawing.Point(963, 38)
        Me.qt2.Name = "qt2"
        Me.qt2.Size = New System.Drawing.Size(69, 22)
        Me.qt2.TabIndex = 20122
        Me.qt2.Text = "0"
        Me.qt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(967, 14)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 15)
        Me.Label38.TabIndex = 20127
        Me.Label38.Text = "Qty in Kg"
        '
        'shi
        '
        Me.shi.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shi.FormattingEnabled = True
        Me.shi.Location = New System.Drawing.Point(97, 74)
        Me.shi.Name = "shi"
        Me.shi.Size = New System.Drawing.Size(117, 23)
        Me.shi.TabIndex = 9074
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 15)
        Me.Label11.TabIndex = 9073
        Me.Label11.Text = "Receive Shift:"
        '
        'restLtr
        '
        Me.restLtr.Enabled = False
        Me.restLtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.restLtr.ForeColor = System.Drawing.Color.Red
        Me.restLtr.Location = New System.Drawing.Point(133, 252)
        Me.restLtr.Name = "restLtr"
        Me.restLtr.Size = New System.Drawing.Size(71, 20)
        Me.restLtr.TabIndex = 20120
        Me.restLtr.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(598, 181)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 15)
        Me.Label12.TabIndex = 20110
        Me.Label12.Text = "Amount"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(41, 240)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 32)
        Me.Label26.TabIndex = 20119
        Me.Label26.Text = "Rest  to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Transfer Ltr.:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Mamt
        '
        Me.Mamt.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mamt.Location = New System.Drawing.Point(593, 205)
        Me.Mamt.Name = "Mamt"
        Me.Mamt.Size = New System.Drawing.Size(81, 22)
        Me.Mamt.TabIndex = 9059
        Me.Mamt.Text = "0"
        Me.Mamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtLT
        '
        Me.qtLT.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtLT.Location = New System.Drawing.Point(220, 205)
        Me.qtLT.Name = "qtLT"
        Me.qtLT.Size = New System.Drawing.Size(64, 22)
        Me.qtLT.TabIndex = 9050
        Me.qtLT.Text = "0"
        Me.qtLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(217, 182)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 15)
        Me.Label29.TabIndex = 20100
        Me.Label29.Text = "Qty in LTR"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 15)
        Me.Label1.TabIndex = 9068
        Me.Label1.Text = "Receive No.:"
        '
        'upMemo
        '
        Me.upMemo.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.upMemo.Location = New System.Drawing.Point(191, 13)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 9067
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.downMemo.Location = New System.Drawing.Point(164, 13)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 9066
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(97, 12)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(59, 23)
        Me.cNo.TabIndex = 9065
        '
        'snfQ
        '
        Me.snfQ.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfQ.Location = New System.Drawing.Point(518, 206)
        Me.snfQ.Name = "snfQ"
        Me.snfQ.Size = New System.Drawing.Size(64, 22)
        Me.snfQ.TabIndex = 9057
        Me.snfQ.Text = "0"
        Me.snfQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(523, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 9063
        Me.Label8.Text = "Kg Snf"
        '
        'fatQ
        '
        Me.fatQ.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatQ.Location = New System.Drawing.Point(445, 206)
        Me.fatQ.Name = "fatQ"
        Me.fatQ.Size = New System.Drawing.Size(61, 22)
        Me.fatQ.TabIndex = 9056
        Me.fatQ.Text = "0"
        Me.fatQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(450, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 15)
        Me.Label9.TabIndex = 9062
        Me.Label9.Text = "Kg Fat"
        '
        'snfP
        '
        Me.snfP.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfP.Location = New System.Drawing.Point(366, 206)
        Me.snfP.Name = "snfP"
        Me.snfP.Size = New System.Drawing.Size(58, 22)
        Me.snfP.TabIndex = 9055
        Me.snfP.Text = "0"
        Me.snfP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(370, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 9061
        Me.Label7.Text = "% Snf"
        '
        'fatP
        '
        Me.fatP.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatP.HideSelection = False
        Me.fatP.Location = New System.Drawing.Point(294, 206)
        Me.fatP.Name = "fatP"
        Me.fatP.Size = New System.Drawing.Size(57, 22)
        Me.fatP.TabIndex = 9054
        Me.fatP.Text = "0"
        Me.fatP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(300, 182)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 15)
        Me.Label19.TabIndex = 9059
        Me.Label19.Text = "% Fat"
        '
        'qt
        '
        Me.qt.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt.Location = New System.Drawing.Point(133, 206)
        Me.qt.Name = "qt"
        Me.qt.Size = New System.Drawing.Size(69, 22)
        Me.qt.TabIndex = 9053
        Me.qt.Text = "0"
        Me.qt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(137, 182)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 15)
        Me.Label10.TabIndex = 9058
        Me.Label10.Text = "Qty in Kg"
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(97, 46)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(117, 22)
        Me.cdat.TabIndex = 9033
        '
        'rat
        '
        Me.rat.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat.Location = New System.Drawing.Point(685, 205)
        Me.rat.Name = "rat"
        Me.rat.Size = New System.Drawing.Size(59, 22)
        Me.rat.TabIndex = 9058
        Me.rat.Text = "0"
        Me.rat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(684, 180)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 15)
        Me.Label32.TabIndex = 1389
        Me.Label32.Text = "Rate / KG:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 15)
        Me.Label21.TabIndex = 261
        Me.Label21.Text = "Receive Date:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 263
        Me.Label4.Text = "Milk Name:"
        '
        'cnam
        '
        Me.cnam.Enabled = False
        Me.cnam.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam.FormatString = "N0"
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(96, 106)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(118, 23)
        Me.cnam.TabIndex = 2000
        Me.cnam.Text = "RAW_MILK"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(704, 506)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 10138
        Me.Label6.Text = "Remark:"
        Me.Label6.Visible = False
        '
        'crem
        '
        Me.crem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crem.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crem.Location = New System.Drawing.Point(707, 528)
        Me.crem.Multiline = True
        Me.crem.Name = "crem"
        Me.crem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.crem.Size = New System.Drawing.Size(162, 40)
        Me.crem.TabIndex = 9059
        Me.crem.Visible = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(95, 452)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(39, 13)
        Me.co.TabIndex = 335
        Me.co.Text = "count"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(14, 452)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 334
        Me.Label40.Text = "No. of Items:"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(12, 474)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1141, 201)
        Me.dg1.TabIndex = 333
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgSum.Location = New System.Drawing.Point(514, 446)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(119, 24)
        Me.dgSum.TabIndex = 3017
        Me.dgSum.Text = "Sum of Selection"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.exp_excel.Location = New System.Drawing.Point(401, 446)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(106, 24)
        Me.exp_excel.TabIndex = 3016
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gray
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Button7)
        Me.Panel5.Controls.Add(Me.Button12)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.cNam1)
        Me.Panel5.Controls.Add(Me.Label53)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.totPeri)
        Me.Panel5.Controls.Add(Me.dp2)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.dp1)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Location = New System.Drawing.Point(1160, 477)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(198, 222)
        Me.Panel5.TabIndex = 3018
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(73, 172)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 29)
        Me.Button3.TabIndex = 2355
        Me.Button3.Text = "Farmer based"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Yellow
        Me.Button7.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(12, 291)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(171, 39)
        Me.Button7.TabIndex = 2354
        Me.Button7.Text = "Selected Paddy Purchase"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button12.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(12, 369)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(171, 24)
        Me.Button12.TabIndex = 2353
        Me.Button12.Text = "Periodic Dues"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(12, 330)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(171, 39)
        Me.Button5.TabIndex = 2352
        Me.Button5.Text = "Selected Seller && Paddy Purchase"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'cNam1
        '
        Me.cNam1.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNam1.FormatString = "N0"
        Me.cNam1.FormattingEnabled = True
        Me.cNam1.Location = New System.Drawing.Point(12, 270)
        Me.cNam1.Name = "cNam1"
        Me.cNam1.Size = New System.Drawing.Size(171, 20)
        Me.cNam1.TabIndex = 2350
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(14, 251)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(97, 16)
        Me.Label53.TabIndex = 2351
        Me.Label53.Text = "Paddy Name :"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(72, 132)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 29)
        Me.Button1.TabIndex = 434
        Me.Button1.Text = "BMC based"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'totPeri
        '
        Me.totPeri.BackColor = System.Drawing.Color.Yellow
        Me.totPeri.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totPeri.Location = New System.Drawing.Point(72, 96)
        Me.totPeri.Name = "totPeri"
        Me.totPeri.Size = New System.Drawing.Size(113, 25)
        Me.totPeri.TabIndex = 433
        Me.totPeri.Text = "Perodic"
        Me.totPeri.UseVisualStyleBackColor = False
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(90, 66)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(16, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 13)
        Me.Label17.TabIndex = 77
        Me.Label17.Text = "Start Date:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(21, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 13)
        Me.Label18.TabIndex = 77
        Me.Label18.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(90, 40)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(90, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 25)
        Me.Button2.TabIndex = 2354
        Me.Button2.Text = "All Records"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(148, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(146, 15)
        Me.Label13.TabIndex = 9062
        Me.Label13.Text = "Raw Milk Stack/Location"
        '
        'stack
        '
        Me.stack.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stack.FormatString = "N0"
        Me.stack.FormattingEnabled = True
        Me.stack.Location = New System.Drawing.Point(175, 32)
        Me.stack.Name = "stack"
        Me.stack.Size = New System.Drawing.Size(88, 23)
        Me.stack.TabIndex = 9071
        '
        'ItemPan
        '
        Me.ItemPan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ItemPan.Controls.Add(Me.Label52)
        Me.ItemPan.Controls.Add(Me.rat1)
        Me.ItemPan.Controls.Add(Me.Label27)
        Me.ItemPan.Controls.Add(Me.delete_item)
        Me.ItemPan.Controls.Add(Me.Label15)
        Me.ItemPan.Controls.Add(Me.bsave_1)
        Me.ItemPan.Controls.Add(Me.Mamt1)
        Me.ItemPan.Controls.Add(Me.qtLT1)
        Me.ItemPan.Controls.Add(Me.Label16)
        Me.ItemPan.Controls.Add(Me.snfQ1)
        Me.ItemPan.Controls.Add(Me.Label20)
        Me.ItemPan.Controls.Add(Me.fatQ1)
        Me.ItemPan.Controls.Add(Me.Label22)
        Me.ItemPan.Controls.Add(Me.snfP1)
        Me.ItemPan.Controls.Add(Me.Label23)
        Me.ItemPan.Controls.Add(Me.fatP1)
        Me.ItemPan.Controls.Add(Me.Label24)
        Me.ItemPan.Controls.Add(Me.qt1)
        Me.ItemPan.Controls.Add(Me.Label25)
        Me.ItemPan.Controls.Add(Me.Label14)
        Me.ItemPan.Controls.Add(Me.stack)
        Me.ItemPan.Controls.Add(Me.Label13)
        Me.ItemPan.Location = New System.Drawing.Point(12, 347)
        Me.ItemPan.Name = "ItemPan"
        Me.ItemPan.Size = New System.Drawing.Size(841, 92)
        Me.ItemPan.TabIndex = 9063
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Red
        Me.Label52.Location = New System.Drawing.Point(9, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(118, 19)
        Me.Label52.TabIndex = 20152
        Me.Label52.Text = "Transfer To ==>"
        '
        'rat1
        '
        Me.rat1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat1.Location = New System.Drawing.Point(177, 61)
        Me.rat1.Name = "rat1"
        Me.rat1.Size = New System.Drawing.Size(70, 22)
        Me.rat1.TabIndex = 20128
        Me.rat1.Text = "0"
        Me.rat1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(113, 65)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 15)
        Me.Label27.TabIndex = 20127
        Me.Label27.Text = "Rate / KG"
        '
        'delete_item
        '
        Me.delete_item.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delete_item.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delete_item.Location = New System.Drawing.Point(756, 52)
        Me.delete_item.Name = "delete_item"
        Me.delete_item.Size = New System.Drawing.Size(81, 31)
        Me.delete_item.TabIndex = 20126
        Me.delete_item.Text = " Delete Item"
        Me.delete_item.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(598, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 15)
        Me.Label15.TabIndex = 20124
        Me.Label15.Text = "Amount"
        Me.Label15.Visible = False
        '
        'bsave_1
        '
        Me.bsave_1.BackColor = System.Drawing.Color.Lime
        Me.bsave_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsave_1.Location = New System.Drawing.Point(756, 12)
        Me.bsave_1.Name = "bsave_1"
        Me.bsave_1.Size = New System.Drawing.Size(81, 34)
        Me.bsave_1.TabIndex = 9082
        Me.bsave_1.Text = "Save Item"
        Me.bsave_1.UseVisualStyleBackColor = False
        '
        'Mamt1
        '
        Me.Mamt1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mamt1.Location = New System.Drawing.Point(659, 61)
        Me.Mamt1.Name = "Mamt1"
        Me.Mamt1.Size = New System.Drawing.Size(81, 22)
        Me.Mamt1.TabIndex = 20123
        Me.Mamt1.Text = "0"
        Me.Mamt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Mamt1.Visible = False
        '
        'qtLT1
        '
        Me.qtLT1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtLT1.Location = New System.Drawing.Point(390, 33)
        Me.qtLT1.Name = "qtLT1"
        Me.qtLT1.Size = New System.Drawing.Size(71, 22)
        Me.qtLT1.TabIndex = 9072
        Me.qtLT1.Text = "0"
        Me.qtLT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(394, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 15)
        Me.Label16.TabIndex = 20122
        Me.Label16.Text = "Qty in LTR"
        '
        'snfQ1
        '
        Me.snfQ1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfQ1.Location = New System.Drawing.Point(676, 34)
        Me.snfQ1.Name = "snfQ1"
        Me.snfQ1.Size = New System.Drawing.Size(64, 22)
        Me.snfQ1.TabIndex = 9080
        Me.snfQ1.Text = "0"
        Me.snfQ1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(681, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 16)
        Me.Label20.TabIndex = 20120
        Me.Label20.Text = "Kg Snf"
        '
        'fatQ1
        '
        Me.fatQ1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatQ1.Location = New System.Drawing.Point(603, 34)
        Me.fatQ1.Name = "fatQ1"
        Me.fatQ1.Size = New System.Drawing.Size(61, 22)
        Me.fatQ1.TabIndex = 9079
        Me.fatQ1.Text = "0"
        Me.fatQ1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(608, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 16)
        Me.Label22.TabIndex = 20119
        Me.Label22.Text = "Kg Fat"
        '
        'snfP1
        '
        Me.snfP1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfP1.Location = New System.Drawing.Point(537, 34)
        Me.snfP1.Name = "snfP1"
        Me.snfP1.Size = New System.Drawing.Size(58, 22)
        Me.snfP1.TabIndex = 9077
        Me.snfP1.Text = "0"
        Me.snfP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(536, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 16)
        Me.Label23.TabIndex = 20118
        Me.Label23.Text = "% Snf"
        '
        'fatP1
        '
        Me.fatP1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatP1.HideSelection = False
        Me.fatP1.Location = New System.Drawing.Point(473, 34)
        Me.fatP1.Name = "fatP1"
        Me.fatP1.Size = New System.Drawing.Size(57, 22)
        Me.fatP1.TabIndex = 9075
        Me.fatP1.Text = "0"
        Me.fatP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(472, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 16)
        Me.Label24.TabIndex = 20117
        Me.Label24.Text = "% Fat"
        '
        'qt1
        '
        Me.qt1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt1.Location = New System.Drawing.Point(305, 34)
        Me.qt1.Name = "qt1"
        Me.qt1.Size = New System.Drawing.Size(69, 22)
        Me.qt1.TabIndex = 9073
        Me.qt1.Text = "0"
        Me.qt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(309, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 16)
        Me.Label25.TabIndex = 20116
        Me.Label25.Text = "Qty in Kg"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(99, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 15)
        Me.Label14.TabIndex = 10140
        Me.Label14.Text = "Transfer to:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(164, 683)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(58, 16)
        Me.Label31.TabIndex = 9064
        Me.Label31.Text = "TOTAL :"
        '
        'dg2
        '
        Me.dg2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(860, 347)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(498, 122)
        Me.dg2.TabIndex = 10139
        '
        'kgs
        '
        Me.kgs.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kgs.Location = New System.Drawing.Point(781, 679)
        Me.kgs.Name = "kgs"
        Me.kgs.Size = New System.Drawing.Size(84, 22)
        Me.kgs.TabIndex = 10157
        Me.kgs.Text = "0"
        Me.kgs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(725, 682)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(50, 16)
        Me.Label67.TabIndex = 10159
        Me.Label67.Text = "Kg Snf"
        '
        'kgf
        '
        Me.kgf.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kgf.Location = New System.Drawing.Point(639, 679)
        Me.kgf.Name = "kgf"
        Me.kgf.Size = New System.Drawing.Size(80, 22)
        Me.kgf.TabIndex = 10156
        Me.kgf.Text = "0"
        Me.kgf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(584, 682)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(49, 16)
        Me.Label68.TabIndex = 10158
        Me.Label68.Text = "Kg Fat"
        '
        'kgL
        '
        Me.kgL.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kgL.Location = New System.Drawing.Point(329, 682)
        Me.kgL.Name = "kgL"
        Me.kgL.Size = New System.Drawing.Size(90, 22)
        Me.kgL.TabIndex = 10152
        Me.kgL.Text = "0"
        Me.kgL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(256, 685)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(66, 16)
        Me.Label69.TabIndex = 10155
        Me.Label69.Text = "Qty in Ltr"
        '
        'kgq
        '
        Me.kgq.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kgq.Location = New System.Drawing.Point(495, 679)
        Me.kgq.Name = "kgq"
        Me.kgq.Size = New System.Drawing.Size(80, 22)
        Me.kgq.TabIndex = 10153
        Me.kgq.Text = "0"
        Me.kgq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(425, 683)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(66, 16)
        Me.Label70.TabIndex = 10154
        Me.Label70.Text = "Qty in Kg"
        '
        'MilkReceive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1370, 707)
        Me.Controls.Add(Me.kgs)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.kgf)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.kgL)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.kgq)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.crem)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.ItemPan)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MilkReceive"
        Me.Text = "Milk Receive"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ItemPan.ResumeLayout(False)
        Me.ItemPan.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
