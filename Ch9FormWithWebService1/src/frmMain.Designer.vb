Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents dgrPublisher As System.Windows.Forms.DataGrid
    Friend WithEvents grpTax As System.Windows.Forms.GroupBox
    Friend WithEvents radFive As System.Windows.Forms.RadioButton
    Friend WithEvents radEight As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSalePrice As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCompute As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents radTen As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgrPublisher = New System.Windows.Forms.DataGrid()
        Me.grpTax = New System.Windows.Forms.GroupBox()
        Me.radFive = New System.Windows.Forms.RadioButton()
        Me.radEight = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSalePrice = New System.Windows.Forms.TextBox()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCompute = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.radTen = New System.Windows.Forms.RadioButton()
        CType(Me.dgrPublisher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTax.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgrPublisher
        '
        Me.dgrPublisher.DataMember = ""
        Me.dgrPublisher.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgrPublisher.Location = New System.Drawing.Point(8, 176)
        Me.dgrPublisher.Name = "dgrPublisher"
        Me.dgrPublisher.Size = New System.Drawing.Size(304, 136)
        Me.dgrPublisher.TabIndex = 10
        '
        'grpTax
        '
        Me.grpTax.Controls.Add(Me.radTen)
        Me.grpTax.Controls.Add(Me.radEight)
        Me.grpTax.Controls.Add(Me.radFive)
        Me.grpTax.Location = New System.Drawing.Point(120, 40)
        Me.grpTax.Name = "grpTax"
        Me.grpTax.Size = New System.Drawing.Size(88, 120)
        Me.grpTax.TabIndex = 6
        Me.grpTax.TabStop = False
        Me.grpTax.Text = "Tax options:"
        '
        'radFive
        '
        Me.radFive.Location = New System.Drawing.Point(16, 24)
        Me.radFive.Name = "radFive"
        Me.radFive.Size = New System.Drawing.Size(40, 24)
        Me.radFive.TabIndex = 0
        Me.radFive.Text = "5%"
        '
        'radEight
        '
        Me.radEight.Location = New System.Drawing.Point(16, 56)
        Me.radEight.Name = "radEight"
        Me.radEight.Size = New System.Drawing.Size(40, 24)
        Me.radEight.TabIndex = 1
        Me.radEight.Text = "8%"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sale price:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSalePrice
        '
        Me.txtSalePrice.Location = New System.Drawing.Point(8, 40)
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.TabIndex = 1
        Me.txtSalePrice.Text = ""
        '
        'txtDiscount
        '
        Me.txtDiscount.Location = New System.Drawing.Point(8, 88)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.TabIndex = 3
        Me.txtDiscount.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Discount:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCompute
        '
        Me.btnCompute.Location = New System.Drawing.Point(224, 48)
        Me.btnCompute.Name = "btnCompute"
        Me.btnCompute.TabIndex = 7
        Me.btnCompute.Text = "&Compute"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(224, 88)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "C&lear"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(8, 136)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.TabIndex = 5
        Me.txtTotal.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Total:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(224, 128)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "E&xit"
        '
        'radTen
        '
        Me.radTen.Location = New System.Drawing.Point(16, 88)
        Me.radTen.Name = "radTen"
        Me.radTen.Size = New System.Drawing.Size(48, 24)
        Me.radTen.TabIndex = 2
        Me.radTen.Text = "10%"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(320, 326)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnCompute)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDiscount)
        Me.Controls.Add(Me.txtSalePrice)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpTax)
        Me.Controls.Add(Me.dgrPublisher)
        Me.Name = "frmMain"
        Me.Text = "Chapter 9"
        CType(Me.dgrPublisher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTax.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
