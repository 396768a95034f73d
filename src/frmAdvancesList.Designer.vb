<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancesList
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
        Dim DocIDLabel As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPhone = New NorvaRix.iTextBox()
        Me.txtPerson = New NorvaRix.iTextBox()
        Me.txtAdjDno = New NorvaRix.iTextBox()
        Me.txtDno = New NorvaRix.iTextBox()
        Me.btnRef = New System.Windows.Forms.Button()
        Me.dtpTDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpFDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdSlips = New System.Windows.Forms.DataGridView()
        Me.SlipNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Date1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RefNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.salman = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.person = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhoneNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.adjdno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.adjdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Username = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stype = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.approval = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DocIDLabel = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdSlips, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DocIDLabel
        '
        DocIDLabel.AutoSize = True
        DocIDLabel.Location = New System.Drawing.Point(254, 21)
        DocIDLabel.Name = "DocIDLabel"
        DocIDLabel.Size = New System.Drawing.Size(82, 13)
        DocIDLabel.TabIndex = 18
        DocIDLabel.Text = "CR Issued Bill #"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(254, 47)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(74, 13)
        Label3.TabIndex = 20
        Label3.Text = "Adjusted Bill #"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(429, 21)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(82, 13)
        Label4.TabIndex = 22
        Label4.Text = "Customer Name"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(429, 47)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(78, 13)
        Label5.TabIndex = 28
        Label5.Text = "Phone Number"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Label5)
        Me.GroupBox1.Controls.Add(Me.txtPerson)
        Me.GroupBox1.Controls.Add(Me.txtAdjDno)
        Me.GroupBox1.Controls.Add(Me.txtDno)
        Me.GroupBox1.Controls.Add(Me.btnRef)
        Me.GroupBox1.Controls.Add(Label4)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(DocIDLabel)
        Me.GroupBox1.Controls.Add(Me.dtpTDate)
        Me.GroupBox1.Controls.Add(Me.dtpFDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(735, 104)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection-options"
        '
        'txtPhone
        '
        Me.txtPhone.FormatNumber = True
        Me.txtPhone.Location = New System.Drawing.Point(523, 44)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.NavigationColumn = ""
        Me.txtPhone.NavigationTable = ""
        Me.txtPhone.NumericOnly = False
        Me.txtPhone.Size = New System.Drawing.Size(197, 20)
        Me.txtPhone.TabIndex = 29
        Me.txtPhone.UpperCase = False
        '
        'txtPerson
        '
        Me.txtPerson.FormatNumber = True
        Me.txtPerson.Location = New System.Drawing.Point(523, 18)
        Me.txtPerson.Name = "txtPerson"
        Me.txtPerson.NavigationColumn = ""
        Me.txtPerson.NavigationTable = ""
        Me.txtPerson.NumericOnly = False
        Me.txtPerson.Size = New System.Drawing.Size(197, 20)
        Me.txtPerson.TabIndex = 27
        Me.txtPerson.UpperCase = False
        '
        'txtAdjDno
        '
        Me.txtAdjDno.FormatNumber = True
        Me.txtAdjDno.Location = New System.Drawing.Point(346, 45)
        Me.txtAdjDno.Name = "txtAdjDno"
        Me.txtAdjDno.NavigationColumn = ""
        Me.txtAdjDno.NavigationTable = ""
        Me.txtAdjDno.NumericOnly = True
        Me.txtAdjDno.Size = New System.Drawing.Size(74, 20)
        Me.txtAdjDno.TabIndex = 26
        Me.txtAdjDno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAdjDno.UpperCase = False
        '
        'txtDno
        '
        Me.txtDno.FormatNumber = True
        Me.txtDno.Location = New System.Drawing.Point(346, 19)
        Me.txtDno.Name = "txtDno"
        Me.txtDno.NavigationColumn = ""
        Me.txtDno.NavigationTable = ""
        Me.txtDno.NumericOnly = True
        Me.txtDno.Size = New System.Drawing.Size(74, 20)
        Me.txtDno.TabIndex = 25
        Me.txtDno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDno.UpperCase = False
        '
        'btnRef
        '
        Me.btnRef.Location = New System.Drawing.Point(645, 70)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(75, 23)
        Me.btnRef.TabIndex = 24
        Me.btnRef.Text = "Refresh"
        Me.btnRef.UseVisualStyleBackColor = True
        '
        'dtpTDate
        '
        Me.dtpTDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTDate.Location = New System.Drawing.Point(123, 45)
        Me.dtpTDate.Name = "dtpTDate"
        Me.dtpTDate.Size = New System.Drawing.Size(99, 20)
        Me.dtpTDate.TabIndex = 17
        '
        'dtpFDate
        '
        Me.dtpFDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFDate.Location = New System.Drawing.Point(123, 19)
        Me.dtpFDate.Name = "dtpFDate"
        Me.dtpFDate.Size = New System.Drawing.Size(99, 20)
        Me.dtpFDate.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "To Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "From Date"
        '
        'grdSlips
        '
        Me.grdSlips.AllowUserToAddRows = False
        Me.grdSlips.AllowUserToDeleteRows = False
        Me.grdSlips.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdSlips.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSlips.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlipNo, Me.Type, Me.DNO, Me.Date1, Me.RefNo, Me.salman, Me.person, Me.PhoneNo, Me.Amount, Me.Remarks, Me.adjdno, Me.adjdate, Me.Username, Me.stype, Me.approval})
        Me.grdSlips.Location = New System.Drawing.Point(12, 136)
        Me.grdSlips.Name = "grdSlips"
        Me.grdSlips.ReadOnly = True
        Me.grdSlips.RowHeadersWidth = 20
        Me.grdSlips.Size = New System.Drawing.Size(735, 328)
        Me.grdSlips.TabIndex = 1
        '
        'SlipNo
        '
        Me.SlipNo.DataPropertyName = "slipno"
        Me.SlipNo.HeaderText = "Slip No"
        Me.SlipNo.Name = "SlipNo"
        Me.SlipNo.ReadOnly = True
        '
        'Type
        '
        Me.Type.DataPropertyName = "type"
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        '
        'DNO
        '
        Me.DNO.DataPropertyName = "dno"
        Me.DNO.HeaderText = "Bill No."
        Me.DNO.Name = "DNO"
        Me.DNO.ReadOnly = True
        '
        'Date1
        '
        Me.Date1.DataPropertyName = "date"
        Me.Date1.HeaderText = "Date"
        Me.Date1.Name = "Date1"
        Me.Date1.ReadOnly = True
        '
        'RefNo
        '
        Me.RefNo.DataPropertyName = "refno"
        Me.RefNo.HeaderText = "Ref."
        Me.RefNo.Name = "RefNo"
        Me.RefNo.ReadOnly = True
        '
        'salman
        '
        Me.salman.DataPropertyName = "salman"
        Me.salman.HeaderText = "Sales Person"
        Me.salman.Name = "salman"
        Me.salman.ReadOnly = True
        '
        'person
        '
        Me.person.DataPropertyName = "person"
        Me.person.HeaderText = "Customer Name"
        Me.person.Name = "person"
        Me.person.ReadOnly = True
        '
        'PhoneNo
        '
        Me.PhoneNo.DataPropertyName = "phoneno"
        Me.PhoneNo.HeaderText = "Phone"
        Me.PhoneNo.Name = "PhoneNo"
        Me.PhoneNo.ReadOnly = True
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "amount"
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        '
        'Remarks
        '
        Me.Remarks.DataPropertyName = "remarks"
        Me.Remarks.HeaderText = "Remarks"
        Me.Remarks.Name = "Remarks"
        Me.Remarks.ReadOnly = True
        '
        'adjdno
        '
        Me.adjdno.DataPropertyName = "adjdno"
        Me.adjdno.HeaderText = "Adjusted Bill No."
        Me.adjdno.Name = "adjdno"
        Me.adjdno.ReadOnly = True
        '
        'adjdate
        '
        Me.adjdate.DataPropertyName = "adjdate"
        Me.adjdate.HeaderText = "Adjusted Date"
        Me.adjdate.Name = "adjdate"
        Me.adjdate.ReadOnly = True
        '
        'Username
        '
        Me.Username.DataPropertyName = "username"
        Me.Username.HeaderText = "User"
        Me.Username.Name = "Username"
        Me.Username.ReadOnly = True
        '
        'stype
        '
        Me.stype.DataPropertyName = "stype"
        Me.stype.HeaderText = "Payment Mode"
        Me.stype.Name = "stype"
        Me.stype.ReadOnly = True
        '
        'approval
        '
        Me.approval.DataPropertyName = "approval"
        Me.approval.HeaderText = "Approval #"
        Me.approval.Name = "approval"
        Me.approval.ReadOnly = True
        '
        'frmAdvancesList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 476)
        Me.Controls.Add(Me.grdSlips)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmAdvancesList"
        Me.Text = "Advances Listing"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdSlips, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpTDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRef As System.Windows.Forms.Button
    Friend WithEvents grdSlips As System.Windows.Forms.DataGridView
    Friend WithEvents txtPerson As NorvaRix.iTextBox
    Friend WithEvents txtAdjDno As NorvaRix.iTextBox
    Friend WithEvents txtDno As NorvaRix.iTextBox
    Friend WithEvents txtPhone As NorvaRix.iTextBox
    Friend WithEvents SlipNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Date1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents salman As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents person As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhoneNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents adjdno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents adjdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Username As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents approval As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
