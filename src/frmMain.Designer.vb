<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLoanAmount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLoanPeriod = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtExtraPayments = New System.Windows.Forms.TextBox()
        Me.gbEnter = New System.Windows.Forms.GroupBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.gbSummary = New System.Windows.Forms.GroupBox()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtEarlyPayments = New System.Windows.Forms.TextBox()
        Me.txtActualPayments = New System.Windows.Forms.TextBox()
        Me.txtNumberOfPayments = New System.Windows.Forms.TextBox()
        Me.txtPayment = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgPayments = New System.Windows.Forms.DataGridView()
        Me.PaymentNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BeginningBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScheduledPayment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExtraPayment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPayment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Principal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Interest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EndingBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gbEnter.SuspendLayout()
        Me.gbSummary.SuspendLayout()
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Loan Amount:"
        '
        'txtLoanAmount
        '
        Me.txtLoanAmount.Location = New System.Drawing.Point(131, 19)
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.txtLoanAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtLoanAmount.TabIndex = 1
        Me.txtLoanAmount.Text = "100000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Annual Interest Rate:"
        '
        'txtInterest
        '
        Me.txtInterest.Location = New System.Drawing.Point(131, 44)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.Size = New System.Drawing.Size(100, 20)
        Me.txtInterest.TabIndex = 3
        Me.txtInterest.Text = "3.5"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Loan Period (Years):"
        '
        'txtLoanPeriod
        '
        Me.txtLoanPeriod.Location = New System.Drawing.Point(131, 69)
        Me.txtLoanPeriod.Name = "txtLoanPeriod"
        Me.txtLoanPeriod.Size = New System.Drawing.Size(100, 20)
        Me.txtLoanPeriod.TabIndex = 5
        Me.txtLoanPeriod.Text = "30"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Extra Payments:"
        '
        'txtExtraPayments
        '
        Me.txtExtraPayments.Location = New System.Drawing.Point(131, 94)
        Me.txtExtraPayments.Name = "txtExtraPayments"
        Me.txtExtraPayments.Size = New System.Drawing.Size(100, 20)
        Me.txtExtraPayments.TabIndex = 11
        Me.txtExtraPayments.Text = "0.00"
        '
        'gbEnter
        '
        Me.gbEnter.Controls.Add(Me.btnClear)
        Me.gbEnter.Controls.Add(Me.btnCalculate)
        Me.gbEnter.Controls.Add(Me.Label1)
        Me.gbEnter.Controls.Add(Me.txtLoanAmount)
        Me.gbEnter.Controls.Add(Me.txtExtraPayments)
        Me.gbEnter.Controls.Add(Me.Label2)
        Me.gbEnter.Controls.Add(Me.Label6)
        Me.gbEnter.Controls.Add(Me.txtInterest)
        Me.gbEnter.Controls.Add(Me.Label3)
        Me.gbEnter.Controls.Add(Me.txtLoanPeriod)
        Me.gbEnter.Location = New System.Drawing.Point(3, 28)
        Me.gbEnter.Margin = New System.Windows.Forms.Padding(2)
        Me.gbEnter.Name = "gbEnter"
        Me.gbEnter.Padding = New System.Windows.Forms.Padding(2)
        Me.gbEnter.Size = New System.Drawing.Size(252, 151)
        Me.gbEnter.TabIndex = 0
        Me.gbEnter.TabStop = False
        Me.gbEnter.Text = "Enter Values"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(56, 119)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(85, 22)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(146, 119)
        Me.btnCalculate.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(85, 22)
        Me.btnCalculate.TabIndex = 12
        Me.btnCalculate.Text = "Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'gbSummary
        '
        Me.gbSummary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSummary.Controls.Add(Me.txtTotalInterest)
        Me.gbSummary.Controls.Add(Me.txtEarlyPayments)
        Me.gbSummary.Controls.Add(Me.txtActualPayments)
        Me.gbSummary.Controls.Add(Me.txtNumberOfPayments)
        Me.gbSummary.Controls.Add(Me.txtPayment)
        Me.gbSummary.Controls.Add(Me.Label11)
        Me.gbSummary.Controls.Add(Me.Label10)
        Me.gbSummary.Controls.Add(Me.Label7)
        Me.gbSummary.Controls.Add(Me.Label8)
        Me.gbSummary.Controls.Add(Me.Label9)
        Me.gbSummary.Location = New System.Drawing.Point(388, 28)
        Me.gbSummary.Margin = New System.Windows.Forms.Padding(2)
        Me.gbSummary.Name = "gbSummary"
        Me.gbSummary.Padding = New System.Windows.Forms.Padding(2)
        Me.gbSummary.Size = New System.Drawing.Size(252, 151)
        Me.gbSummary.TabIndex = 1
        Me.gbSummary.TabStop = False
        Me.gbSummary.Text = "Loan Summary"
        '
        'txtTotalInterest
        '
        Me.txtTotalInterest.BackColor = System.Drawing.Color.White
        Me.txtTotalInterest.Location = New System.Drawing.Point(135, 121)
        Me.txtTotalInterest.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtTotalInterest.ReadOnly = True
        Me.txtTotalInterest.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalInterest.TabIndex = 9
        Me.txtTotalInterest.TabStop = False
        '
        'txtEarlyPayments
        '
        Me.txtEarlyPayments.BackColor = System.Drawing.Color.White
        Me.txtEarlyPayments.Location = New System.Drawing.Point(135, 94)
        Me.txtEarlyPayments.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEarlyPayments.Name = "txtEarlyPayments"
        Me.txtEarlyPayments.ReadOnly = True
        Me.txtEarlyPayments.Size = New System.Drawing.Size(100, 20)
        Me.txtEarlyPayments.TabIndex = 7
        Me.txtEarlyPayments.TabStop = False
        '
        'txtActualPayments
        '
        Me.txtActualPayments.BackColor = System.Drawing.Color.White
        Me.txtActualPayments.Location = New System.Drawing.Point(135, 69)
        Me.txtActualPayments.Margin = New System.Windows.Forms.Padding(2)
        Me.txtActualPayments.Name = "txtActualPayments"
        Me.txtActualPayments.ReadOnly = True
        Me.txtActualPayments.Size = New System.Drawing.Size(100, 20)
        Me.txtActualPayments.TabIndex = 5
        Me.txtActualPayments.TabStop = False
        '
        'txtNumberOfPayments
        '
        Me.txtNumberOfPayments.BackColor = System.Drawing.Color.White
        Me.txtNumberOfPayments.Location = New System.Drawing.Point(135, 44)
        Me.txtNumberOfPayments.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNumberOfPayments.Name = "txtNumberOfPayments"
        Me.txtNumberOfPayments.ReadOnly = True
        Me.txtNumberOfPayments.Size = New System.Drawing.Size(100, 20)
        Me.txtNumberOfPayments.TabIndex = 3
        Me.txtNumberOfPayments.TabStop = False
        '
        'txtPayment
        '
        Me.txtPayment.BackColor = System.Drawing.Color.White
        Me.txtPayment.Location = New System.Drawing.Point(135, 19)
        Me.txtPayment.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.ReadOnly = True
        Me.txtPayment.Size = New System.Drawing.Size(100, 20)
        Me.txtPayment.TabIndex = 1
        Me.txtPayment.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(72, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Payment:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 14)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Sched # Of Payments:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Total Early Payments:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 14)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Actual # Of Payments:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(50, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Total Interest:"
        '
        'dgPayments
        '
        Me.dgPayments.AllowUserToAddRows = False
        Me.dgPayments.AllowUserToDeleteRows = False
        Me.dgPayments.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Khaki
        Me.dgPayments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPayments.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPayments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PaymentNumber, Me.BeginningBalance, Me.ScheduledPayment, Me.ExtraPayment, Me.TotalPayment, Me.Principal, Me.Interest, Me.EndingBalance})
        Me.dgPayments.Location = New System.Drawing.Point(2, 181)
        Me.dgPayments.Margin = New System.Windows.Forms.Padding(2)
        Me.dgPayments.Name = "dgPayments"
        Me.dgPayments.RowHeadersVisible = False
        Me.dgPayments.Size = New System.Drawing.Size(638, 258)
        Me.dgPayments.TabIndex = 2
        '
        'PaymentNumber
        '
        Me.PaymentNumber.HeaderText = "Pmt No."
        Me.PaymentNumber.Name = "PaymentNumber"
        Me.PaymentNumber.ReadOnly = True
        '
        'BeginningBalance
        '
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.BeginningBalance.DefaultCellStyle = DataGridViewCellStyle2
        Me.BeginningBalance.HeaderText = "Beg. Balance"
        Me.BeginningBalance.Name = "BeginningBalance"
        Me.BeginningBalance.ReadOnly = True
        '
        'ScheduledPayment
        '
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.ScheduledPayment.DefaultCellStyle = DataGridViewCellStyle3
        Me.ScheduledPayment.HeaderText = "Sched. Payment"
        Me.ScheduledPayment.Name = "ScheduledPayment"
        Me.ScheduledPayment.ReadOnly = True
        '
        'ExtraPayment
        '
        DataGridViewCellStyle4.Format = "C2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.ExtraPayment.DefaultCellStyle = DataGridViewCellStyle4
        Me.ExtraPayment.HeaderText = "Extra Payment"
        Me.ExtraPayment.Name = "ExtraPayment"
        '
        'TotalPayment
        '
        DataGridViewCellStyle5.Format = "C2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.TotalPayment.DefaultCellStyle = DataGridViewCellStyle5
        Me.TotalPayment.HeaderText = "Total Payment"
        Me.TotalPayment.Name = "TotalPayment"
        Me.TotalPayment.ReadOnly = True
        '
        'Principal
        '
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.Principal.DefaultCellStyle = DataGridViewCellStyle6
        Me.Principal.HeaderText = "Principal"
        Me.Principal.Name = "Principal"
        Me.Principal.ReadOnly = True
        '
        'Interest
        '
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Interest.DefaultCellStyle = DataGridViewCellStyle7
        Me.Interest.HeaderText = "Interest"
        Me.Interest.Name = "Interest"
        Me.Interest.ReadOnly = True
        '
        'EndingBalance
        '
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.EndingBalance.DefaultCellStyle = DataGridViewCellStyle8
        Me.EndingBalance.HeaderText = "Ending Balance"
        Me.EndingBalance.Name = "EndingBalance"
        Me.EndingBalance.ReadOnly = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.DonateToolStripMenuItem, Me.ApplyToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(642, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ExportToolStripMenuItem.Text = "&Export"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem})
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.DonateToolStripMenuItem.Text = "&Donate"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.InfoToolStripMenuItem.Text = "&Info"
        '
        'ApplyToolStripMenuItem
        '
        Me.ApplyToolStripMenuItem.Name = "ApplyToolStripMenuItem"
        Me.ApplyToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ApplyToolStripMenuItem.Text = "Apply"
        Me.ApplyToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'PrintDocument1
        '
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "csv"
        Me.SaveFileDialog1.FileName = "export"
        Me.SaveFileDialog1.Filter = "CSV files|*.csv|All files|*.*"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowNavigation = False
        Me.WebBrowser1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(2, 440)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(638, 83)
        Me.WebBrowser1.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 523)
        Me.Controls.Add(Me.dgPayments)
        Me.Controls.Add(Me.gbSummary)
        Me.Controls.Add(Me.gbEnter)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(536, 449)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loan Amortization Calculator"
        Me.gbEnter.ResumeLayout(False)
        Me.gbEnter.PerformLayout()
        Me.gbSummary.ResumeLayout(False)
        Me.gbSummary.PerformLayout()
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLoanAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLoanPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtExtraPayments As System.Windows.Forms.TextBox
    Friend WithEvents gbEnter As System.Windows.Forms.GroupBox
    Friend WithEvents gbSummary As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtEarlyPayments As System.Windows.Forms.TextBox
    Friend WithEvents txtActualPayments As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberOfPayments As System.Windows.Forms.TextBox
    Friend WithEvents txtPayment As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dgPayments As System.Windows.Forms.DataGridView
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents PaymentNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BeginningBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScheduledPayment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExtraPayment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPayment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Principal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Interest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EndingBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ApplyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
