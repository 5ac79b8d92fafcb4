<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class searchform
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
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.search_text = New System.Windows.Forms.TextBox
        Me.command1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.found_text = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.found_type = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.found_date = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.found_km = New System.Windows.Forms.Label
        Me.command2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Text = "Label10"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label10.Location = New System.Drawing.Point(12, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(660, 44)
        Me.Label10.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Text = "Label11"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label11.Location = New System.Drawing.Point(12, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(660, 24)
        Me.Label11.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Text = "Label1"
        Me.Label1.Location = New System.Drawing.Point(12, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 2
        '
        'search_text
        '
        Me.search_text.Location = New System.Drawing.Point(170, 100)
        Me.search_text.Name = "search_text"
        Me.search_text.Size = New System.Drawing.Size(300, 20)
        Me.search_text.TabIndex = 3
        '
        'command1
        '
        Me.command1.Text = "command1"
        Me.command1.Location = New System.Drawing.Point(480, 96)
        Me.command1.Name = "command1"
        Me.command1.Size = New System.Drawing.Size(180, 30)
        Me.command1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Text = "Label2"
        Me.Label2.Location = New System.Drawing.Point(12, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.TabIndex = 5
        '
        'found_text
        '
        Me.found_text.Multiline = True
        Me.found_text.ReadOnly = True
        Me.found_text.Location = New System.Drawing.Point(170, 140)
        Me.found_text.Name = "found_text"
        Me.found_text.Size = New System.Drawing.Size(490, 60)
        Me.found_text.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Text = "Label3"
        Me.Label3.Location = New System.Drawing.Point(12, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 7
        '
        'found_type
        '
        Me.found_type.Text = "found_type"
        Me.found_type.Location = New System.Drawing.Point(170, 213)
        Me.found_type.Name = "found_type"
        Me.found_type.Size = New System.Drawing.Size(300, 20)
        Me.found_type.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Text = "Label4"
        Me.Label4.Location = New System.Drawing.Point(12, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 9
        '
        'found_date
        '
        Me.found_date.Text = "found_date"
        Me.found_date.Location = New System.Drawing.Point(170, 243)
        Me.found_date.Name = "found_date"
        Me.found_date.Size = New System.Drawing.Size(300, 20)
        Me.found_date.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Text = "Label5"
        Me.Label5.Location = New System.Drawing.Point(12, 273)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.TabIndex = 11
        '
        'found_km
        '
        Me.found_km.Text = "found_km"
        Me.found_km.Location = New System.Drawing.Point(170, 273)
        Me.found_km.Name = "found_km"
        Me.found_km.Size = New System.Drawing.Size(300, 20)
        Me.found_km.TabIndex = 12
        '
        'command2
        '
        Me.command2.Text = "command2"
        Me.command2.Location = New System.Drawing.Point(480, 300)
        Me.command2.Name = "command2"
        Me.command2.Size = New System.Drawing.Size(180, 30)
        Me.command2.TabIndex = 13
        '
        'searchform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumPurple
        Me.CancelButton = Me.command2
        Me.ClientSize = New System.Drawing.Size(684, 345)
        Me.Text = "Search"
        Me.Controls.Add(Me.command2)
        Me.Controls.Add(Me.found_km)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.found_date)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.found_type)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.found_text)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.command1)
        Me.Controls.Add(Me.search_text)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Name = "searchform"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents search_text As System.Windows.Forms.TextBox
    Friend WithEvents command1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents found_text As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents found_type As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents found_date As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents found_km As System.Windows.Forms.Label
    Friend WithEvents command2 As System.Windows.Forms.Button
End Class
