<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class all_forms
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets its events be handled with Handles clauses. Assigning a different
    ''' control to the field moves those handlers to the new control, and setting it to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents Button4 As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents strat As CheckedListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents OrgMat As NumericUpDown
    Friend WithEvents CheckBox1 As CheckBox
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
    ''' <summary>
    ''' Renaming any of these column fields breaks every Handles clause and designer reference that
    ''' uses the old name.
    ''' </summary>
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
    Friend WithEvents Check_burn As DataGridViewCheckBoxColumn

    ''' <summary>
    ''' The array fields declared from here on hold Nothing until they are ReDim'd or assigned.
    ''' Reading Length or indexing one before that throws a NullReferenceException, and UBound does
    ''' the same.
    ''' </summary>
    Public type_name() As String
    Public n_types As String
    Public lname() As String
    Public latin_name() As String
    Public crops_per_type() As Integer
    Public n_rotation As Integer
    Public tillage As Integer
    Public n_crop_rot() As Integer
    Public burning() As Integer
    ''' <summary>
    ''' Being a form-level field, i keeps its value between calls and is shared by every member of
    ''' the form that uses it. A method that changes it also changes it for any caller using it at
    ''' the time.
    ''' </summary>
    Public i As Integer
    Public cv() As Integer
    Public ind_f() As Integer
    Public incorporate() As Integer
    Public incorporate_b() As Integer
    Public i_n_rotation As Integer
    Public crop_rot() As String
    Public name_crop() As String
    Public type_crop() As String
    Public harvested() As String
    Public residue() As String
    Public crop_type() As String
    Public crop_name() As String
    Public vs() As String
    ''' <summary>
    ''' The default is False until something sets it.
    ''' </summary>
    Public soil_analysis As Boolean
    Public N_min() As Single
    Public N_max() As Single
    Public hi_est() As Single
    Public fres_est() As Single
    ''' <summary>
    ''' Single fields default to zero and keep about seven significant digits. Large sums can
    ''' therefore lose their smaller terms.
    ''' </summary>
    Public ib_y As Single
    Public ib_r As Single
    Public u1 As Single
    Public u2 As Single
    Public u3 As Single
    Public delta_f As Single
    Public nlossp As Single
    Public orgc As Single
    Public mw_p As Single
    Public mw_k As Single
    Public mw_ca As Single
    Public mw_mg As Single
    Public icase As Integer
    Public P_conc_soil As Single
    Public K_conc_soil As Single
    Public fnac1 As Single
    Public fnac2 As Single
    Public n_type_soil As Integer
    Public N_fix_code() As Integer
    Public n_fix_c() As Integer
    Public strategy As Integer
    Public n_crops As Integer
    Public dm_h() As Single
    Public dm_r() As Single
    Public n_h() As Single
    Public p_h() As Single
    Public k_h() As Single
    Public n_r() As Single
    Public p_r() As Single
    Public k_r() As Single
    Public som As Single
    Public mg_h() As Single
    Public ca_h() As Single
    Public s_h() As Single
    Public mg_r() As Single
    Public ca_r() As Single
    Public s_r() As Single
    Public cn() As Single
    Public cp() As Single
    Public ck() As Single
    Public cca() As Single
    Public cmg() As Single
    Public cs() As Single
    Public cnz() As Single
    Public cpz() As Single
    Public ckz() As Single
    Public ccaz() As Single
    Public cmgz() As Single
    Public csz() As Single
    Public price_fertz() As Single
    ''' <summary>
    ''' These running totals start at zero only when the form instance is created. Nothing in this
    ''' declaration resets them, so a repeated calculation keeps whatever was left in them.
    ''' </summary>
    Public cum_n As Single
    Public cum_p As Single
    Public cum_k As Single
    Public cum_n_rot As Single
    Public cum_p_rot As Single
    Public cum_k_rot As Single
    Public cec As Single
    Public type_fert() As Integer
    Public type_fertz() As Integer
    ''' <summary>
    ''' numf and order are two-dimensional. ReDim Preserve can resize only their second dimension;
    ''' changing the first drops the contents.
    ''' </summary>
    Public numf(,) As Integer
    Public ijk As Integer
    Public number_fertilizer_list As Integer
    Public order(,) As Integer
    Public hpern() As Integer
    Public limeperq() As Integer
    Public jl As Integer
    Public organic_code() As Integer
    Public name_fert() As String
    Public name_fertz() As String
    Public fertil() As String
    Public ydm As Single
    Public rdm As Single
    Public harvest_index As Single
    Public fresfield As Single
    Public ece As Single
    Public sum_h As Single
    Public delta_h() As Single
    Public sum_n As Single
    Public n_leach As Single
    Public frac_fix As Single
    Public sum_l As Single
    Public frac_nh4() As Single
    Public sum_pf As Single
    Public sum_kf As Single
End Class
