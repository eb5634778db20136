' Declares the controls and shared state of a designer-generated Windows Forms form as a partial
' class, so its declarations combine at compile time with every other Partial all_forms part. The
' menu items and data grid are held in WithEvents fields, and a long run of Public fields lets
' other code read and write numeric and text values on a form instance.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class all_forms
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IContainer that components owned by the form can be added to; it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods subscribe to these menu items' events with Handles clauses instead
    ''' of AddHandler calls.
    ''' </summary>
    Friend WithEvents InfoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip3 As System.Windows.Forms.MenuStrip
    Friend WithEvents InfoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Grid whose five text-box columns are declared directly below as separate WithEvents fields.
    ''' </summary>
    Friend WithEvents NPK_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Public instance fields start at their type defaults until code assigns them: 0 for Integer
    ''' and Single, False for Boolean, and Nothing for String.
    ''' </summary>
    Public n_types As String
    Public n_rotation As Integer
    Public tillage As Integer
    Public i As Integer
    Public n_sol As Integer
    Public n_selected As Integer
    Public i_n_rotation As Integer
    Public i_alternative As Integer
    Public soil_analysis As Boolean
    Public P_conc_soil As Single
    Public K_conc_soil As Single
    Public cum_n As Single
    Public cum_p As Single
    Public cum_k As Single
    Public cum_n_rot As Single
    Public cum_p_rot As Single
    Public cum_k_rot As Single
    ''' <summary>
    ''' Three parallel groups of ten Single fields follow, with suffixes _i, _a and none, each using
    ''' the same ten ion-style prefixes in the same order; Single keeps only about seven significant
    ''' digits.
    ''' </summary>
    Public me_no3_i As Single
    Public me_h2po4_i As Single
    Public me_so4_i As Single
    Public me_hco3_i As Single
    Public me_cl_i As Single
    Public me_nh4_i As Single
    Public me_k_i As Single
    Public me_ca_i As Single
    Public me_mg_i As Single
    Public me_na_i As Single
    Public clh As Single
    Public me_no3_a As Single
    Public me_h2po4_a As Single
    Public me_so4_a As Single
    Public me_hco3_a As Single
    Public me_cl_a As Single
    Public me_nh4_a As Single
    Public me_k_a As Single
    Public me_ca_a As Single
    Public me_mg_a As Single
    Public me_na_a As Single
    Public qs As Single
    Public me_no3 As Single
    Public me_h2po4 As Single
    Public me_so4 As Single
    Public me_hco3 As Single
    Public me_cl As Single
    Public me_nh4 As Single
    Public me_k As Single
    Public me_ca As Single
    Public me_mg As Single
    Public me_na As Single
    Public str_cost As String
    Public str_ec As String
    Public sulfur As Single
    Public calcium As Single
    Public magnesium As Single
    Public ijk As Integer
    Public number_fertilizer_list As Integer
    Public klm2 As Integer
    Public icount As Integer
    Public itank As Integer
    Public iprod As Integer
    Public n_type_soil As Integer
    Public strategy As Integer
    Public n_crops As Integer
    Public som As Single
    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so this Bitmap can only be reached from code
    ''' inside all_forms.
    ''' </summary>
    Dim FormImage As Bitmap

    ''' <summary>
    ''' Bitmap field that also starts as Nothing and is reachable only from within the class.
    ''' </summary>
    Private mPrintBitMap As Bitmap
End Class
