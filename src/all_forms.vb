<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class all_forms

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Pages that are not selected keep their controls and values, so code can read or fill grids
    ''' on any tab whichever page the user is viewing.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents Button4 As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents ListBox2 As ListBox
    ''' <summary>
    ''' A CheckedListBox keeps checked state apart from selection. CheckedItems and CheckedIndices
    ''' list the ticked entries, while SelectedIndex only gives the highlighted row, which need not
    ''' be ticked.
    ''' </summary>
    Friend WithEvents strat As CheckedListBox
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' A NumericUpDown returns its Value as Decimal. Setting Value below Minimum or above Maximum
    ''' throws ArgumentOutOfRangeException, so values coming from elsewhere must be within range
    ''' before they are assigned.
    ''' </summary>
    Friend WithEvents OrgMat As NumericUpDown
    Friend WithEvents CheckBox1 As CheckBox
    ''' <summary>
    ''' By default a DataGridView lets users add rows, and its last row is then an empty new-row
    ''' placeholder whose cells hold Nothing. Loops over Rows have to skip it or handle the empty
    ''' cells.
    ''' </summary>
    Friend WithEvents Crop_info As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents K_soil As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents P_soil As NumericUpDown
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents PictureBox2b As PictureBox
    Friend WithEvents Button4b As Button
    Friend WithEvents Option_NPK As CheckBox
    Friend WithEvents Label2b As Label
    Friend WithEvents Label1b As Label
    Friend WithEvents Button3b As Button
    Friend WithEvents fert_info As DataGridView
    Friend WithEvents listbox_selectedb As ListBox
    Friend WithEvents dgv1 As DataGridView
    ''' <summary>
    ''' A single ToolTip component holds the hint text for many controls, with one text stored per
    ''' control by SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents climate_clb As CheckedListBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ph_nad As NumericUpDown
    Friend WithEvents Label7 As Label
    Friend WithEvents CEC_nad As NumericUpDown
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Button7 As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents dgv6 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents dgv4 As DataGridView
    Friend WithEvents Button5b As Button
    Friend WithEvents Label3b As Label
    Friend WithEvents dgv2 As DataGridView
    Friend WithEvents DataGridView_result As DataGridView
    Friend WithEvents Button1b As Button
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Button8 As Button
    Friend WithEvents Label11 As Label
    ''' <summary>
    ''' Like the other grids on this form, this one is reached through a Friend WithEvents field, so
    ''' any code in the same assembly that holds the form can read or change its cells.
    ''' </summary>
    Friend WithEvents n_loss_pc As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents InfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents soil_type_num_cb As ComboBox
    Friend WithEvents P_method_cb As ComboBox
    Friend WithEvents ComboBox_fertilizers As ComboBox
    Friend WithEvents MenuStrip2 As MenuStrip
    Friend WithEvents InfoToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents MenuStrip3 As MenuStrip
    Friend WithEvents InfoToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents Label5 As Label
    Friend WithEvents nno3_nad As NumericUpDown
    Friend WithEvents P_bal As DataGridViewTextBoxColumn
    Friend WithEvents K_bal As DataGridViewTextBoxColumn
    Friend WithEvents Ca_bal As DataGridViewTextBoxColumn
    Friend WithEvents Mg_bal As DataGridViewTextBoxColumn
    Friend WithEvents S_bal As DataGridViewTextBoxColumn
    Friend WithEvents Fertilizer As DataGridViewTextBoxColumn
    Friend WithEvents price As DataGridViewTextBoxColumn
    Friend WithEvents N_fert As DataGridViewTextBoxColumn
    Friend WithEvents P_fert As DataGridViewTextBoxColumn
    Friend WithEvents K_fert As DataGridViewTextBoxColumn
    Friend WithEvents Ca_fert As DataGridViewTextBoxColumn
    Friend WithEvents Mg_fert As DataGridViewTextBoxColumn
    Friend WithEvents S_fert As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A checkbox cell's Value stays Nothing until it is set. In Visual Basic, CBool(Nothing) gives
    ''' False, but a DBNull value would throw when converted.
    ''' </summary>
    Friend WithEvents check_incorporate As DataGridViewCheckBoxColumn
    Friend WithEvents Cropx As DataGridViewTextBoxColumn
    Friend WithEvents Fertilizer0 As DataGridViewTextBoxColumn
    Friend WithEvents Rate_fertilizer0 As DataGridViewTextBoxColumn
    Friend WithEvents Fertilizer1 As DataGridViewTextBoxColumn
    Friend WithEvents Rate_fertilizer1 As DataGridViewTextBoxColumn
    Friend WithEvents Fertilizer2 As DataGridViewTextBoxColumn
    Friend WithEvents Rate_fertilizer2 As DataGridViewTextBoxColumn
    Friend WithEvents Fertilizer3 As DataGridViewTextBoxColumn
    Friend WithEvents Rate_fertilizer3 As DataGridViewTextBoxColumn
    Friend WithEvents cost As DataGridViewTextBoxColumn
    Friend WithEvents Crop As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents N_rate As DataGridViewTextBoxColumn
    Friend WithEvents P_rate As DataGridViewTextBoxColumn
    Friend WithEvents K_rate As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Crop_in_rot As DataGridViewTextBoxColumn
    Friend WithEvents Yield As DataGridViewTextBoxColumn
    Friend WithEvents CV_yield As DataGridViewTextBoxColumn
    Friend WithEvents HI As DataGridViewTextBoxColumn
    Friend WithEvents residues As DataGridViewTextBoxColumn
    Friend WithEvents N As DataGridViewTextBoxColumn
    Friend WithEvents P As DataGridViewTextBoxColumn
    Friend WithEvents K As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The note on check_incorporate holds here as well: unticked rows may hold Nothing rather than
    ''' False.
    ''' </summary>
    Friend WithEvents Check_burn As DataGridViewCheckBoxColumn

    ''' <summary>
    ''' A String field starts as Nothing, not as text, until code assigns it.
    ''' </summary>
    Public n_types As String
    ''' <summary>
    ''' These Public fields are instance state that every method of the form and any outside code
    ''' holding the form can read and overwrite. Values carry over between event handlers for as
    ''' long as the form instance lives.
    ''' </summary>
    Public n_rotation As Integer
    Public tillage As Integer
    ''' <summary>
    ''' A single Public counter is shared by every method of this instance. If one method loops with
    ''' it and calls another method that also loops with it, the outer loop's position is
    ''' overwritten.
    ''' </summary>
    Public i As Integer
    Public i_n_rotation As Integer
    ''' <summary>
    ''' This starts False until code sets it.
    ''' </summary>
    Public soil_analysis As Boolean
    ''' <summary>
    ''' Single holds about seven significant decimal digits, so values copied into these fields from
    ''' Decimal NumericUpDown values or Double results may lose digits.
    ''' </summary>
    Public ib_y As Single
    Public ib_r As Single
    Public u1 As Single
    Public u2 As Single
    Public u3 As Single
    Public delta_f As Single
    Public nlossp As Single
    Public orgc As Single
    Public icase As Integer
    Public P_conc_soil As Single
    Public K_conc_soil As Single
    Public fnac1 As Single
    Public fnac2 As Single
    ''' <summary>
    ''' Integer fields start at 0. If n_crops is still 0 when used as a divisor, the / operator
    ''' gives Infinity or NaN as a Double with no error, while the \ operator throws
    ''' DivideByZeroException.
    ''' </summary>
    Public n_type_soil As Integer
    Public strategy As Integer
    Public n_crops As Integer
    Public som As Single
    ''' <summary>
    ''' These running totals start at zero only when the form instance is created. Nothing in this
    ''' declaration resets them, so a repeated calculation keeps whatever was left in them.
    ''' </summary>
    Public cum_n As Single
    ''' <summary>
    ''' Adding in Single drifts: adding 0.1 ten times gives 1.0000001, not 1. Long runs of additions
    ''' into these totals collect such residues.
    ''' </summary>
    Public cum_p As Single
    Public cum_k As Single
    Public cum_n_rot As Single
    Public cum_p_rot As Single
    Public cum_k_rot As Single
    Public cec As Single
    Public ijk As Integer
    ''' <summary>
    ''' When this is 0, a loop written as For x = 0 To number_fertilizer_list - 1 runs zero times,
    ''' because the upper bound is -1.
    ''' </summary>
    Public number_fertilizer_list As Integer
    Public jl As Integer
    Public ydm As Single
    Public rdm As Single
    Public harvest_index As Single
    Public fresfield As Single
    Public ece As Single
    Public sum_h As Single
    Public sum_n As Single
    ''' <summary>
    ''' Like the other Single fields, this keeps whatever value it was last given until code assigns
    ''' it again.
    ''' </summary>
    Public n_leach As Single
    Public frac_fix As Single
    Public sum_l As Single
    Public sum_pf As Single
    ''' <summary>
    ''' Because these sums are Single, an exact test such as sum = 0 holds reliably only when
    ''' nothing was ever added. After additions and subtractions that should cancel, rounding can
    ''' leave a tiny non-zero remainder.
    ''' </summary>
    Public sum_kf As Single
End Class
