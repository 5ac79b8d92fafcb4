' Declares a Windows Forms form that holds its controls, a set of named DataTables, Integer
' counters and String flags as instance fields shared by the rest of the class. The control fields
' have no initializer, so they stay Nothing until assigned; the constructor calls
' InitializeComponent and does nothing else. The DataTables, by contrast, are created by field
' initializers, so they exist even before InitializeComponent runs. Dispose releases the
' components container and then hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class stamform
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The control fields are Friend, so any code in the same assembly can reach them. They are
    ''' WithEvents, so handlers declared with Handles clauses attach to whatever object the field
    ''' holds, and assigning a new control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents markmodel As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Regno As System.Windows.Forms.TextBox
    Friend WithEvents motorno As System.Windows.Forms.TextBox
    Friend WithEvents Gearboxno As System.Windows.Forms.TextBox
    Friend WithEvents Chasno As System.Windows.Forms.TextBox
    Friend WithEvents policeno As System.Windows.Forms.TextBox
    Friend WithEvents forsikname As System.Windows.Forms.TextBox
    Friend WithEvents kobspris As System.Windows.Forms.TextBox
    Friend WithEvents kmvkob As System.Windows.Forms.TextBox
    Friend WithEvents mineomkst As System.Windows.Forms.TextBox
    Friend WithEvents minekm As System.Windows.Forms.TextBox
    Friend WithEvents omkperkm As System.Windows.Forms.TextBox
    Friend WithEvents personomkst As System.Windows.Forms.TextBox
    Friend WithEvents aktvurd As System.Windows.Forms.TextBox
    Friend WithEvents maxdate As System.Windows.Forms.TextBox
    Friend WithEvents maxkm As System.Windows.Forms.TextBox
    Friend WithEvents kmseason As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents welcome1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents log_option As System.Windows.Forms.TabPage
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents weigth2 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents alertwhat1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents alertlastmilage1 As System.Windows.Forms.TextBox
    Friend WithEvents alertmilage1 As System.Windows.Forms.TextBox
    Friend WithEvents alertmonths1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents alertlastmilage2 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents alertmonths2 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents alertmilage2 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents alertwhat2 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar4 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These DateTimePicker fields carry DateTime values, unlike the TextBox fields above, which
    ''' carry only text.
    ''' </summary>
    Friend WithEvents forstreg As System.Windows.Forms.DateTimePicker
    Friend WithEvents kobdato As System.Windows.Forms.DateTimePicker
    Friend WithEvents alertlastdate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents alertlastdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GenopfriskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This field has no initializer, so it is Nothing until assigned. In VB, Nothing = "" is True,
    ''' so an empty-string test also matches it before it is set.
    ''' </summary>
    Private worker_date As String
    ''' <summary>
    ''' The flag starts as the string "N" rather than a Boolean, so code that reads it must compare
    ''' against the same string literal.
    ''' </summary>
    Private key_pressed As String = "N"


    ''' <summary>
    ''' Each form instance builds its own DataTables when the instance is created. The constructor
    ''' string becomes the table's TableName, so these names appear wherever the table is identified
    ''' by name, not by field.
    ''' </summary>
    Private dt_all As New DataTable("All")
    Private dt_rep As New DataTable("Rep")
    Private dt_season_start As New DataTable("Season_start")
    Private dt_season_slut As New DataTable("Season_slut")
    Private dt_mangler As New DataTable("Mangler")
    ''' <summary>
    ''' The is_there_ counters are Integers with no initializer, so each one reads 0 until something
    ''' assigns it.
    ''' </summary>
    Private is_there_mangler As Integer
    Private dt_tankning As New DataTable("Tanknng")
    Private dt_arrangement As New DataTable("Arrangement")
    Private dt_kontakt As New DataTable("Kontakt")
    Private is_there_kontakt As Integer
    Private dt_syn As New DataTable("Syn")
    Private dt_historie As New DataTable("Historie")
    Private is_there_historie As Integer
    Private dt_log As New DataTable("Log")
    ''' <summary>
    ''' Like key_pressed, this flag starts at "N". Code that reads it has to compare against the
    ''' same string values that other code stores.
    ''' </summary>
    Private error_flag As String = "N"

    Private is_there_tankning As Integer
    Private is_there_log As Integer
    Private is_there_rep As Integer
    Private is_there_season_slut As Integer
    Private is_there_season_start As Integer
    Private is_there_arrangement As Integer
    Private is_there_syn As Integer

    ''' <summary>
    ''' The three gem_key strings start as Nothing. An equality test against "" is True for all of
    ''' them until they are assigned.
    ''' </summary>
    Private gem_key1 As String
    Private gem_key2 As String
    Private gem_key3 As String

    ''' <summary>
    ''' Both strings start as Nothing. work_date is a separate field from worker_date, so a value
    ''' stored in one is not visible through the other.
    ''' </summary>
    Private resp_felt As String
    Private work_date As String

    ''' <summary>
    ''' The constructor calls only InitializeComponent. Any use of a control field from inside the
    ''' constructor has to come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing argument is True when Dispose is called explicitly and False when it runs
        ' from finalization; managed components are released only in the first case. The
        ' components field is tested for Nothing because it can be left unassigned, and calling
        ' Dispose on it then would throw NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on both paths, after the container has been released. It takes the
        ' same disposing argument, so the form's own cleanup still happens when this is called
        ' from finalization.
        MyBase.Dispose(disposing)
    End Sub
End Class
