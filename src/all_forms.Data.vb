Option Strict Off
Option Explicit On
Partial Public Class all_forms
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            ' components is Nothing when the designer added none; it is only disposed from
            ' Dispose, not from the finalizer.
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(Disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#End Region


    ''Now here are all the variables

    '1. Subroutine dat2 -- crop and residue characteristics and array numf' also soil type and soil fertility data and arrays n_fix_c, clay, sand, CEC_typ, and factor_option_P
    'and arrays for soil texture names, lname, and latin_name for crop names, N_min, N_max
    ' soil textures

    Public crops_per_type(90)As Integer, n_crop_rot(20)As Integer, type_name(90)As String, numf(10, 500)As Integer
    Public order(300, 300)As Integer
    Public lname(20)As String, latin_name(900)As String, N_fix_code(200)As Integer, N_min(200)As Single, N_max(200)As Single,
       dm_h(200)As Single, dm_r(200)As Single, cv(200)As Integer, hi_est(200)As Single, fres_est(200)As Single, burning(20)As Integer
    Public name_crop(200)As String, type_crop(200)As String, harvested(200)As String, residue(200)As String, crop_type(20)As String, crop_name(20)As String
    Public n_fix_c(20)As Integer, n_h(200)As Single, p_h(200)As Single, k_h(200)As Single
    Public n_r(200)As Single, p_r(200)As Single, k_r(200)As Single, mg_h(200)As Single, ca_h(200)As Single, s_h(200)As Single
    Public mg_r(200)As Single, ca_r(200)As Single, s_r(200)As Single
    Public delta_h(20)As Single

    ''' <summary>
    ''' Molar masses in g/mol, for converting between element and compound amounts.
    ''' </summary>
    Public mw_n As Single = 14.0, mw_p As Single = 31.0, mw_k As Single = 39.1, mw_ca As Single = 40.08, mw_mg As Single = 24.3
    Public mw_s As Single = 32.0

    ''' <summary>
    ''' drain, clay, sand and CEC_typ each hold seven values (index 0 is zero), matching
    ''' soil_textures indices 0 to 6; keep all four the same length.
    ''' </summary>
    Public drain() As Single = {0.0, 5.0, 4.0, 3.0, 3.0, 2.0, 1.0}
    Public clay() As Single = {0.0, 3.0, 10.0, 18.0, 15.0, 34.0, 60.0}
    Public sand() As Single = {0.0, 92.0, 65.0, 42.0, 20.0, 32.0, 20.0}

    Public CEC_typ() As Single = {0.0, 30.0, 75.0, 100.0, 80.0, 220.0, 300.0}
    ''' <summary>
    ''' This table has twelve entries, indices 0 to 11, so it does not line up with the soil texture
    ''' arrays.
    ''' </summary>
    Public factor_option_P() As Single = {1.0, 0.2, 0.36, 0.47, 0.48, 0.49, 0.52, 1.5, 1.6, 3.8, 15.0, 25.0}
    Public soil_textures(6) As String

    ''' <summary>
    ''' These share upper bound 20 with crop_rot; change them together.
    ''' </summary>
    Public n_harv(20) As Single, P_harv(20) As Single, k_harv(20) As Single, n_res(20) As Single, P_res(20) As Single, k_res(20) As Single
    Public y(20) As Single, h_i(20) As Single, fres(20) As Single, dmh(20) As Single, dmr(20) As Single, n_x(20) As Single, n_n(20) As Single, irrigation(20) As Single
    Public ca_harv(20) As Single, mg_harv(20) As Single, s_harv(20) As Single, ca_res(20) As Single, mg_res(20) As Single, s_res(20) As Single
    Public crop_rot(20)As String
    Public incorporate(20)As Integer, incorporate_b(20)As Integer

    Public vs(900)As String
    'AND ALSO IND_F
    Public ind_f(3)As Integer, limeperq(900)As Integer, organic_code(900)As Integer
    '2a. Fertilizer names and prices
    '   Arrays can also identify lime materials and organic fertilizers
    Public price_fert(900) As Single, name_fert(900)As String, name_fertz(900)As String, type_fert(900)As Integer, type_fertz(900)As Integer

    Public cn(900)As Single, cp(900)As Single, ck(900)As Single, cca(900)As Single, cmg(900)As Single, cs(900)As Single
    ''' <summary>
    ''' The z arrays share the 900 upper bound of the plain fertilizer arrays; keep the bounds
    ''' equal.
    ''' </summary>
    Public cnz(900)As Single, cpz(900)As Single, ckz(900)As Single, ccaz(900)As Single, cmgz(900)As Single, csz(900)As Single
    Public price_fertz(900)As Single
    Public hpern(900)As Integer

    Public fertil(900)As String

    'nitrogen loss tables for denitrification and volatilization
    Public f_denit(4, 3, 2, 5) As Single, f_volat(2, 2, 2, 33, 2) As Single

    Public frac_nh4(900)As Single

End Class
