<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.File1 = New System.Windows.Forms.ListBox
        Me.Command3 = New System.Windows.Forms.Button
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.udigen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GenopfriskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VisDokToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FutureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.demandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÅbenKøretøjToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SletKøretøjToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'File1
        '
        Me.File1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File1.FormattingEnabled = True
        Me.File1.ItemHeight = 24
        Me.File1.Location = New System.Drawing.Point(16, 257)
        Me.File1.Name = "File1"
        Me.File1.Size = New System.Drawing.Size(459, 244)
        Me.File1.TabIndex = 0
        '
        'Command3
        '
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.Location = New System.Drawing.Point(359, 585)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(116, 29)
        Me.Command3.TabIndex = 1
        Me.Command3.Text = "&Opret"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = New System.Drawing.Point(16, 550)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(459, 29)
        Me.Text1.TabIndex = 2
        '
        'udigen
        '
        Me.udigen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.udigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udigen.Location = New System.Drawing.Point(596, 585)
        Me.udigen.Name = "udigen"
        Me.udigen.Size = New System.Drawing.Size(123, 29)
        Me.udigen.TabIndex = 3
        Me.udigen.Text = "&Afslut"
        Me.udigen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 504)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(404, 52)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Eller du kan oprette et nyt køretøj ved at indtaste et navn og klikke på Opret-kn" & _
            "appen :"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1028, 33)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "KlassikerLog"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1028, 40)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "En elektronisk kørebog designet til klassiske køretøjer ."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(592, 628)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(243, 24)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Denne kopi er licenceret til :"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(592, 652)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(299, 63)
        Me.Label6.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(181, 628)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(281, 24)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Skrevet af Jens Holm 2006"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(463, 75)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Du kan enten vælge et eksisterende køretøj ved at dobbelt-klikke på det i listen." & _
            " Enkelt-klik vil vise det billede, der er lagt ind på de enkelte køretøjer:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupToolStripMenuItem, Me.GenopfriskToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1028, 24)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.SetupToolStripMenuItem.Text = "&Opsætning"
        '
        'GenopfriskToolStripMenuItem
        '
        Me.GenopfriskToolStripMenuItem.Name = "GenopfriskToolStripMenuItem"
        Me.GenopfriskToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.GenopfriskToolStripMenuItem.Text = "&Genopfrisk"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OmToolStripMenuItem, Me.VisDokToolStripMenuItem, Me.FutureToolStripMenuItem, Me.demandsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.HelpToolStripMenuItem.Text = "&Hjælp"
        '
        'OmToolStripMenuItem
        '
        Me.OmToolStripMenuItem.Name = "OmToolStripMenuItem"
        Me.OmToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.OmToolStripMenuItem.Text = "Om programmet"
        '
        'VisDokToolStripMenuItem
        '
        Me.VisDokToolStripMenuItem.Name = "VisDokToolStripMenuItem"
        Me.VisDokToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.VisDokToolStripMenuItem.Text = "vis dok"
        '
        'FutureToolStripMenuItem
        '
        Me.FutureToolStripMenuItem.Name = "FutureToolStripMenuItem"
        Me.FutureToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FutureToolStripMenuItem.Text = "&Fremtiden"
        '
        'demandsToolStripMenuItem
        '
        Me.demandsToolStripMenuItem.Name = "demandsToolStripMenuItem"
        Me.demandsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.demandsToolStripMenuItem.Text = "&Systemkrav"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.ExitToolStripMenuItem.Text = "&Afslut"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÅbenKøretøjToolStripMenuItem, Me.SletKøretøjToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(148, 48)
        '
        'ÅbenKøretøjToolStripMenuItem
        '
        Me.ÅbenKøretøjToolStripMenuItem.Name = "ÅbenKøretøjToolStripMenuItem"
        Me.ÅbenKøretøjToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ÅbenKøretøjToolStripMenuItem.Text = "Åben køretøj"
        '
        'SletKøretøjToolStripMenuItem
        '
        Me.SletKøretøjToolStripMenuItem.Name = "SletKøretøjToolStripMenuItem"
        Me.SletKøretøjToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.SletKøretøjToolStripMenuItem.Text = "Slet køretøj"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.cross
        Me.PictureBox2.Location = New System.Drawing.Point(11, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(45, 36)
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(542, 248)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(459, 253)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 16)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Placering af data :"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(16, 140)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 23)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "Gennemse"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(237, 652)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(236, 29)
        Me.TextBox1.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(161, 652)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 32)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = " E-mail :  "
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(39, 684)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(436, 37)
        Me.LinkLabel1.TabIndex = 29
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.MediumPurple
        Me.CancelButton = Me.udigen
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.udigen)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.File1)
        Me.Controls.Add(Me.Command3)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "Main"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents File1 As System.Windows.Forms.ListBox
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents udigen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisDokToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FutureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents demandsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÅbenKøretøjToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SletKøretøjToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GenopfriskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
