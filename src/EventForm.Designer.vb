<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EventForm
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.ev_type = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ev_date = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.ev_km = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ev_price = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ev_text = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.antal_det = New System.Windows.Forms.Label
        Me.command4 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.antal_urls = New System.Windows.Forms.Label
        Me.command5 = New System.Windows.Forms.Button
        Me.command1 = New System.Windows.Forms.Button
        Me.command3 = New System.Windows.Forms.Button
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
        Me.Label10.Size = New System.Drawing.Size(760, 44)
        Me.Label10.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Text = "Label11"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label11.Location = New System.Drawing.Point(12, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(760, 24)
        Me.Label11.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Text = "Label1"
        Me.Label1.Location = New System.Drawing.Point(12, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(760, 20)
        Me.Label1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Text = "Label2"
        Me.Label2.Location = New System.Drawing.Point(12, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.TabIndex = 3
        '
        'ev_type
        '
        Me.ev_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ev_type.Location = New System.Drawing.Point(170, 120)
        Me.ev_type.Name = "ev_type"
        Me.ev_type.Size = New System.Drawing.Size(250, 21)
        Me.ev_type.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Text = "Label3"
        Me.Label3.Location = New System.Drawing.Point(12, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 5
        '
        'ev_date
        '
        Me.ev_date.CustomFormat = "dd-MM-yyyy"
        Me.ev_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ev_date.Location = New System.Drawing.Point(170, 150)
        Me.ev_date.Name = "ev_date"
        Me.ev_date.Size = New System.Drawing.Size(250, 20)
        Me.ev_date.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Text = "Label4"
        Me.Label4.Location = New System.Drawing.Point(12, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 7
        '
        'ev_km
        '
        Me.ev_km.Location = New System.Drawing.Point(170, 180)
        Me.ev_km.Name = "ev_km"
        Me.ev_km.Size = New System.Drawing.Size(250, 20)
        Me.ev_km.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Text = "Label5"
        Me.Label5.Location = New System.Drawing.Point(12, 213)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.TabIndex = 9
        '
        'ev_price
        '
        Me.ev_price.Location = New System.Drawing.Point(170, 210)
        Me.ev_price.Name = "ev_price"
        Me.ev_price.Size = New System.Drawing.Size(250, 20)
        Me.ev_price.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Text = "Label6"
        Me.Label6.Location = New System.Drawing.Point(12, 243)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.TabIndex = 11
        '
        'ev_text
        '
        Me.ev_text.Multiline = True
        Me.ev_text.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ev_text.Location = New System.Drawing.Point(170, 240)
        Me.ev_text.Name = "ev_text"
        Me.ev_text.Size = New System.Drawing.Size(600, 120)
        Me.ev_text.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.Text = "Label7"
        Me.Label7.Location = New System.Drawing.Point(12, 383)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.TabIndex = 13
        '
        'antal_det
        '
        Me.antal_det.Text = "0"
        Me.antal_det.Location = New System.Drawing.Point(170, 383)
        Me.antal_det.Name = "antal_det"
        Me.antal_det.Size = New System.Drawing.Size(60, 20)
        Me.antal_det.TabIndex = 14
        '
        'command4
        '
        Me.command4.Text = "command4"
        Me.command4.Location = New System.Drawing.Point(240, 378)
        Me.command4.Name = "command4"
        Me.command4.Size = New System.Drawing.Size(200, 30)
        Me.command4.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.Text = "Label8"
        Me.Label8.Location = New System.Drawing.Point(12, 423)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.TabIndex = 16
        '
        'antal_urls
        '
        Me.antal_urls.Text = "0"
        Me.antal_urls.Location = New System.Drawing.Point(170, 423)
        Me.antal_urls.Name = "antal_urls"
        Me.antal_urls.Size = New System.Drawing.Size(60, 20)
        Me.antal_urls.TabIndex = 17
        '
        'command5
        '
        Me.command5.Text = "command5"
        Me.command5.Location = New System.Drawing.Point(240, 418)
        Me.command5.Name = "command5"
        Me.command5.Size = New System.Drawing.Size(200, 30)
        Me.command5.TabIndex = 18
        '
        'command1
        '
        Me.command1.Text = "command1"
        Me.command1.Location = New System.Drawing.Point(12, 470)
        Me.command1.Name = "command1"
        Me.command1.Size = New System.Drawing.Size(200, 30)
        Me.command1.TabIndex = 19
        '
        'command3
        '
        Me.command3.Text = "command3"
        Me.command3.Location = New System.Drawing.Point(290, 470)
        Me.command3.Name = "command3"
        Me.command3.Size = New System.Drawing.Size(200, 30)
        Me.command3.TabIndex = 20
        '
        'command2
        '
        Me.command2.Text = "command2"
        Me.command2.Location = New System.Drawing.Point(570, 470)
        Me.command2.Name = "command2"
        Me.command2.Size = New System.Drawing.Size(200, 30)
        Me.command2.TabIndex = 21
        '
        'EventForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumPurple
        Me.CancelButton = Me.command2
        Me.ClientSize = New System.Drawing.Size(784, 520)
        Me.Text = "Events"
        Me.Controls.Add(Me.command2)
        Me.Controls.Add(Me.command3)
        Me.Controls.Add(Me.command1)
        Me.Controls.Add(Me.command5)
        Me.Controls.Add(Me.antal_urls)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.command4)
        Me.Controls.Add(Me.antal_det)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ev_text)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ev_price)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ev_km)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ev_date)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ev_type)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Name = "EventForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ev_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ev_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ev_km As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ev_price As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ev_text As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents antal_det As System.Windows.Forms.Label
    Friend WithEvents command4 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents antal_urls As System.Windows.Forms.Label
    Friend WithEvents command5 As System.Windows.Forms.Button
    Friend WithEvents command1 As System.Windows.Forms.Button
    Friend WithEvents command3 As System.Windows.Forms.Button
    Friend WithEvents command2 As System.Windows.Forms.Button
End Class
