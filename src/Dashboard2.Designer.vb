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
        Me.btnV01 = New System.Windows.Forms.Button()
        Me.btnS03 = New System.Windows.Forms.Button()
        Me.btnS02 = New System.Windows.Forms.Button()
        Me.btnS01 = New System.Windows.Forms.Button()
        Me.btnM02 = New System.Windows.Forms.Button()
        Me.btnM10 = New System.Windows.Forms.Button()
        Me.btnM11 = New System.Windows.Forms.Button()
        Me.btnM04 = New System.Windows.Forms.Button()
        Me.btnR12 = New System.Windows.Forms.Button()
        Me.btnR06 = New System.Windows.Forms.Button()
        Me.btnR04 = New System.Windows.Forms.Button()
        Me.btnR02 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnV01
        '
        Me.btnV01.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnV01.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnV01.ForeColor = System.Drawing.Color.White
        Me.btnV01.Location = New System.Drawing.Point(619, 83)
        Me.btnV01.Name = "btnV01"
        Me.btnV01.Size = New System.Drawing.Size(164, 123)
        Me.btnV01.TabIndex = 7
        Me.btnV01.Text = "Visitors"
        Me.btnV01.UseVisualStyleBackColor = False
        '
        'btnS03
        '
        Me.btnS03.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnS03.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS03.ForeColor = System.Drawing.Color.White
        Me.btnS03.Location = New System.Drawing.Point(436, 83)
        Me.btnS03.Name = "btnS03"
        Me.btnS03.Size = New System.Drawing.Size(164, 123)
        Me.btnS03.TabIndex = 6
        Me.btnS03.Text = "Stock Move"
        Me.btnS03.UseVisualStyleBackColor = False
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
        'btnS01
        '
        Me.btnS01.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnS01.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS01.ForeColor = System.Drawing.Color.White
        Me.btnS01.Location = New System.Drawing.Point(68, 83)
        Me.btnS01.Name = "btnS01"
        Me.btnS01.Size = New System.Drawing.Size(164, 123)
        Me.btnS01.TabIndex = 4
        Me.btnS01.Text = "Sales"
        Me.btnS01.UseVisualStyleBackColor = False
        '
        'btnM02
        '
        Me.btnM02.BackColor = System.Drawing.Color.Green
        Me.btnM02.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnM02.ForeColor = System.Drawing.Color.White
        Me.btnM02.Location = New System.Drawing.Point(619, 240)
        Me.btnM02.Name = "btnM02"
        Me.btnM02.Size = New System.Drawing.Size(164, 123)
        Me.btnM02.TabIndex = 11
        Me.btnM02.Text = "Items"
        Me.btnM02.UseVisualStyleBackColor = False
        '
        'btnM10
        '
        Me.btnM10.BackColor = System.Drawing.Color.Olive
        Me.btnM10.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnM10.ForeColor = System.Drawing.Color.White
        Me.btnM10.Location = New System.Drawing.Point(436, 240)
        Me.btnM10.Name = "btnM10"
        Me.btnM10.Size = New System.Drawing.Size(164, 123)
        Me.btnM10.TabIndex = 10
        Me.btnM10.Text = "Sales Persons"
        Me.btnM10.UseVisualStyleBackColor = False
        '
        'btnM11
        '
        Me.btnM11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnM11.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnM11.ForeColor = System.Drawing.Color.White
        Me.btnM11.Location = New System.Drawing.Point(253, 240)
        Me.btnM11.Name = "btnM11"
        Me.btnM11.Size = New System.Drawing.Size(164, 123)
        Me.btnM11.TabIndex = 9
        Me.btnM11.Text = "Brand Items"
        Me.btnM11.UseVisualStyleBackColor = False
        '
        'btnM04
        '
        Me.btnM04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnM04.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnM04.ForeColor = System.Drawing.Color.White
        Me.btnM04.Location = New System.Drawing.Point(68, 240)
        Me.btnM04.Name = "btnM04"
        Me.btnM04.Size = New System.Drawing.Size(164, 123)
        Me.btnM04.TabIndex = 8
        Me.btnM04.Text = "Brands"
        Me.btnM04.UseVisualStyleBackColor = False
        '
        'btnR12
        '
        Me.btnR12.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnR12.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR12.ForeColor = System.Drawing.Color.White
        Me.btnR12.Location = New System.Drawing.Point(619, 396)
        Me.btnR12.Name = "btnR12"
        Me.btnR12.Size = New System.Drawing.Size(164, 123)
        Me.btnR12.TabIndex = 15
        Me.btnR12.Text = "Barcode Printing"
        Me.btnR12.UseVisualStyleBackColor = False
        '
        'btnR06
        '
        Me.btnR06.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnR06.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR06.ForeColor = System.Drawing.Color.White
        Me.btnR06.Location = New System.Drawing.Point(436, 396)
        Me.btnR06.Name = "btnR06"
        Me.btnR06.Size = New System.Drawing.Size(164, 123)
        Me.btnR06.TabIndex = 14
        Me.btnR06.Text = "User Sales"
        Me.btnR06.UseVisualStyleBackColor = False
        '
        'btnR04
        '
        Me.btnR04.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnR04.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR04.ForeColor = System.Drawing.Color.White
        Me.btnR04.Location = New System.Drawing.Point(253, 396)
        Me.btnR04.Name = "btnR04"
        Me.btnR04.Size = New System.Drawing.Size(164, 123)
        Me.btnR04.TabIndex = 13
        Me.btnR04.Text = "Stocks"
        Me.btnR04.UseVisualStyleBackColor = False
        '
        'btnR02
        '
        Me.btnR02.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnR02.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR02.ForeColor = System.Drawing.Color.White
        Me.btnR02.Location = New System.Drawing.Point(68, 396)
        Me.btnR02.Name = "btnR02"
        Me.btnR02.Size = New System.Drawing.Size(164, 123)
        Me.btnR02.TabIndex = 12
        Me.btnR02.Text = "Items Listing"
        Me.btnR02.UseVisualStyleBackColor = False
        '
        'Dashboard2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnR12)
        Me.Controls.Add(Me.btnR06)
        Me.Controls.Add(Me.btnR04)
        Me.Controls.Add(Me.btnR02)
        Me.Controls.Add(Me.btnM02)
        Me.Controls.Add(Me.btnM10)
        Me.Controls.Add(Me.btnM11)
        Me.Controls.Add(Me.btnM04)
        Me.Controls.Add(Me.btnV01)
        Me.Controls.Add(Me.btnS03)
        Me.Controls.Add(Me.btnS02)
        Me.Controls.Add(Me.btnS01)
        Me.Name = "Dashboard2"
        Me.Size = New System.Drawing.Size(851, 603)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnV01 As Windows.Forms.Button
    Friend WithEvents btnS03 As Windows.Forms.Button
    Friend WithEvents btnS02 As Windows.Forms.Button
    Friend WithEvents btnS01 As Windows.Forms.Button
    Friend WithEvents btnM02 As Windows.Forms.Button
    Friend WithEvents btnM10 As Windows.Forms.Button
    Friend WithEvents btnM11 As Windows.Forms.Button
    Friend WithEvents btnM04 As Windows.Forms.Button
    Friend WithEvents btnR12 As Windows.Forms.Button
    Friend WithEvents btnR06 As Windows.Forms.Button
    Friend WithEvents btnR04 As Windows.Forms.Button
    Friend WithEvents btnR02 As Windows.Forms.Button
End Class
