Namespace Global.StoreApp2425
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaneerCut
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cnew = New System.Windows.Forms.Button
        Me.clForm = New System.Windows.Forms.Button
        Me.new_inv = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.upMemo = New System.Windows.Forms.Button
        Me.downMemo = New System.Windows.Forms.Button
        Me.Prem = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cNo = New System.Windows.Forms.ComboBox
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.hsn3 = New System.Windows.Forms.TextBox
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label21 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.itemBase = New System.Windows.Forms.Button
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Label39 = New System.Windows.Forms.Label
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Period = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Summa = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.detail = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.woQty = New System.Windows.Forms.Label
        Me.dgSum = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.PanItem = New System.Windows.Forms.Panel
        Me.exDat = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.pcs3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.dele3 = New System.Windows.Forms.Button
        Me.save3 = New System.Windows.Forms.Button
        Me.comm3 = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.qt3 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Rwt = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.amt3 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.uni3 = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.rate3 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.mrp3 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Npc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Nwt = New System.Windows.Forms.TextBox
        Me.saveMaster = New System.Windows.Forms.Button
        Me.cDELETE = New System.Windows.Forms.Button
        Me.updat = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Wwt = New System.Windows.Forms.TextBox
        Me.shi = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Lwt = New System.Windows.Forms.TextBox
        Me.Swt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Spc = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanItem.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cnew)
        Me.Panel1.Controls.Add(Me.clForm)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1362, 30)
        Me.Panel1.TabIndex = 156
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Yellow
        Me.cnew.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(99, 0)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(95, 26)
        Me.cnew.TabIndex = 1314
        Me.cnew.Text = "New Cutting"
        Me.cnew.UseVisualStyleBackColor = False
        '
        'clForm
        '
        Me.clForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clForm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clForm.Location = New System.Drawing.Point(974, -1)
        Me.clForm.Margin = New System.Windows.Forms.Padding(4)
        Me.clForm.Name = "clForm"
        Me.clForm.Size = New System.Drawing.Size(64, 27)
        Me.clForm.TabIndex = 1313
        Me.clForm.Text = "Close"
        Me.clForm.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(901, -2)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(64, 28)
        Me.new_inv.TabIndex = 1312
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(377, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 22)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Paneer Cutting Entry"
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(517, 49)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 6037
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(490, 49)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 6036
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'Prem
        '
        Me.Prem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prem.Location = New System.Drawing.Point(382, 149)
        Me.Prem.Multiline = True
        Me.Prem.Name = "Prem"
        Me.Prem.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Prem.Size = New System.Drawing.Size(144, 35)
        Me.Prem.TabIndex = 80598
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(313, 149)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 16)
        Me.Label18.TabIndex = 6038
        Me.Label18.Text = "Remark:"
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(382, 48)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(101, 23)
        Me.cNo.TabIndex = 5046
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(383, 80)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(101, 21)
        Me.cdat.TabIndex = 5047
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(293, 83)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(86, 16)
        Me.Label28.TabIndex = 5045
        Me.Label28.Text = "Cutting Date"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(316, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 15)
        Me.Label13.TabIndex = 5044
        Me.Label13.Text = "Cutting ID"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(245, 473)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(63, 14)
        Me.Label32.TabIndex = 6012
        Me.Label32.Text = "HSN /ACS :"
        Me.Label32.Visible = False
        '
        'hsn3
        '
        Me.hsn3.Enabled = False
        Me.hsn3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hsn3.Location = New System.Drawing.Point(316, 470)
        Me.hsn3.Name = "hsn3"
        Me.hsn3.Size = New System.Drawing.Size(106, 20)
        Me.hsn3.TabIndex = 6011
        Me.hsn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.hsn3.Visible = False
        '
        'dg1
        '
        Me.dg1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dg1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg1.BackgroundColor = System.Drawing.Color.Silver
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg1.Location = New System.Drawing.Point(10, 456)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg1.Size = New System.Drawing.Size(927, 233)
        Me.dg1.TabIndex = 6032
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(13, 426)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(271, 15)
        Me.Label21.TabIndex = 6036
        Me.Label21.Text = "To Delete Entry Double Click on Any Cell of Row"
        Me.Label21.UseWaitCursor = True
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(394, 426)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 6035
        Me.co.Text = "count"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(313, 428)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 6034
        Me.Label40.Text = "No. of Items:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.itemBase)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Period)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Location = New System.Drawing.Point(964, 395)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(233, 294)
        Me.Panel3.TabIndex = 6037
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(46, 228)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 29)
        Me.Button1.TabIndex = 225
        Me.Button1.Text = "Waste Periodic"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'itemBase
        '
        Me.itemBase.BackColor = System.Drawing.Color.Yellow
        Me.itemBase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemBase.Location = New System.Drawing.Point(46, 193)
        Me.itemBase.Name = "itemBase"
        Me.itemBase.Size = New System.Drawing.Size(137, 29)
        Me.itemBase.TabIndex = 56
        Me.itemBase.Text = "Product Based"
        Me.itemBase.UseVisualStyleBackColor = False
        '
        'dp1
        '
        Me.dp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(17, 11)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(83, 20)
        Me.dp1.TabIndex = 220
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(107, 14)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 16)
        Me.Label39.TabIndex = 219
        Me.Label39.Text = "To"
        '
        'dp2
        '
        Me.dp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(134, 11)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(82, 20)
        Me.dp2.TabIndex = 221
        '
        'Period
        '
        Me.Period.BackColor = System.Drawing.Color.Yellow
        Me.Period.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Period.Location = New System.Drawing.Point(46, 159)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(137, 29)
        Me.Period.TabIndex = 57
        Me.Period.Text = "Periodic Detail"
        Me.Period.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Summa)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.detail)
        Me.Panel4.Location = New System.Drawing.Point(39, 37)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(148, 116)
        Me.Panel4.TabIndex = 224
        Me.Panel4.Visible = False
        '
        'Summa
        '
        Me.Summa.BackColor = System.Drawing.Color.Yellow
        Me.Summa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Summa.Location = New System.Drawing.Point(7, 47)
        Me.Summa.Name = "Summa"
        Me.Summa.Size = New System.Drawing.Size(137, 24)
        Me.Summa.TabIndex = 223
        Me.Summa.Text = "Summary"
        Me.Summa.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(7, 77)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(137, 28)
        Me.Button4.TabIndex = 225
        Me.Button4.Text = "Summary with PCS"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'detail
        '
        Me.detail.BackColor = System.Drawing.Color.Yellow
        Me.detail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.detail.Location = New System.Drawing.Point(7, 9)
        Me.detail.Name = "detail"
        Me.detail.Size = New System.Drawing.Size(137, 28)
        Me.detail.TabIndex = 222
        Me.detail.Text = "Shiftwise Detail"
        Me.detail.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(468, 429)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 6040
        Me.Label23.Text = "Total :"
        '
        'woQty
        '
        Me.woQty.AutoSize = True
        Me.woQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.woQty.ForeColor = System.Drawing.Color.Red
        Me.woQty.Location = New System.Drawing.Point(511, 428)
        Me.woQty.Name = "woQty"
        Me.woQty.Size = New System.Drawing.Size(14, 13)
        Me.woQty.TabIndex = 6041
        Me.woQty.Text = "0"
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(755, 422)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 6045
        Me.dgSum.Text = "Sum of Selected Item"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Black
        Me.exp_excel.Location = New System.Drawing.Point(621, 422)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(131, 23)
        Me.exp_excel.TabIndex = 6044
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.UseWaitCursor = True
        '
        'PanItem
        '
        Me.PanItem.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.PanItem.Controls.Add(Me.exDat)
        Me.PanItem.Controls.Add(Me.Label1)
        Me.PanItem.Controls.Add(Me.pcs3)
        Me.PanItem.Controls.Add(Me.Label3)
        Me.PanItem.Controls.Add(Me.Button5)
        Me.PanItem.Controls.Add(Me.dele3)
        Me.PanItem.Controls.Add(Me.save3)
        Me.PanItem.Controls.Add(Me.comm3)
        Me.PanItem.Controls.Add(Me.Label43)
        Me.PanItem.Controls.Add(Me.qt3)
        Me.PanItem.Controls.Add(Me.Label46)
        Me.PanItem.Controls.Add(Me.Rwt)
        Me.PanItem.Controls.Add(Me.Label27)
        Me.PanItem.Controls.Add(Me.Label36)
        Me.PanItem.Controls.Add(Me.rate3)
        Me.PanItem.Location = New System.Drawing.Point(10, 222)
        Me.PanItem.Name = "PanItem"
        Me.PanItem.Size = New System.Drawing.Size(646, 156)
        Me.PanItem.TabIndex = 6058
        Me.PanItem.Visible = False
        '
        'exDat
        '
        Me.exDat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.exDat.Location = New System.Drawing.Point(302, 117)
        Me.exDat.Name = "exDat"
        Me.exDat.Size = New System.Drawing.Size(101, 21)
        Me.exDat.TabIndex = 8030
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(211, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.TabIndex = 80606
        Me.Label1.Text = "Expiry Date:"
        '
        'pcs3
        '
        Me.pcs3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcs3.Location = New System.Drawing.Point(302, 83)
        Me.pcs3.Name = "pcs3"
        Me.pcs3.Size = New System.Drawing.Size(74, 22)
        Me.pcs3.TabIndex = 8010
        Me.pcs3.Text = "0"
        Me.pcs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(301, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 16)
        Me.Label3.TabIndex = 8026
        Me.Label3.Text = "No. of Pcs."
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(35, 113)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(141, 25)
        Me.Button5.TabIndex = 6068
        Me.Button5.Text = "New Product Item"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'dele3
        '
        Me.dele3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dele3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dele3.Location = New System.Drawing.Point(544, 108)
        Me.dele3.Name = "dele3"
        Me.dele3.Size = New System.Drawing.Size(90, 41)
        Me.dele3.TabIndex = 6066
        Me.dele3.Text = " Delete Item"
        Me.dele3.UseVisualStyleBackColor = False
        '
        'save3
        '
        Me.save3.BackColor = System.Drawing.Color.Lime
        Me.save3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.save3.Location = New System.Drawing.Point(544, 54)
        Me.save3.Name = "save3"
        Me.save3.Size = New System.Drawing.Size(90, 45)
        Me.save3.TabIndex = 8040
        Me.save3.Text = "Save Item"
        Me.save3.UseVisualStyleBackColor = False
        '
        'comm3
        '
        Me.comm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm3.FormatString = "N0"
        Me.comm3.FormattingEnabled = True
        Me.comm3.Location = New System.Drawing.Point(8, 83)
        Me.comm3.Name = "comm3"
        Me.comm3.Size = New System.Drawing.Size(272, 21)
        Me.comm3.TabIndex = 8000
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(62, 61)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(132, 15)
        Me.Label43.TabIndex = 6059
        Me.Label43.Text = "Paneer Product Name"
        '
        'qt3
        '
        Me.qt3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qt3.Location = New System.Drawing.Point(393, 81)
        Me.qt3.Name = "qt3"
        Me.qt3.Size = New System.Drawing.Size(78, 22)
        Me.qt3.TabIndex = 8020
        Me.qt3.Text = "0"
        Me.qt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(393, 58)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 16)
        Me.Label46.TabIndex = 6065
        Me.Label46.Text = "Weight"
        '
        'Rwt
        '
        Me.Rwt.Enabled = False
        Me.Rwt.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rwt.ForeColor = System.Drawing.Color.Red
        Me.Rwt.Location = New System.Drawing.Point(393, 13)
        Me.Rwt.Name = "Rwt"
        Me.Rwt.Size = New System.Drawing.Size(74, 26)
        Me.Rwt.TabIndex = 8064
        Me.Rwt.Text = "0"
        Me.Rwt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(63, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(328, 19)
        Me.Label27.TabIndex = 8063
        Me.Label27.Text = "From Production, Remaining Loose Paneer Kg.:"
        '
        'amt3
        '
        Me.amt3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt3.Location = New System.Drawing.Point(1119, 282)
        Me.amt3.Name = "amt3"
        Me.amt3.Size = New System.Drawing.Size(78, 22)
        Me.amt3.TabIndex = 8055
        Me.amt3.Text = "0"
        Me.amt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.amt3.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1129, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 16)
        Me.Label8.TabIndex = 8061
        Me.Label8.Text = "Amount"
        Me.Label8.Visible = False
        '
        'uni3
        '
        Me.uni3.Enabled = False
        Me.uni3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni3.FormatString = "N0"
        Me.uni3.FormattingEnabled = True
        Me.uni3.Location = New System.Drawing.Point(992, 354)
        Me.uni3.Name = "uni3"
        Me.uni3.Size = New System.Drawing.Size(68, 23)
        Me.uni3.Sorted = True
        Me.uni3.TabIndex = 8030
        Me.uni3.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(1004, 332)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(29, 15)
        Me.Label44.TabIndex = 6064
        Me.Label44.Text = "Unit"
        Me.Label44.Visible = False
        '
        'rate3
        '
        Me.rate3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rate3.Location = New System.Drawing.Point(556, 17)
        Me.rate3.Name = "rate3"
        Me.rate3.Size = New System.Drawing.Size(78, 22)
        Me.rate3.TabIndex = 8050
        Me.rate3.Text = "0"
        Me.rate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(482, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(68, 16)
        Me.Label36.TabIndex = 6024
        Me.Label36.Text = "Cost Rate"
        '
        'mrp3
        '
        Me.mrp3.Enabled = False
        Me.mrp3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mrp3.Location = New System.Drawing.Point(1074, 355)
        Me.mrp3.Name = "mrp3"
        Me.mrp3.Size = New System.Drawing.Size(73, 22)
        Me.mrp3.TabIndex = 8040
        Me.mrp3.Text = "0"
        Me.mrp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mrp3.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(1091, 330)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(37, 16)
        Me.Label37.TabIndex = 6023
        Me.Label37.Text = "MRP"
        Me.Label37.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(85, 191)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(155, 19)
        Me.Label41.TabIndex = 6058
        Me.Label41.Text = "Production Items ::"
        '
        'Npc
        '
        Me.Npc.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Npc.Location = New System.Drawing.Point(738, 50)
        Me.Npc.Name = "Npc"
        Me.Npc.Size = New System.Drawing.Size(74, 26)
        Me.Npc.TabIndex = 8027
        Me.Npc.Text = "0"
        Me.Npc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(579, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 19)
        Me.Label5.TabIndex = 8028
        Me.Label5.Text = "Issued Block for Cutting"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(532, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 19)
        Me.Label6.TabIndex = 8029
        Me.Label6.Text = "Issued Total Weight for Cutting"
        '
        'Nwt
        '
        Me.Nwt.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nwt.Location = New System.Drawing.Point(738, 81)
        Me.Nwt.Name = "Nwt"
        Me.Nwt.Size = New System.Drawing.Size(74, 26)
        Me.Nwt.TabIndex = 8030
        Me.Nwt.Text = "0"
        Me.Nwt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'saveMaster
        '
        Me.saveMaster.BackColor = System.Drawing.Color.Lime
        Me.saveMaster.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveMaster.Location = New System.Drawing.Point(630, 130)
        Me.saveMaster.Name = "saveMaster"
        Me.saveMaster.Size = New System.Drawing.Size(86, 46)
        Me.saveMaster.TabIndex = 6034
        Me.saveMaster.Text = "Save Master"
        Me.saveMaster.UseVisualStyleBackColor = False
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cDELETE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDELETE.Location = New System.Drawing.Point(738, 130)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(61, 46)
        Me.cDELETE.TabIndex = 6046
        Me.cDELETE.Text = "Delete Master"
        Me.cDELETE.UseVisualStyleBackColor = False
        '
        'updat
        '
        Me.updat.BackColor = System.Drawing.Color.Lime
        Me.updat.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updat.Location = New System.Drawing.Point(17, 92)
        Me.updat.Name = "updat"
        Me.updat.Size = New System.Drawing.Size(118, 46)
        Me.updat.TabIndex = 8060
        Me.updat.Text = "Finalize" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Production"
        Me.updat.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(13, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 19)
        Me.Label9.TabIndex = 8067
        Me.Label9.Text = "Waste Weight"
        '
        'Wwt
        '
        Me.Wwt.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wwt.Location = New System.Drawing.Point(17, 38)
        Me.Wwt.Name = "Wwt"
        Me.Wwt.Size = New System.Drawing.Size(64, 26)
        Me.Wwt.TabIndex = 8057
        Me.Wwt.Text = "0"
        Me.Wwt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'shi
        '
        Me.shi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shi.FormattingEnabled = True
        Me.shi.Location = New System.Drawing.Point(382, 110)
        Me.shi.Name = "shi"
        Me.shi.Size = New System.Drawing.Size(101, 23)
        Me.shi.TabIndex = 8072
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(345, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 15)
        Me.Label2.TabIndex = 8071
        Me.Label2.Text = "Shift"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(818, 87)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 13)
        Me.Label12.TabIndex = 80600
        Me.Label12.Text = "KG"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(85, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 13)
        Me.Label15.TabIndex = 80602
        Me.Label15.Text = "KG"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Lwt)
        Me.Panel5.Controls.Add(Me.Swt)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Spc)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Location = New System.Drawing.Point(10, 33)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(274, 149)
        Me.Panel5.TabIndex = 80605
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(163, 15)
        Me.Label4.TabIndex = 80611
        Me.Label4.Text = "Loose Paneer Weight in KG:"
        '
        'Lwt
        '
        Me.Lwt.Enabled = False
        Me.Lwt.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lwt.ForeColor = System.Drawing.Color.Red
        Me.Lwt.Location = New System.Drawing.Point(191, 113)
        Me.Lwt.Name = "Lwt"
        Me.Lwt.Size = New System.Drawing.Size(69, 26)
        Me.Lwt.TabIndex = 80610
        Me.Lwt.Text = "0"
        Me.Lwt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Swt
        '
        Me.Swt.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Swt.Location = New System.Drawing.Point(191, 73)
        Me.Swt.Name = "Swt"
        Me.Swt.Size = New System.Drawing.Size(69, 26)
        Me.Swt.TabIndex = 8036
        Me.Swt.Text = "0"
        Me.Swt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(51, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 15)
        Me.Label11.TabIndex = 8035
        Me.Label11.Text = "(Block) Weight in KG:"
        '
        'Spc
        '
        Me.Spc.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spc.Location = New System.Drawing.Point(191, 36)
        Me.Spc.Name = "Spc"
        Me.Spc.Size = New System.Drawing.Size(69, 26)
        Me.Spc.TabIndex = 8031
        Me.Spc.Text = "0"
        Me.Spc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(92, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 15)
        Me.Label22.TabIndex = 8032
        Me.Label22.Text = "No.of Blocks :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(7, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 19)
        Me.Label24.TabIndex = 5052
        Me.Label24.Text = "Current Stock "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.updat)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Wwt)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(677, 222)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(145, 157)
        Me.Panel2.TabIndex = 80606
        '
        'PaneerCut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1362, 691)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.amt3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Prem)
        Me.Controls.Add(Me.shi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uni3)
        Me.Controls.Add(Me.upMemo)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.downMemo)
        Me.Controls.Add(Me.cNo)
        Me.Controls.Add(Me.cdat)
        Me.Controls.Add(Me.mrp3)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.saveMaster)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.cDELETE)
        Me.Controls.Add(Me.hsn3)
        Me.Controls.Add(Me.Nwt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Npc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PanItem)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.woQty)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "PaneerCut"
        Me.Text = "Paneer Cutting Entry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.PanItem.ResumeLayout(False)
        Me.PanItem.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents clForm As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cNo As System.Windows.Forms.ComboBox
    Friend WithEvents cdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents hsn3 As System.Windows.Forms.TextBox
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents Prem As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents itemBase As System.Windows.Forms.Button
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Period As System.Windows.Forms.Button
    Friend WithEvents detail As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents woQty As System.Windows.Forms.Label
    Friend WithEvents Summa As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PanItem As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents rate3 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents mrp3 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents uni3 As System.Windows.Forms.ComboBox
    Friend WithEvents comm3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents qt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents dele3 As System.Windows.Forms.Button
    Friend WithEvents save3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents pcs3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Npc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Nwt As System.Windows.Forms.TextBox
    Friend WithEvents amt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Rwt As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents saveMaster As System.Windows.Forms.Button
    Friend WithEvents cDELETE As System.Windows.Forms.Button
    Friend WithEvents updat As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Wwt As System.Windows.Forms.TextBox
    Friend WithEvents cnew As System.Windows.Forms.Button
    Friend WithEvents shi As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Swt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Spc As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents exDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lwt As System.Windows.Forms.TextBox
End Class
End Namespace
