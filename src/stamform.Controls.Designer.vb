Partial Class stamform
    Inherits System.Windows.Forms.Form

    Friend WithEvents rep_option As System.Windows.Forms.TabPage
    Friend WithEvents season_start_option As System.Windows.Forms.TabPage
    Friend WithEvents season_slut_option As System.Windows.Forms.TabPage
    Friend WithEvents mangler_option As System.Windows.Forms.TabPage
    Friend WithEvents tankning_option As System.Windows.Forms.TabPage
    Friend WithEvents arrangement_option As System.Windows.Forms.TabPage
    Friend WithEvents kontakt_option As System.Windows.Forms.TabPage
    Friend WithEvents syn_option As System.Windows.Forms.TabPage
    Friend WithEvents hist_option As System.Windows.Forms.TabPage
    Friend WithEvents alle_option As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_log As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents DataGridView_all As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_rep As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_season_start As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_season_slut As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_mangler As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_tankning As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_arrangement As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_kontakt As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_syn As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_historie As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents keyno3 As System.Windows.Forms.TextBox
    Friend WithEvents keyno2 As System.Windows.Forms.TextBox
    Friend WithEvents keyno1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents enginesize As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents enginetype As System.Windows.Forms.TextBox
    Friend WithEvents tyresize As System.Windows.Forms.TextBox
    Friend WithEvents performance As System.Windows.Forms.TextBox
    Friend WithEvents weigth1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
End Class
