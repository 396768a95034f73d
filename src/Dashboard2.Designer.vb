<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnD4 = New System.Windows.Forms.Button()
        Me.btnD3 = New System.Windows.Forms.Button()
        Me.btnS02 = New System.Windows.Forms.Button()
        Me.btnD1 = New System.Windows.Forms.Button()
        Me.btnD8 = New System.Windows.Forms.Button()
        Me.btnD7 = New System.Windows.Forms.Button()
        Me.btnD6 = New System.Windows.Forms.Button()
        Me.btnD5 = New System.Windows.Forms.Button()
        Me.btnD12 = New System.Windows.Forms.Button()
        Me.btnD11 = New System.Windows.Forms.Button()
        Me.btnD10 = New System.Windows.Forms.Button()
        Me.btnD9 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnD4
        '
        Me.btnD4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD4.ForeColor = System.Drawing.Color.White
        Me.btnD4.Location = New System.Drawing.Point(619, 83)
        Me.btnD4.Name = "btnD4"
        Me.btnD4.Tag = "V01"
        Me.btnD4.Size = New System.Drawing.Size(164, 123)
        Me.btnD4.TabIndex = 7
        Me.btnD4.Text = "Visitors"
        Me.btnD4.UseVisualStyleBackColor = False
        '
        'btnD3
        '
        Me.btnD3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD3.ForeColor = System.Drawing.Color.White
        Me.btnD3.Location = New System.Drawing.Point(436, 83)
        Me.btnD3.Name = "btnD3"
        Me.btnD3.Tag = "S03"
        Me.btnD3.Size = New System.Drawing.Size(164, 123)
        Me.btnD3.TabIndex = 6
        Me.btnD3.Text = "Stock Move"
        Me.btnD3.UseVisualStyleBackColor = False
        '
        'btnS02
        '
        Me.btnS02.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnS02.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS02.ForeColor = System.Drawing.Color.White
        Me.btnS02.Location = New System.Drawing.Point(253, 83)
        Me.btnS02.Name = "btnS02"
        Me.btnS02.Size = New System.Drawing.Size(164, 123)
        Me.btnS02.TabIndex = 5
        Me.btnS02.Text = "Advance"
        Me.btnS02.UseVisualStyleBackColor = False
        '
        'btnD1
        '
        Me.btnD1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD1.ForeColor = System.Drawing.Color.White
        Me.btnD1.Location = New System.Drawing.Point(68, 83)
        Me.btnD1.Name = "btnD1"
        Me.btnD1.Tag = "S01"
        Me.btnD1.Size = New System.Drawing.Size(164, 123)
        Me.btnD1.TabIndex = 4
        Me.btnD1.Text = "Sales"
        Me.btnD1.UseVisualStyleBackColor = False
        '
        'btnD8
        '
        Me.btnD8.BackColor = System.Drawing.Color.Green
        Me.btnD8.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD8.ForeColor = System.Drawing.Color.White
        Me.btnD8.Location = New System.Drawing.Point(619, 240)
        Me.btnD8.Name = "btnD8"
        Me.btnD8.Tag = "M02"
        Me.btnD8.Size = New System.Drawing.Size(164, 123)
        Me.btnD8.TabIndex = 11
        Me.btnD8.Text = "Items"
        Me.btnD8.UseVisualStyleBackColor = False
        '
        'btnD7
        '
        Me.btnD7.BackColor = System.Drawing.Color.Olive
        Me.btnD7.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD7.ForeColor = System.Drawing.Color.White
        Me.btnD7.Location = New System.Drawing.Point(436, 240)
        Me.btnD7.Name = "btnD7"
        Me.btnD7.Tag = "M10"
        Me.btnD7.Size = New System.Drawing.Size(164, 123)
        Me.btnD7.TabIndex = 10
        Me.btnD7.Text = "Sales Persons"
        Me.btnD7.UseVisualStyleBackColor = False
        '
        'btnD6
        '
        Me.btnD6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnD6.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD6.ForeColor = System.Drawing.Color.White
        Me.btnD6.Location = New System.Drawing.Point(253, 240)
        Me.btnD6.Name = "btnD6"
        Me.btnD6.Tag = "M11"
        Me.btnD6.Size = New System.Drawing.Size(164, 123)
        Me.btnD6.TabIndex = 9
        Me.btnD6.Text = "Brand Items"
        Me.btnD6.UseVisualStyleBackColor = False
        '
        'btnD5
        '
        Me.btnD5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnD5.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD5.ForeColor = System.Drawing.Color.White
        Me.btnD5.Location = New System.Drawing.Point(68, 240)
        Me.btnD5.Name = "btnD5"
        Me.btnD5.Tag = "M04"
        Me.btnD5.Size = New System.Drawing.Size(164, 123)
        Me.btnD5.TabIndex = 8
        Me.btnD5.Text = "Brands"
        Me.btnD5.UseVisualStyleBackColor = False
        '
        'btnD12
        '
        Me.btnD12.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnD12.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD12.ForeColor = System.Drawing.Color.White
        Me.btnD12.Location = New System.Drawing.Point(619, 396)
        Me.btnD12.Name = "btnD12"
        Me.btnD12.Tag = "R12"
        Me.btnD12.Size = New System.Drawing.Size(164, 123)
        Me.btnD12.TabIndex = 15
        Me.btnD12.Text = "Barcode Printing"
        Me.btnD12.UseVisualStyleBackColor = False
        '
        'btnD11
        '
        Me.btnD11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnD11.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD11.ForeColor = System.Drawing.Color.White
        Me.btnD11.Location = New System.Drawing.Point(436, 396)
        Me.btnD11.Name = "btnD11"
        Me.btnD11.Tag = "R06"
        Me.btnD11.Size = New System.Drawing.Size(164, 123)
        Me.btnD11.TabIndex = 14
        Me.btnD11.Text = "User Sales"
        Me.btnD11.UseVisualStyleBackColor = False
        '
        'btnD10
        '
        Me.btnD10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnD10.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD10.ForeColor = System.Drawing.Color.White
        Me.btnD10.Location = New System.Drawing.Point(253, 396)
        Me.btnD10.Name = "btnD10"
        Me.btnD10.Tag = "R04"
        Me.btnD10.Size = New System.Drawing.Size(164, 123)
        Me.btnD10.TabIndex = 13
        Me.btnD10.Text = "Stocks"
        Me.btnD10.UseVisualStyleBackColor = False
        '
        'btnD9
        '
        Me.btnD9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnD9.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD9.ForeColor = System.Drawing.Color.White
        Me.btnD9.Location = New System.Drawing.Point(68, 396)
        Me.btnD9.Name = "btnD9"
        Me.btnD9.Tag = "R02"
        Me.btnD9.Size = New System.Drawing.Size(164, 123)
        Me.btnD9.TabIndex = 12
        Me.btnD9.Text = "Items Listing"
        Me.btnD9.UseVisualStyleBackColor = False
        '
        'Dashboard2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnD12)
        Me.Controls.Add(Me.btnD11)
        Me.Controls.Add(Me.btnD10)
        Me.Controls.Add(Me.btnD9)
        Me.Controls.Add(Me.btnD8)
        Me.Controls.Add(Me.btnD7)
        Me.Controls.Add(Me.btnD6)
        Me.Controls.Add(Me.btnD5)
        Me.Controls.Add(Me.btnD4)
        Me.Controls.Add(Me.btnD3)
        Me.Controls.Add(Me.btnS02)
        Me.Controls.Add(Me.btnD1)
        Me.Name = "Dashboard2"
        Me.Size = New System.Drawing.Size(851, 603)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnD4 As Windows.Forms.Button
    Friend WithEvents btnD3 As Windows.Forms.Button
    Friend WithEvents btnS02 As Windows.Forms.Button
    Friend WithEvents btnD1 As Windows.Forms.Button
    Friend WithEvents btnD8 As Windows.Forms.Button
    Friend WithEvents btnD7 As Windows.Forms.Button
    Friend WithEvents btnD6 As Windows.Forms.Button
    Friend WithEvents btnD5 As Windows.Forms.Button
    Friend WithEvents btnD12 As Windows.Forms.Button
    Friend WithEvents btnD11 As Windows.Forms.Button
    Friend WithEvents btnD10 As Windows.Forms.Button
    Friend WithEvents btnD9 As Windows.Forms.Button
End Class
