<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class print_form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(print_form))
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Hist_print = New System.Windows.Forms.CheckBox
        Me.Missing_print = New System.Windows.Forms.CheckBox
        Me.MoT_print = New System.Windows.Forms.CheckBox
        Me.Season_ends_print = New System.Windows.Forms.CheckBox
        Me.Contact_print = New System.Windows.Forms.CheckBox
        Me.season_start_print = New System.Windows.Forms.CheckBox
        Me.Rallies_print = New System.Windows.Forms.CheckBox
        Me.rep_print = New System.Windows.Forms.CheckBox
        Me.Fuelling_print = New System.Windows.Forms.CheckBox
        Me.log_print = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 48)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Udskrivning af køretøjsoplysninger"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(555, 345)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(16, 254)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(137, 23)
        Me.CheckBox3.TabIndex = 10
        Me.CheckBox3.Text = "Filtrer på dato"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Location = New System.Drawing.Point(366, 292)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(173, 23)
        Me.DateTimePicker2.TabIndex = 9
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Location = New System.Drawing.Point(366, 254)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(173, 23)
        Me.DateTimePicker1.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(150, 292)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(210, 23)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Kun begivenheder til/med :"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(150, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(218, 21)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Kun begivenheder fra/med :"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(21, 19)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox2.TabIndex = 5
        Me.CheckBox2.Text = "Stamoplysninger"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(21, 69)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(170, 27)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Alle begivenheder"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox2.Controls.Add(Me.Hist_print)
        Me.GroupBox2.Controls.Add(Me.Missing_print)
        Me.GroupBox2.Controls.Add(Me.MoT_print)
        Me.GroupBox2.Controls.Add(Me.Season_ends_print)
        Me.GroupBox2.Controls.Add(Me.Contact_print)
        Me.GroupBox2.Controls.Add(Me.season_start_print)
        Me.GroupBox2.Controls.Add(Me.Rallies_print)
        Me.GroupBox2.Controls.Add(Me.rep_print)
        Me.GroupBox2.Controls.Add(Me.Fuelling_print)
        Me.GroupBox2.Controls.Add(Me.log_print)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(197, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(342, 189)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Hist_print
        '
        Me.Hist_print.AutoSize = True
        Me.Hist_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hist_print.Location = New System.Drawing.Point(174, 152)
        Me.Hist_print.Name = "Hist_print"
        Me.Hist_print.Size = New System.Drawing.Size(80, 20)
        Me.Hist_print.TabIndex = 16
        Me.Hist_print.Text = "History"
        Me.Hist_print.UseVisualStyleBackColor = True
        '
        'Missing_print
        '
        Me.Missing_print.AutoSize = True
        Me.Missing_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Missing_print.Location = New System.Drawing.Point(12, 152)
        Me.Missing_print.Name = "Missing_print"
        Me.Missing_print.Size = New System.Drawing.Size(127, 20)
        Me.Missing_print.TabIndex = 20
        Me.Missing_print.Text = "Missing To-do"
        Me.Missing_print.UseVisualStyleBackColor = True
        '
        'MoT_print
        '
        Me.MoT_print.AutoSize = True
        Me.MoT_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoT_print.Location = New System.Drawing.Point(174, 120)
        Me.MoT_print.Name = "MoT_print"
        Me.MoT_print.Size = New System.Drawing.Size(56, 20)
        Me.MoT_print.TabIndex = 19
        Me.MoT_print.Text = "MoT"
        Me.MoT_print.UseVisualStyleBackColor = True
        '
        'Season_ends_print
        '
        Me.Season_ends_print.AutoSize = True
        Me.Season_ends_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Season_ends_print.Location = New System.Drawing.Point(11, 120)
        Me.Season_ends_print.Name = "Season_ends_print"
        Me.Season_ends_print.Size = New System.Drawing.Size(119, 20)
        Me.Season_ends_print.TabIndex = 15
        Me.Season_ends_print.Text = "Season ends"
        Me.Season_ends_print.UseVisualStyleBackColor = True
        '
        'Contact_print
        '
        Me.Contact_print.AutoSize = True
        Me.Contact_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_print.Location = New System.Drawing.Point(174, 84)
        Me.Contact_print.Name = "Contact_print"
        Me.Contact_print.Size = New System.Drawing.Size(92, 20)
        Me.Contact_print.TabIndex = 18
        Me.Contact_print.Text = "Contacts"
        Me.Contact_print.UseVisualStyleBackColor = True
        '
        'season_start_print
        '
        Me.season_start_print.AutoSize = True
        Me.season_start_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.season_start_print.Location = New System.Drawing.Point(12, 84)
        Me.season_start_print.Name = "season_start_print"
        Me.season_start_print.Size = New System.Drawing.Size(127, 20)
        Me.season_start_print.TabIndex = 14
        Me.season_start_print.Text = "Season starts"
        Me.season_start_print.UseVisualStyleBackColor = True
        '
        'Rallies_print
        '
        Me.Rallies_print.AutoSize = True
        Me.Rallies_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rallies_print.Location = New System.Drawing.Point(174, 51)
        Me.Rallies_print.Name = "Rallies_print"
        Me.Rallies_print.Size = New System.Drawing.Size(74, 20)
        Me.Rallies_print.TabIndex = 17
        Me.Rallies_print.Text = "Rallies"
        Me.Rallies_print.UseVisualStyleBackColor = True
        '
        'rep_print
        '
        Me.rep_print.AutoSize = True
        Me.rep_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rep_print.Location = New System.Drawing.Point(12, 51)
        Me.rep_print.Name = "rep_print"
        Me.rep_print.Size = New System.Drawing.Size(81, 20)
        Me.rep_print.TabIndex = 13
        Me.rep_print.Text = "Repairs"
        Me.rep_print.UseVisualStyleBackColor = True
        '
        'Fuelling_print
        '
        Me.Fuelling_print.AutoSize = True
        Me.Fuelling_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fuelling_print.Location = New System.Drawing.Point(174, 22)
        Me.Fuelling_print.Name = "Fuelling_print"
        Me.Fuelling_print.Size = New System.Drawing.Size(84, 20)
        Me.Fuelling_print.TabIndex = 16
        Me.Fuelling_print.Text = "Fuelling"
        Me.Fuelling_print.UseVisualStyleBackColor = True
        '
        'log_print
        '
        Me.log_print.AutoSize = True
        Me.log_print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.log_print.Location = New System.Drawing.Point(12, 19)
        Me.log_print.Name = "log_print"
        Me.log_print.Size = New System.Drawing.Size(53, 20)
        Me.log_print.TabIndex = 12
        Me.log_print.Text = "Log"
        Me.log_print.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(21, 450)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 41)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(440, 450)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(136, 41)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Luk"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(229, 450)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(136, 41)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Page Setup"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'print_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumPurple
        Me.ClientSize = New System.Drawing.Size(601, 503)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "print_form"
        Me.Text = "print_form"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button

    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Hist_print As System.Windows.Forms.CheckBox
    Friend WithEvents MoT_print As System.Windows.Forms.CheckBox
    Friend WithEvents Contact_print As System.Windows.Forms.CheckBox
    Friend WithEvents Missing_print As System.Windows.Forms.CheckBox
    Friend WithEvents Season_ends_print As System.Windows.Forms.CheckBox
    Friend WithEvents season_start_print As System.Windows.Forms.CheckBox
    Friend WithEvents Rallies_print As System.Windows.Forms.CheckBox
    Friend WithEvents rep_print As System.Windows.Forms.CheckBox
    Friend WithEvents Fuelling_print As System.Windows.Forms.CheckBox
    Friend WithEvents log_print As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
