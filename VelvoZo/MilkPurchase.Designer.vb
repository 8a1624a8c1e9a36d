Partial Class MilkPurchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.creaSunCr = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.cnew = New System.Windows.Forms.Button()
        Me.rBuy = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.rNo = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.totalM = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.co = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.totalSP = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.totalFP = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.totalL = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.totalS = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.totalF = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.totalAmt = New System.Windows.Forms.TextBox()
        Me.printPur = New System.Windows.Forms.Button()
        Me.dele = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tno = New System.Windows.Forms.ComboBox()
        Me.rrem = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.new_inv = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.cNam1 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.newPrint = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.cMon = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.totPeri = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.vno = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.saveMaster = New System.Windows.Forms.Button()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.mNam = New System.Windows.Forms.ComboBox()
        Me.cqt = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.tem = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.aci = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.clr = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.qtLT = New System.Windows.Forms.TextBox()
        Me.can = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Mamt = New System.Windows.Forms.TextBox()
        Me.Mrat = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.snfQ = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.fatQ = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.snfP = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.fatP = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.qt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TyNa = New System.Windows.Forms.ComboBox()
        Me.lessq = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.bagI = New System.Windows.Forms.TextBox()
        Me.dAmt = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.eCAN = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.rdat = New System.Windows.Forms.DateTimePicker()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.bmc = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.invDate = New System.Windows.Forms.DateTimePicker()
        Me.inv = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.shi = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.ch2 = New System.Windows.Forms.CheckBox()
        Me.shi2 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.d2 = New System.Windows.Forms.DateTimePicker()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.ch1 = New System.Windows.Forms.CheckBox()
        Me.purshi = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.purDat = New System.Windows.Forms.DateTimePicker()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'creaSunCr
        '
        Me.creaSunCr.BackColor = System.Drawing.Color.Lime
        Me.creaSunCr.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.creaSunCr.Location = New System.Drawing.Point(368, 79)
        Me.creaSunCr.Name = "creaSunCr"
        Me.creaSunCr.Size = New System.Drawing.Size(133, 29)
        Me.creaSunCr.TabIndex = 2360
        Me.creaSunCr.Text = "Create Farmer Ledger"
        Me.creaSunCr.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(8, 74)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 32)
        Me.Button2.TabIndex = 2354
        Me.Button2.Text = "All Bill"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(203, 52)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(24, 23)
        Me.upMemo.TabIndex = 2356
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(173, 52)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(24, 23)
        Me.downMemo.TabIndex = 2355
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Lime
        Me.cnew.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(142, 3)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(138, 28)
        Me.cnew.TabIndex = 2361
        Me.cnew.Text = "New Bill"
        Me.cnew.UseVisualStyleBackColor = False
        '
        'rBuy
        '
        Me.rBuy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rBuy.FormatString = "N0"
        Me.rBuy.FormattingEnabled = True
        Me.rBuy.Location = New System.Drawing.Point(96, 84)
        Me.rBuy.Name = "rBuy"
        Me.rBuy.Size = New System.Drawing.Size(265, 21)
        Me.rBuy.TabIndex = 9010
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(234, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 15)
        Me.Label21.TabIndex = 2347
        Me.Label21.Text = "Date:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(6, 85)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 20)
        Me.Label38.TabIndex = 2351
        Me.Label38.Text = "Farmer Name"
        '
        'rNo
        '
        Me.rNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rNo.FormatString = "N0"
        Me.rNo.FormattingEnabled = True
        Me.rNo.Location = New System.Drawing.Point(97, 51)
        Me.rNo.Name = "rNo"
        Me.rNo.Size = New System.Drawing.Size(70, 24)
        Me.rNo.TabIndex = 3000
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(36, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 16)
        Me.Label20.TabIndex = 2346
        Me.Label20.Text = "BILL NO"
        '
        'totalM
        '
        Me.totalM.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalM.Location = New System.Drawing.Point(140, 8)
        Me.totalM.Name = "totalM"
        Me.totalM.Size = New System.Drawing.Size(84, 21)
        Me.totalM.TabIndex = 2373
        Me.totalM.Text = "0"
        Me.totalM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(83, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 13)
        Me.Label12.TabIndex = 2370
        Me.Label12.Text = "Milk Kg:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 16)
        Me.Label13.TabIndex = 2369
        Me.Label13.Text = "TOTAL :"
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.exp_excel.Location = New System.Drawing.Point(1015, 289)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(124, 24)
        Me.exp_excel.TabIndex = 2367
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(121, 293)
        Me.co.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 2366
        Me.co.Text = "count"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(9, 294)
        Me.Label54.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(95, 13)
        Me.Label54.TabIndex = 2365
        Me.Label54.Text = "No. of  Record:"
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(13, 319)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1345, 326)
        Me.dg1.TabIndex = 2363
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.totalSP)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.totalFP)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.totalS)
        Me.Panel2.Controls.Add(Me.totalL)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.totalF)
        Me.Panel2.Controls.Add(Me.Label55)
        Me.Panel2.Controls.Add(Me.totalAmt)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.totalM)
        Me.Panel2.Location = New System.Drawing.Point(16, 651)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1342, 38)
        Me.Panel2.TabIndex = 2375
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(1133, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 5029
        Me.Label27.Text = "Snf %:"
        '
        'totalSP
        '
        Me.totalSP.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalSP.Location = New System.Drawing.Point(1185, 7)
        Me.totalSP.Name = "totalSP"
        Me.totalSP.Size = New System.Drawing.Size(84, 21)
        Me.totalSP.TabIndex = 5030
        Me.totalSP.Text = "0"
        Me.totalSP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(982, 11)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 13)
        Me.Label34.TabIndex = 5027
        Me.Label34.Text = "Fat %:"
        '
        'totalFP
        '
        Me.totalFP.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalFP.Location = New System.Drawing.Point(1029, 7)
        Me.totalFP.Name = "totalFP"
        Me.totalFP.Size = New System.Drawing.Size(84, 21)
        Me.totalFP.TabIndex = 5028
        Me.totalFP.Text = "0"
        Me.totalFP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(251, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 13)
        Me.Label28.TabIndex = 5025
        Me.Label28.Text = "Milk LTR:"
        '
        'totalL
        '
        Me.totalL.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalL.Location = New System.Drawing.Point(316, 8)
        Me.totalL.Name = "totalL"
        Me.totalL.Size = New System.Drawing.Size(84, 21)
        Me.totalL.TabIndex = 5026
        Me.totalL.Text = "0"
        Me.totalL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(570, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 13)
        Me.Label25.TabIndex = 5021
        Me.Label25.Text = "Snf Kg:"
        '
        'totalS
        '
        Me.totalS.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalS.Location = New System.Drawing.Point(622, 9)
        Me.totalS.Name = "totalS"
        Me.totalS.Size = New System.Drawing.Size(84, 21)
        Me.totalS.TabIndex = 5022
        Me.totalS.Text = "0"
        Me.totalS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(419, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 13)
        Me.Label23.TabIndex = 5019
        Me.Label23.Text = "Fat Kg:"
        '
        'totalF
        '
        Me.totalF.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalF.Location = New System.Drawing.Point(466, 9)
        Me.totalF.Name = "totalF"
        Me.totalF.Size = New System.Drawing.Size(84, 21)
        Me.totalF.TabIndex = 5020
        Me.totalF.Text = "0"
        Me.totalF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(730, 13)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(60, 13)
        Me.Label55.TabIndex = 5018
        Me.Label55.Text = "Amount ::"
        '
        'totalAmt
        '
        Me.totalAmt.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalAmt.Location = New System.Drawing.Point(794, 9)
        Me.totalAmt.Name = "totalAmt"
        Me.totalAmt.Size = New System.Drawing.Size(98, 21)
        Me.totalAmt.TabIndex = 5017
        Me.totalAmt.Text = "0"
        Me.totalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'printPur
        '
        Me.printPur.BackColor = System.Drawing.Color.Cyan
        Me.printPur.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printPur.Location = New System.Drawing.Point(591, 194)
        Me.printPur.Name = "printPur"
        Me.printPur.Size = New System.Drawing.Size(92, 21)
        Me.printPur.TabIndex = 3000
        Me.printPur.Text = "Print"
        Me.printPur.UseVisualStyleBackColor = False
        Me.printPur.Visible = False
        '
        'dele
        '
        Me.dele.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dele.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dele.Location = New System.Drawing.Point(1212, 10)
        Me.dele.Name = "dele"
        Me.dele.Size = New System.Drawing.Size(56, 49)
        Me.dele.TabIndex = 5002
        Me.dele.Text = "Delete Bill"
        Me.dele.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(29, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 15)
        Me.Label10.TabIndex = 2377
        Me.Label10.Text = "Vehicle No."
        '
        'tno
        '
        Me.tno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tno.FormatString = "N0"
        Me.tno.FormattingEnabled = True
        Me.tno.Location = New System.Drawing.Point(98, 145)
        Me.tno.Name = "tno"
        Me.tno.Size = New System.Drawing.Size(99, 21)
        Me.tno.TabIndex = 9050
        '
        'rrem
        '
        Me.rrem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrem.Location = New System.Drawing.Point(343, 176)
        Me.rrem.Multiline = True
        Me.rrem.Name = "rrem"
        Me.rrem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rrem.Size = New System.Drawing.Size(156, 22)
        Me.rrem.TabIndex = 4034
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(372, 150)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(69, 16)
        Me.Label33.TabIndex = 2378
        Me.Label33.Text = "Remark : "
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(1097, 3)
        Me.Button9.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(90, 25)
        Me.Button9.TabIndex = 2381
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(974, 3)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(108, 25)
        Me.new_inv.TabIndex = 2380
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.Button16)
        Me.Panel3.Controls.Add(Me.Button13)
        Me.Panel3.Controls.Add(Me.Button14)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Button12)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.cNam1)
        Me.Panel3.Controls.Add(Me.Label53)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.newPrint)
        Me.Panel3.Location = New System.Drawing.Point(785, 38)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(403, 152)
        Me.Panel3.TabIndex = 2382
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Yellow
        Me.Button16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(104, 111)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(88, 35)
        Me.Button16.TabIndex = 20155
        Me.Button16.Text = "Farmer Wise"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Yellow
        Me.Button13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(8, 111)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(88, 35)
        Me.Button13.TabIndex = 20154
        Me.Button13.Text = "ALL BMC Wise"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Yellow
        Me.Button14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(295, 84)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(105, 51)
        Me.Button14.TabIndex = 3011
        Me.Button14.Text = "Selected Farmer with Shift"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Yellow
        Me.Button8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(104, 74)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(90, 32)
        Me.Button8.TabIndex = 3010
        Me.Button8.Text = "Periodic"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Yellow
        Me.Button7.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(14, 291)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(199, 39)
        Me.Button7.TabIndex = 2354
        Me.Button7.Text = "Selected Paddy Purchase"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button12.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(14, 369)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(199, 24)
        Me.Button12.TabIndex = 2353
        Me.Button12.Text = "Periodic Dues"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(14, 330)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(199, 39)
        Me.Button5.TabIndex = 2352
        Me.Button5.Text = "Selected Seller && Paddy Purchase"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'cNam1
        '
        Me.cNam1.Font = New System.Drawing.Font("Cambria", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNam1.FormatString = "N0"
        Me.cNam1.FormattingEnabled = True
        Me.cNam1.Location = New System.Drawing.Point(14, 270)
        Me.cNam1.Name = "cNam1"
        Me.cNam1.Size = New System.Drawing.Size(199, 20)
        Me.cNam1.TabIndex = 2350
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(16, 251)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(97, 16)
        Me.Label53.TabIndex = 2351
        Me.Label53.Text = "Paddy Name :"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(295, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 50)
        Me.Button1.TabIndex = 434
        Me.Button1.Text = "Selected BMC with Shift"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'dp2
        '
        Me.dp2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(84, 46)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(110, 21)
        Me.dp2.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(6, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 15)
        Me.Label17.TabIndex = 77
        Me.Label17.Text = "Start Date:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(12, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 15)
        Me.Label18.TabIndex = 77
        Me.Label18.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(84, 17)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(110, 21)
        Me.dp1.TabIndex = 9
        '
        'newPrint
        '
        Me.newPrint.BackColor = System.Drawing.Color.Cyan
        Me.newPrint.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newPrint.Location = New System.Drawing.Point(200, 81)
        Me.newPrint.Name = "newPrint"
        Me.newPrint.Size = New System.Drawing.Size(88, 58)
        Me.newPrint.TabIndex = 3009
        Me.newPrint.Text = "Print Farmer Ledger"
        Me.newPrint.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Yellow
        Me.Button11.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(1204, 120)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(143, 30)
        Me.Button11.TabIndex = 20153
        Me.Button11.Text = "BMC Day By Day"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(1263, 48)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(84, 23)
        Me.cMon.TabIndex = 20152
        Me.cMon.Text = "NA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(1194, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 20151
        Me.Label1.Text = "For Month"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Yellow
        Me.Button10.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(1204, 80)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(144, 33)
        Me.Button10.TabIndex = 3011
        Me.Button10.Text = "ALL BMC Day By Day"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'totPeri
        '
        Me.totPeri.BackColor = System.Drawing.Color.Cyan
        Me.totPeri.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totPeri.Location = New System.Drawing.Point(1098, 400)
        Me.totPeri.Name = "totPeri"
        Me.totPeri.Size = New System.Drawing.Size(121, 41)
        Me.totPeri.TabIndex = 433
        Me.totPeri.Text = "Purchase Register"
        Me.totPeri.UseVisualStyleBackColor = False
        Me.totPeri.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(744, 400)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(199, 32)
        Me.Button4.TabIndex = 2355
        Me.Button4.Text = "Periodic Dues"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'vno
        '
        Me.vno.Enabled = False
        Me.vno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vno.FormattingEnabled = True
        Me.vno.Location = New System.Drawing.Point(405, 287)
        Me.vno.Name = "vno"
        Me.vno.Size = New System.Drawing.Size(76, 21)
        Me.vno.TabIndex = 3000
        Me.vno.Text = "0"
        Me.vno.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(326, 291)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 3001
        Me.Label9.Text = "Voucher No."
        Me.Label9.Visible = False
        '
        'saveMaster
        '
        Me.saveMaster.BackColor = System.Drawing.Color.Lime
        Me.saveMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveMaster.Location = New System.Drawing.Point(1144, 10)
        Me.saveMaster.Name = "saveMaster"
        Me.saveMaster.Size = New System.Drawing.Size(63, 50)
        Me.saveMaster.TabIndex = 4036
        Me.saveMaster.Text = "Save Bill"
        Me.saveMaster.UseVisualStyleBackColor = False
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgSum.Location = New System.Drawing.Point(1147, 289)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(139, 24)
        Me.dgSum.TabIndex = 3013
        Me.dgSum.Text = "Sum of Selection"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Controls.Add(Me.new_inv)
        Me.Panel4.Controls.Add(Me.cnew)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1370, 36)
        Me.Panel4.TabIndex = 3014
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(457, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(141, 24)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Purchase Milk"
        '
        'mNam
        '
        Me.mNam.Enabled = False
        Me.mNam.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mNam.FormatString = "N0"
        Me.mNam.FormattingEnabled = True
        Me.mNam.Location = New System.Drawing.Point(24, 32)
        Me.mNam.Name = "mNam"
        Me.mNam.Size = New System.Drawing.Size(118, 23)
        Me.mNam.TabIndex = 2008
        Me.mNam.Text = "RAW_MILK"
        '
        'cqt
        '
        Me.cqt.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cqt.Location = New System.Drawing.Point(744, 193)
        Me.cqt.Name = "cqt"
        Me.cqt.Size = New System.Drawing.Size(83, 22)
        Me.cqt.TabIndex = 2012
        Me.cqt.Text = "0"
        Me.cqt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cqt.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Button17)
        Me.Panel1.Controls.Add(Me.tem)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.aci)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.clr)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.qtLT)
        Me.Panel1.Controls.Add(Me.can)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.saveMaster)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Mamt)
        Me.Panel1.Controls.Add(Me.dele)
        Me.Panel1.Controls.Add(Me.Mrat)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.snfQ)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.fatQ)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.snfP)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.fatP)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.qt)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TyNa)
        Me.Panel1.Controls.Add(Me.lessq)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.printPur)
        Me.Panel1.Controls.Add(Me.bagI)
        Me.Panel1.Controls.Add(Me.cqt)
        Me.Panel1.Controls.Add(Me.mNam)
        Me.Panel1.Location = New System.Drawing.Point(8, 211)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1350, 71)
        Me.Panel1.TabIndex = 2362
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Lime
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(1277, 10)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(63, 50)
        Me.Button17.TabIndex = 20127
        Me.Button17.Text = "Finalize"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'tem
        '
        Me.tem.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tem.Location = New System.Drawing.Point(1068, 32)
        Me.tem.Name = "tem"
        Me.tem.Size = New System.Drawing.Size(58, 22)
        Me.tem.TabIndex = 4032
        Me.tem.Text = "0"
        Me.tem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1077, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 15)
        Me.Label6.TabIndex = 20126
        Me.Label6.Text = "Temp."
        '
        'aci
        '
        Me.aci.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aci.Location = New System.Drawing.Point(995, 33)
        Me.aci.Name = "aci"
        Me.aci.Size = New System.Drawing.Size(67, 22)
        Me.aci.TabIndex = 4030
        Me.aci.Text = "0"
        Me.aci.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(997, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 15)
        Me.Label11.TabIndex = 20125
        Me.Label11.Text = "% Acidity"
        '
        'clr
        '
        Me.clr.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clr.HideSelection = False
        Me.clr.Location = New System.Drawing.Point(919, 33)
        Me.clr.Name = "clr"
        Me.clr.Size = New System.Drawing.Size(66, 22)
        Me.clr.TabIndex = 4028
        Me.clr.Text = "0"
        Me.clr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(918, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 15)
        Me.Label14.TabIndex = 20124
        Me.Label14.Text = "% CLR"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(253, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 20120
        Me.Label2.Text = "Qty in Kg"
        '
        'qtLT
        '
        Me.qtLT.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtLT.Location = New System.Drawing.Point(335, 32)
        Me.qtLT.Name = "qtLT"
        Me.qtLT.Size = New System.Drawing.Size(82, 22)
        Me.qtLT.TabIndex = 4011
        Me.qtLT.Text = "0"
        Me.qtLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'can
        '
        Me.can.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.can.Location = New System.Drawing.Point(148, 33)
        Me.can.Name = "can"
        Me.can.Size = New System.Drawing.Size(88, 22)
        Me.can.TabIndex = 4000
        Me.can.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(153, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 15)
        Me.Label4.TabIndex = 20113
        Me.Label4.Text = "No of CAN"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(835, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 15)
        Me.Label32.TabIndex = 20108
        Me.Label32.Text = "Milk Amt"
        '
        'Mamt
        '
        Me.Mamt.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mamt.Location = New System.Drawing.Point(829, 32)
        Me.Mamt.Name = "Mamt"
        Me.Mamt.Size = New System.Drawing.Size(83, 22)
        Me.Mamt.TabIndex = 4026
        Me.Mamt.Text = "0"
        Me.Mamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mrat
        '
        Me.Mrat.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mrat.Location = New System.Drawing.Point(731, 32)
        Me.Mrat.Name = "Mrat"
        Me.Mrat.Size = New System.Drawing.Size(87, 22)
        Me.Mrat.TabIndex = 4020
        Me.Mrat.Text = "0"
        Me.Mrat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(736, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(82, 15)
        Me.Label37.TabIndex = 20104
        Me.Label37.Text = "Milk Rate/Kg"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(340, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 15)
        Me.Label29.TabIndex = 20098
        Me.Label29.Text = "Qty in LTR"
        '
        'snfQ
        '
        Me.snfQ.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfQ.Location = New System.Drawing.Point(651, 32)
        Me.snfQ.Name = "snfQ"
        Me.snfQ.Size = New System.Drawing.Size(74, 22)
        Me.snfQ.TabIndex = 4018
        Me.snfQ.Text = "0"
        Me.snfQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(657, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 20096
        Me.Label8.Text = "Kg Snf"
        '
        'fatQ
        '
        Me.fatQ.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatQ.Location = New System.Drawing.Point(571, 32)
        Me.fatQ.Name = "fatQ"
        Me.fatQ.Size = New System.Drawing.Size(70, 22)
        Me.fatQ.TabIndex = 4016
        Me.fatQ.Text = "0"
        Me.fatQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(577, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 20095
        Me.Label3.Text = "Kg Fat"
        '
        'snfP
        '
        Me.snfP.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snfP.Location = New System.Drawing.Point(496, 33)
        Me.snfP.Name = "snfP"
        Me.snfP.Size = New System.Drawing.Size(67, 22)
        Me.snfP.TabIndex = 4014
        Me.snfP.Text = "0"
        Me.snfP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(495, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 20094
        Me.Label7.Text = "% Snf"
        '
        'fatP
        '
        Me.fatP.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fatP.HideSelection = False
        Me.fatP.Location = New System.Drawing.Point(422, 33)
        Me.fatP.Name = "fatP"
        Me.fatP.Size = New System.Drawing.Size(66, 22)
        Me.fatP.TabIndex = 4012
        Me.fatP.Text = "0"
        Me.fatP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(421, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 15)
        Me.Label15.TabIndex = 20093
        Me.Label15.Text = "% Fat"
        '
        'qt
        '
        Me.qt.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt.Location = New System.Drawing.Point(245, 33)
        Me.qt.Name = "qt"
        Me.qt.Size = New System.Drawing.Size(82, 22)
        Me.qt.TabIndex = 4010
        Me.qt.Text = "0"
        Me.qt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(38, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 9051
        Me.Label5.Text = "Milk Name"
        '
        'TyNa
        '
        Me.TyNa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TyNa.FormatString = "N0"
        Me.TyNa.FormattingEnabled = True
        Me.TyNa.Location = New System.Drawing.Point(364, 177)
        Me.TyNa.Name = "TyNa"
        Me.TyNa.Size = New System.Drawing.Size(185, 23)
        Me.TyNa.TabIndex = 2025
        Me.TyNa.Text = "NA"
        Me.TyNa.Visible = False
        '
        'lessq
        '
        Me.lessq.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lessq.Location = New System.Drawing.Point(209, 187)
        Me.lessq.Name = "lessq"
        Me.lessq.Size = New System.Drawing.Size(84, 22)
        Me.lessq.TabIndex = 2019
        Me.lessq.Text = "0"
        Me.lessq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(132, 192)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 16)
        Me.Label48.TabIndex = 20074
        Me.Label48.Text = "Less Qtl:"
        '
        'bagI
        '
        Me.bagI.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bagI.Location = New System.Drawing.Point(591, 168)
        Me.bagI.Name = "bagI"
        Me.bagI.Size = New System.Drawing.Size(91, 22)
        Me.bagI.TabIndex = 20071
        Me.bagI.Text = "0"
        Me.bagI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bagI.Visible = False
        '
        'dAmt
        '
        Me.dAmt.Enabled = False
        Me.dAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dAmt.ForeColor = System.Drawing.Color.Red
        Me.dAmt.Location = New System.Drawing.Point(507, 377)
        Me.dAmt.Name = "dAmt"
        Me.dAmt.Size = New System.Drawing.Size(90, 20)
        Me.dAmt.TabIndex = 20118
        Me.dAmt.Text = "0"
        Me.dAmt.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(402, 378)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(86, 16)
        Me.Label30.TabIndex = 20117
        Me.Label30.Text = "Due Amount"
        Me.Label30.Visible = False
        '
        'eCAN
        '
        Me.eCAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eCAN.ForeColor = System.Drawing.Color.Red
        Me.eCAN.Location = New System.Drawing.Point(289, 378)
        Me.eCAN.Name = "eCAN"
        Me.eCAN.Size = New System.Drawing.Size(90, 20)
        Me.eCAN.TabIndex = 4005
        Me.eCAN.Text = "0"
        Me.eCAN.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(122, 380)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(141, 16)
        Me.Label24.TabIndex = 20115
        Me.Label24.Text = "Receive Empty CAN :"
        Me.Label24.Visible = False
        '
        'rdat
        '
        Me.rdat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.rdat.Location = New System.Drawing.Point(273, 54)
        Me.rdat.Name = "rdat"
        Me.rdat.Size = New System.Drawing.Size(87, 21)
        Me.rdat.TabIndex = 9
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Cyan
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(951, 401)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(136, 52)
        Me.Button3.TabIndex = 5036
        Me.Button3.Text = "Print "
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 177)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 16)
        Me.Label16.TabIndex = 9052
        Me.Label16.Text = "Invoice No."
        '
        'bmc
        '
        Me.bmc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bmc.FormatString = "N0"
        Me.bmc.FormattingEnabled = True
        Me.bmc.Location = New System.Drawing.Point(96, 115)
        Me.bmc.Name = "bmc"
        Me.bmc.Size = New System.Drawing.Size(264, 21)
        Me.bmc.TabIndex = 9074
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 118)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 16)
        Me.Label19.TabIndex = 9075
        Me.Label19.Text = "Under BMC :"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Lime
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(368, 114)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(133, 26)
        Me.Button6.TabIndex = 9076
        Me.Button6.Text = "Create BMC Ledger"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'invDate
        '
        Me.invDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.invDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.invDate.Location = New System.Drawing.Point(217, 178)
        Me.invDate.Name = "invDate"
        Me.invDate.Size = New System.Drawing.Size(88, 20)
        Me.invDate.TabIndex = 9077
        '
        'inv
        '
        Me.inv.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inv.Location = New System.Drawing.Point(97, 176)
        Me.inv.Name = "inv"
        Me.inv.Size = New System.Drawing.Size(100, 22)
        Me.inv.TabIndex = 20127
        Me.inv.Text = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(214, 152)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 16)
        Me.Label22.TabIndex = 20128
        Me.Label22.Text = "Invoice Date:"
        '
        'shi
        '
        Me.shi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shi.FormattingEnabled = True
        Me.shi.Location = New System.Drawing.Point(415, 50)
        Me.shi.Name = "shi"
        Me.shi.Size = New System.Drawing.Size(84, 23)
        Me.shi.TabIndex = 20150
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(372, 54)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 15)
        Me.Label26.TabIndex = 20149
        Me.Label26.Text = "Shift"
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Yellow
        Me.Button15.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(1205, 156)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(143, 30)
        Me.Button15.TabIndex = 20154
        Me.Button15.Text = "Farmer Day By Day"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'ch2
        '
        Me.ch2.AutoSize = True
        Me.ch2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch2.ForeColor = System.Drawing.Color.Red
        Me.ch2.Location = New System.Drawing.Point(600, 122)
        Me.ch2.Name = "ch2"
        Me.ch2.Size = New System.Drawing.Size(97, 19)
        Me.ch2.TabIndex = 20189
        Me.ch2.Text = "Use Date 2"
        Me.ch2.UseVisualStyleBackColor = True
        '
        'shi2
        '
        Me.shi2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shi2.FormattingEnabled = True
        Me.shi2.Location = New System.Drawing.Point(602, 175)
        Me.shi2.Name = "shi2"
        Me.shi2.Size = New System.Drawing.Size(88, 23)
        Me.shi2.TabIndex = 20188
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(522, 179)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 15)
        Me.Label35.TabIndex = 20187
        Me.Label35.Text = "Other Shift :"
        '
        'd2
        '
        Me.d2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.d2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.d2.Location = New System.Drawing.Point(602, 147)
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(88, 22)
        Me.d2.TabIndex = 20185
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(522, 151)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(72, 15)
        Me.Label71.TabIndex = 20186
        Me.Label71.Text = "Other Date:"
        '
        'ch1
        '
        Me.ch1.AutoSize = True
        Me.ch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch1.ForeColor = System.Drawing.Color.Red
        Me.ch1.Location = New System.Drawing.Point(601, 41)
        Me.ch1.Name = "ch1"
        Me.ch1.Size = New System.Drawing.Size(93, 19)
        Me.ch1.TabIndex = 20194
        Me.ch1.Text = "Use Date1"
        Me.ch1.UseVisualStyleBackColor = True
        '
        'purshi
        '
        Me.purshi.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.purshi.FormattingEnabled = True
        Me.purshi.Location = New System.Drawing.Point(603, 94)
        Me.purshi.Name = "purshi"
        Me.purshi.Size = New System.Drawing.Size(88, 23)
        Me.purshi.TabIndex = 20193
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(509, 98)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(93, 15)
        Me.Label36.TabIndex = 20192
        Me.Label36.Text = "Purchase Shift:"
        '
        'purDat
        '
        Me.purDat.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.purDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.purDat.Location = New System.Drawing.Point(603, 66)
        Me.purDat.Name = "purDat"
        Me.purDat.Size = New System.Drawing.Size(88, 22)
        Me.purDat.TabIndex = 20191
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(511, 70)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(91, 15)
        Me.Label49.TabIndex = 20190
        Me.Label49.Text = "Purchase Date:"
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Yellow
        Me.Button18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(703, 138)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(68, 52)
        Me.Button18.TabIndex = 20195
        Me.Button18.Text = "BMC Purchase"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'MilkPurchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 708)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.ch1)
        Me.Controls.Add(Me.purshi)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.purDat)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.ch2)
        Me.Controls.Add(Me.shi2)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.d2)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.shi)
        Me.Controls.Add(Me.cMon)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.inv)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.invDate)
        Me.Controls.Add(Me.bmc)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.dAmt)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.eCAN)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.rrem)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.totPeri)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.rdat)
        Me.Controls.Add(Me.vno)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tno)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.creaSunCr)
        Me.Controls.Add(Me.upMemo)
        Me.Controls.Add(Me.downMemo)
        Me.Controls.Add(Me.rBuy)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.rNo)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.dg1)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "MilkPurchase"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Purchase Milk"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
