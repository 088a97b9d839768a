<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.SkypeTheme1 = New InfoMotherboard_final.SkypeTheme
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SkypeAdvertisement1 = New InfoMotherboard_final.SkypeAdvertisement
        Me.SkypeButton1 = New InfoMotherboard_final.SkypeButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.SkypeButton2 = New InfoMotherboard_final.SkypeButton
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.SkypeTheme1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SkypeTheme1
        '
        Me.SkypeTheme1.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.SkypeTheme1.Colors = New InfoMotherboard_final.Bloom(-1) {}
        Me.SkypeTheme1.Controls.Add(Me.GroupBox1)
        Me.SkypeTheme1.Controls.Add(Me.Button1)
        Me.SkypeTheme1.Controls.Add(Me.GroupBox2)
        Me.SkypeTheme1.Customization = ""
        Me.SkypeTheme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SkypeTheme1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SkypeTheme1.Image = Nothing
        Me.SkypeTheme1.Location = New System.Drawing.Point(0, 0)
        Me.SkypeTheme1.Movable = True
        Me.SkypeTheme1.Name = "SkypeTheme1"
        Me.SkypeTheme1.NoRounding = False
        Me.SkypeTheme1.Sizable = True
        Me.SkypeTheme1.Size = New System.Drawing.Size(457, 479)
        Me.SkypeTheme1.SmartBounds = True
        Me.SkypeTheme1.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.SkypeTheme1.TabIndex = 0
        Me.SkypeTheme1.Text = "GalteMex"
        Me.SkypeTheme1.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.SkypeTheme1.Transparent = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.SkypeAdvertisement1)
        Me.GroupBox1.Controls.Add(Me.SkypeButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(50, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(348, 231)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GalteMex (v 1.0.0)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(45, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "A free tool by"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(130, 163)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(187, 13)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "www.boardinfo-tool.example"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(60, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(239, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Please click the button below to continue"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(64, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Free MotherBoard Detection Tool"
        '
        'SkypeAdvertisement1
        '
        Me.SkypeAdvertisement1.Colors = New InfoMotherboard_final.Bloom(-1) {}
        Me.SkypeAdvertisement1.Customization = ""
        Me.SkypeAdvertisement1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SkypeAdvertisement1.Image = Nothing
        Me.SkypeAdvertisement1.Location = New System.Drawing.Point(58, 27)
        Me.SkypeAdvertisement1.Name = "SkypeAdvertisement1"
        Me.SkypeAdvertisement1.NoRounding = False
        Me.SkypeAdvertisement1.Size = New System.Drawing.Size(234, 19)
        Me.SkypeAdvertisement1.TabIndex = 2
        Me.SkypeAdvertisement1.Text = "SkypeAdvertisement1"
        Me.SkypeAdvertisement1.Transparent = False
        '
        'SkypeButton1
        '
        Me.SkypeButton1.Colors = New InfoMotherboard_final.Bloom(-1) {}
        Me.SkypeButton1.Customization = ""
        Me.SkypeButton1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SkypeButton1.Image = Nothing
        Me.SkypeButton1.ImageAllignmentMode = InfoMotherboard_final.SkypeButton.AllignMode.Left
        Me.SkypeButton1.Location = New System.Drawing.Point(134, 99)
        Me.SkypeButton1.Name = "SkypeButton1"
        Me.SkypeButton1.NoRounding = False
        Me.SkypeButton1.Size = New System.Drawing.Size(83, 32)
        Me.SkypeButton1.TabIndex = 0
        Me.SkypeButton1.Text = "Get Details"
        Me.SkypeButton1.Text_Margin_Left = 0
        Me.SkypeButton1.Transparent = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(428, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.SkypeButton2)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 435)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Details"
        Me.GroupBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(139, 388)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Developed by"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(231, 388)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(187, 13)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.boardinfo-tool.example"
        '
        'SkypeButton2
        '
        Me.SkypeButton2.Colors = New InfoMotherboard_final.Bloom(-1) {}
        Me.SkypeButton2.Customization = ""
        Me.SkypeButton2.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SkypeButton2.Image = Nothing
        Me.SkypeButton2.ImageAllignmentMode = InfoMotherboard_final.SkypeButton.AllignMode.Left
        Me.SkypeButton2.Location = New System.Drawing.Point(16, 394)
        Me.SkypeButton2.Name = "SkypeButton2"
        Me.SkypeButton2.NoRounding = False
        Me.SkypeButton2.Size = New System.Drawing.Size(48, 32)
        Me.SkypeButton2.TabIndex = 1
        Me.SkypeButton2.Text = "Print"
        Me.SkypeButton2.Text_Margin_Left = 0
        Me.SkypeButton2.Transparent = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(16, 19)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(402, 368)
        Me.ListBox1.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 479)
        Me.Controls.Add(Me.SkypeTheme1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.SkypeTheme1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SkypeTheme1 As InfoMotherboard_final.SkypeTheme
    Friend WithEvents SkypeButton1 As InfoMotherboard_final.SkypeButton
    Friend WithEvents SkypeButton2 As InfoMotherboard_final.SkypeButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SkypeAdvertisement1 As InfoMotherboard_final.SkypeAdvertisement
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
