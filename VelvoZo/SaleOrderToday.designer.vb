<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaleOrderToday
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
        Me.cdat = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.comm = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.todayOrder = New System.Windows.Forms.Button()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.crt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pc = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(91, 12)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(107, 21)
        Me.cdat.TabIndex = 30
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 15)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Invoice Date :"
        '
        'comm
        '
        Me.comm.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm.FormatString = "N0"
        Me.comm.FormattingEnabled = True
        Me.comm.Location = New System.Drawing.Point(91, 39)
        Me.comm.Name = "comm"
        Me.comm.Size = New System.Drawing.Size(251, 23)
        Me.comm.TabIndex = 8002
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(37, 41)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 15)
        Me.Label38.TabIndex = 8001
        Me.Label38.Text = "Product:"
        '
        'todayOrder
        '
        Me.todayOrder.BackColor = System.Drawing.Color.Yellow
        Me.todayOrder.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todayOrder.Location = New System.Drawing.Point(229, 8)
        Me.todayOrder.Name = "todayOrder"
        Me.todayOrder.Size = New System.Drawing.Size(113, 25)
        Me.todayOrder.TabIndex = 80614
        Me.todayOrder.Text = "Already Order"
        Me.todayOrder.UseVisualStyleBackColor = False
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(7, 87)
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        Me.dg1.Size = New System.Drawing.Size(606, 172)
        Me.dg1.TabIndex = 80615
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(380, 134)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(71, 24)
        Me.dgSum.TabIndex = 80616
        Me.dgSum.Text = "Sum"
        Me.dgSum.UseVisualStyleBackColor = False
        Me.dgSum.Visible = False
        '
        'crt
        '
        Me.crt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crt.Location = New System.Drawing.Point(405, 60)
        Me.crt.Name = "crt"
        Me.crt.Size = New System.Drawing.Size(76, 20)
        Me.crt.TabIndex = 80620
        Me.crt.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(415, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 15)
        Me.Label4.TabIndex = 80618
        Me.Label4.Text = "CRATE"
        '
        'pc
        '
        Me.pc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pc.ForeColor = System.Drawing.Color.Red
        Me.pc.Location = New System.Drawing.Point(512, 60)
        Me.pc.Name = "pc"
        Me.pc.Size = New System.Drawing.Size(67, 20)
        Me.pc.TabIndex = 80622
        Me.pc.Text = "0"
        Me.pc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(529, 36)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(23, 15)
        Me.Label66.TabIndex = 80617
        Me.Label66.Text = "PC"
        '
        'SaleOrderToday
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Wheat
        Me.ClientSize = New System.Drawing.Size(621, 261)
        Me.Controls.Add(Me.crt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pc)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.todayOrder)
        Me.Controls.Add(Me.comm)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.cdat)
        Me.Controls.Add(Me.Label21)
        Me.Name = "SaleOrderToday"
        Me.Text = "Already Ordered"
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents cdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents comm As System.Windows.Forms.ComboBox
    Public WithEvents todayOrder As System.Windows.Forms.Button
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents crt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pc As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
End Class
