' Works out per-year fertilizer amounts for a crop rotation: nitrogen, phosphorus and potassium,
' plus the calcium, magnesium and sulfur removed with the crop. calc_requirements first copies
' each year's inputs from all_forms into this module's shared arrays, then walks the years in
' order, pairing each year with the one before it (year 1 pairs with the last year). Nitrogen is
' computed for nine yield scenarios and the middle one is kept; P and K depend on the strategy,
' the soil type and the soil test values. Results are read from N, p, k and the other public
' arrays once calc_requirements has run.
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class all_forms

    ''' <summary>
    ''' End stops the whole process at once, without raising form closing events.
    ''' </summary>
    Private Sub Button1b_Click(sender As Object, e As EventArgs)
        End
    End Sub

    ''' <summary>
    ''' With equal inputs either value is correct; if either argument is NaN the comparison is false
    ''' and ZZ2 is returned.
    ''' </summary>
    Public Function Min(ZZ1 As Single, ZZ2 As Single) As Single
        If ZZ1 < ZZ2 Then
            Min = ZZ1
        Else
            Min = ZZ2
        End If

    End Function

    ''' <summary>
    ''' Unlike Min, a NaN in either argument makes the comparison false, so ZZ1 is returned.
    ''' </summary>
    Public Function Max(ZZ1 As Single, ZZ2 As Single) As Single
        If ZZ1 < ZZ2 Then
            Max = ZZ2
        Else
            Max = ZZ1
        End If

    End Function

End Class


''' <summary>
''' State shared by calc_requirements and its callers; per-year arrays use indices 1 to n_rotation
''' and leave index 0 unused, so n_rotation must not exceed 20.
''' </summary>
Module fertilizer_1
    Public crop_type(20) As String
    Public crop_name(20) As String
    Public dm_h(200) As Single
    Public dm_r(200) As Single
    Public n_h(200) As Single
    Public p_h(200) As Single
    Public k_h(200) As Single
    Public n_r(200) As Single
    Public p_r(200) As Single
    Public k_r(200) As Single
    Public N(20) As Single
    Public p(20) As Single
    Public k(20) As Single
    Public ca(20) As Single
    Public mg(20) As Single
    Public s(20) As Single
    ''' <summary>
    ''' n_fert_i(yr, s) holds the nitrogen need for scenario s from 1 to 9; column 5 is the scenario
    ''' at the input yield.
    ''' </summary>
    Public n_fert_i(20, 9) As Single
    Public n_kg_crop(20) As Single
    Public n_kg_min(20) As Single
    Public ca_harv(200) As Single
    Public mg_harv(200) As Single
    Public s_harv(200) As Single
    Public ca_res(200) As Single
    Public mg_res(200) As Single
    Public s_res(200) As Single
    Public n_harv(20) As Single
    Public P_harv(20) As Single
    Public k_harv(20) As Single
    Public n_res(20) As Single
    Public P_res(20) As Single
    Public k_res(20) As Single
    Public y(20) As Single
    Public h_i(20) As Single
    Public fres(20) As Single
    Public dmh(20) As Single
    Public dmr(20) As Single
    Public n_min(20) As Single
    Public n_max(20) As Single
    Public n_rotation As Integer
    Public n_fix As Integer
    Public tillage As Integer
    Public strategy As Integer
    Public CaMgS(20) As Boolean
    Public burn As Integer
    Public Ca_exported(20) As Single
    Public Mg_exported(20) As Single
    Public S_exported(20) As Single
    Public n_kg_fix(20) As Single
    Public n_fix_per As Single
    Public som As Single
    Public P_conc_soil As Single
    Public K_conc_soil As Single
    Public y_dm_med As Single
    Public r_dm_med As Single
    Public r_dm_medp As Single
    Public P_limit As Single
    Public fnl() As Single = {0, 0.1, 0.07, 0.03, 0, 0, 0}
    Public Sub calc_requirements()
        Dim P_soil, K_soil, P_target, K_target, K_factor As Single
        ' The target and factor tables are indexed by soil type 1 to 6; the _l tables serve
        ' strategies 1 and 2 and the _m tables every other strategy. A soil type of 0 picks zeros
        ' everywhere, including a zero soil_bd.
        Dim P_target_l() As Single = {0, 8, 10, 10, 10, 10, 12}
        Dim P_target_m() As Single = {0, 10, 12, 12, 12, 12, 20}
        Dim K_target_l() As Single = {0, 100, 150, 150, 150, 150, 200}
        Dim K_target_m() As Single = {0, 100, 175, 175, 175, 175, 300}
        Dim K_factor_l() As Single = {0, 1.1, 1.1, 1.5, 1.5, 2, 2.5}
        Dim K_factor_m() As Single = {0, 1.2, 1.2, 1.7, 1.7, 2, 5}
        Dim soils() As Single = {0, 1.68, 1.56, 1.43, 1.41, 1.31, 1.21}
        Dim phc As Single = 0.8
        Dim phc2 As Single = 0.8
        ' Only 30 percent of the soil build-up amount is counted in the P and K build-up formulas.
        Dim Effic As Single = 30 / 100
        Dim n_fix_c(20) As Integer
        Dim yr As Integer
        Dim y1 As Integer
        Dim i_cvy As Integer
        Dim i_soil As Integer
        ' Nine multipliers of the coefficient of variation, symmetric about zero; the fifth is 0,
        ' so scenario 5 reproduces the input yield.
        Dim cv_zi() As Single = {0, -1.29, -0.84, -0.525, -0.25, 0, 0.25, 0.525, 0.84, 1.29}
        Dim N_balance As Single = 10
        Dim Ra_ As Single = 10
        Dim ClimateRisk As Single = 0.2
        Dim Beta_ As Single = 0
        Dim z1(9) As Single
        Dim soil_bd As Single
        Dim n_min_x, n_min_y As Single
        Dim h_rcv, r_rcv, h_rcvp, r_rcvp As Single
        Dim n_h_rcv, n_r_rcv, n_h_rcvp, n_r_rcvp As Single
        Dim ant, n_kg_fert As Single
        Dim P_fac, P_remov, Pmax1 As Single
        Dim k_remov, k_limit, Kmax1 As Single
        n_rotation = all_forms.n_rotation
        tillage = all_forms.tillage
        som = all_forms.som

        strategy = all_forms.strategy
        For yr = 1 To n_rotation
            ' Inputs entered as percentages are divided by 100 to become fractions; y, crop_type,
            ' n_fix_c and crop_name are copied unchanged.
            n_harv(yr) = all_forms.n_harv(yr) / 100
            P_harv(yr) = all_forms.P_harv(yr) / 100
            k_harv(yr) = all_forms.k_harv(yr) / 100
            n_res(yr) = all_forms.n_res(yr) / 100
            P_res(yr) = all_forms.P_res(yr) / 100
            k_res(yr) = all_forms.k_res(yr) / 100
            ca_harv(yr) = all_forms.ca_harv(yr) / 100
            mg_harv(yr) = all_forms.mg_harv(yr) / 100
            s_harv(yr) = all_forms.s_harv(yr) / 100
            ca_res(yr) = all_forms.ca_res(yr) / 100
            mg_res(yr) = all_forms.mg_res(yr) / 100
            s_res(yr) = all_forms.s_res(yr) / 100
            y(yr) = all_forms.y(yr)
            h_i(yr) = all_forms.h_i(yr) / 100
            fres(yr) = all_forms.fres(yr) / 100
            crop_type(yr) = all_forms.crop_type(yr)
            dmh(yr) = all_forms.dmh(yr) / 100
            dmr(yr) = all_forms.dmr(yr) / 100
            n_fix_c(yr) = all_forms.n_fix_c(yr)
            n_min(yr) = all_forms.n_n(yr) / 100
            n_max(yr) = all_forms.n_x(yr) / 100
            crop_name(yr) = all_forms.crop_name(yr)
            ' A zero residue content is raised to a small floor, so the residue terms below stay
            ' positive. The Trees branch tests the form's own value, which is not raised.
            If P_res(yr) = 0 Then
                P_res(yr) = 0.001
            End If
            If k_res(yr) = 0 Then
                k_res(yr) = 0.01
            End If
            If n_res(yr) = 0 Then
                n_res(yr) = 0.01
            End If

        Next yr
        P_soil = all_forms.P_conc_soil
        K_soil = all_forms.K_conc_soil
        i_soil = all_forms.n_type_soil
        ' The bulk density of the chosen soil type scales every P and K build-up amount below.
        soil_bd = soils(i_soil)
        Beta_ = 0
        For yr = 1 To n_rotation
            If strategy = 1 Or strategy = 2 Then

                P_target = P_target_l(i_soil)
                K_target = K_target_l(i_soil)
                K_factor = K_factor_l(i_soil)
            Else
                P_target = P_target_m(i_soil)
                K_target = K_target_m(i_soil)
                K_factor = K_factor_m(i_soil)
            End If
            y1 = yr - 1
            ' The previous year wraps around, so with a one-year rotation the crop follows itself.
            If y1 = 0 Then y1 = n_rotation
            ' burn is used as 0 or 1: at 1 the factor (1 - burn) removes all nitrogen returned by
            ' the previous residue.
            burn = all_forms.burning(y1)
            n_fix = n_fix_c(yr)
            ' som is module-level, so the default of 2 also stays in place for later years and
            ' later calls.
            If som = 0 Then
                som = 2
            End If
            ' n_fix_per is set only for fixing years and is read only when n_fix is nonzero.
            ' Example: a Forage_legume with som 2.5 gets 90 percent of its nitrogen from fixation.
            If n_fix_c(yr) = 1 Then
                If crop_type(yr) = "Forage_legume" Then
                    If som < 3 Then
                        n_fix_per = 90
                    Else
                        n_fix_per = 60
                    End If
                Else
                    If som < 3 Then
                        n_fix_per = 80
                    Else
                        n_fix_per = 50
                    End If
                End If
            End If
            If strategy = 1 Or strategy = 2 Then
                n_min_x = n_min(yr)
                n_min_y = n_min(y1)
            Else
                n_min_x = n_harv(yr)
                n_min_y = n_harv(y1)
            End If

            y_dm_med = y(yr) * dmh(yr)
            ' Residue dry matter comes from the harvest index, which must be nonzero. Example: y
            ' 5000 and dmh 0.85 give 4250; with h_i 0.45 the residue is 4250 × 0.55 / 0.45 ≈ 5194.
            r_dm_med = y_dm_med * (1 - h_i(yr)) / h_i(yr)
            r_dm_medp = y(y1) * dmh(y1) * (1 - h_i(y1)) / h_i(y1)
            ' Crop nitrogen uptake at the input yield, raised 20 percent by ClimateRisk.
            n_kg_crop(yr) = (y_dm_med * n_min_x + r_dm_med * n_res(yr)) * (1 + ClimateRisk)

            i_cvy = 1
            Do While i_cvy < 10
                ' Example: y 5000 with cv 20 gives 5000 × (1 + 0.2 × -1.29) = 3710 for scenario 1
                ' and 5000 for scenario 5.
                z1(i_cvy) = y(yr) * (1 + all_forms.cv(yr) / 100 * cv_zi(i_cvy))
                h_rcv = z1(i_cvy) * dmh(yr)
                r_rcv = h_rcv * (1 - h_i(yr)) / h_i(yr)
                h_rcvp = y(y1) * dmh(y1)
                r_rcvp = y(y1) * dmh(y1) * (1 - h_i(y1)) / h_i(y1)
                n_h_rcv = h_rcv * n_min_x
                n_r_rcv = r_rcv * n_res(yr)
                n_h_rcvp = h_rcvp * n_min_y
                n_r_rcvp = r_rcvp * n_res(y1)
                ' ant rises by 0.2 for each of previous-year fixation and tillage, from 0.5 up to
                ' 0.9 when both are 1.
                ant = 0.5 + 0.2 * (n_fix_c(y1) + tillage)
                ' Nitrogen released by the previous crop's returned residue, stored per year; it
                ' is computed again in each scenario but does not depend on the scenario.
                n_kg_min(yr) = (1 - burn) * ant * fres(y1) * n_r_rcvp
                ' Non-tree crops and trees with a residue entry use the balance; trees whose form
                ' value for residue N is zero use the phc formula instead.
                If crop_type(yr) <> "Trees" Then
                    If n_fix = 0 Then
                        ' The balance is N_balance plus uplifted crop uptake, minus residue
                        ' nitrogen carried over and ClimateRisk times the previous crop's
                        ' nitrogen, minus Ra_. Beta_ is 0, so the divisor is 1.
                        n_kg_fert = (N_balance + (1 + ClimateRisk) * (n_h_rcv + n_r_rcv) - (1 - burn) * ant * fres(y1) * n_r_rcvp - ClimateRisk * (n_h_rcvp + n_r_rcvp) - Ra_) / (1 - Beta_)

                    Else
                        ' Fixation covers n_fix_per percent of the uplifted uptake and is
                        ' subtracted from the balance.
                        n_kg_fix(yr) = (1 + ClimateRisk) * (n_h_rcv + n_r_rcv) * n_fix_per / 100
                        n_kg_fert = (N_balance + (1 + ClimateRisk) * (n_h_rcv + n_r_rcv) - (1 - burn) * ant * fres(y1) * n_r_rcvp - ClimateRisk * (n_h_rcvp + n_r_rcvp) - Ra_ - n_kg_fix(yr)) / (1 - Beta_)

                        If n_kg_fert < 0 Then
                            n_kg_fert = 0
                        End If
                    End If
                ElseIf all_forms.n_res(yr) = 0 Then
                    ' Here phc and phc2 are both 0.8, and the residue share is reduced by half of
                    ' the returned residue when tillage is set.
                    n_kg_fert = h_rcv * (n_min_x + phc * (1 - h_i(yr)) / h_i(yr) * 0.01 * (1 - 0.5 * (1 - burn) * fres(y1) * tillage)) / phc2
                Else
                    n_kg_fert = (N_balance + (1 + ClimateRisk) * (n_h_rcv + n_r_rcv) - (1 - burn) * ant * fres(y1) * n_r_rcvp - ClimateRisk * (n_h_rcvp + n_r_rcvp) - Ra_) / (1 - Beta_)
                End If
                ' Nitrogen carried in irrigation water is credited. Example: irrigation 300 with
                ' an nno3_nad value of 20 gives 300 × 20 / 1000 = 6 less.
                n_kg_fert = n_kg_fert - all_forms.irrigation(yr) * all_forms.nno3_nad.Value / 1000


                ' Negative needs are clamped to zero in every branch, so n_fert_i holds no
                ' negative values.
                If n_kg_fert < 0 Then
                    n_kg_fert = 0
                End If
                n_fert_i(yr, i_cvy) = n_kg_fert
                i_cvy = i_cvy + 1
            Loop
            ' The scenario at the input yield becomes the reported nitrogen rate.
            n_kg_fert = n_fert_i(yr, 5)
            h_rcv = y(yr) * dmh(yr)
            r_rcv = h_rcv * (1 - h_i(yr)) / h_i(yr)
            i_cvy = 1
            ' P_fac scales the P target between 1 and 2, reaching 2 once harvested P hits 70.
            ' Example: 4250 × 0.004 = 17 gives 0.23, which is raised to 1.
            P_fac = (y(yr) * dmh(yr) * P_harv(yr) - 10) / 30
            If P_fac > 2 Then P_fac = 2
            If P_fac < 1 Then P_fac = 1
            P_target = P_fac * P_target
            'target yield
            P_remov = h_rcv * P_harv(yr) + r_rcv * (1 - fres(yr)) * P_res(yr)
            'harvest removals at target yield
            Ca_exported(yr) = h_rcv * ca_harv(yr) + r_rcv * (1 - fres(yr)) * ca_res(yr)
            Mg_exported(yr) = h_rcv * mg_harv(yr) + r_rcv * (1 - fres(yr)) * mg_res(yr)
            S_exported(yr) = h_rcv * s_harv(yr) + r_rcv * (1 - fres(yr)) * s_res(yr)
            ' CaMgS is true when all three residue contents are positive or all residue is
            ' returned (fres 1).
            If ca_res(yr) > 0 And mg_res(yr) > 0 And s_res(yr) > 0 Then CaMgS(yr) = True Else If fres(yr) = 1 Then CaMgS(yr) = True Else CaMgS(yr) = False
            ' The P cap is at least 100 and never below the year's removal.
            If P_remov > 100 Then P_limit = P_remov Else P_limit = 100
            If strategy = 4 Then
                Pmax1 = P_remov
            ElseIf strategy = 1 Then
                ' The build-up amount is divided by 1, 2, 3 and so on until it fits under P_limit,
                ' relying on the reset of i_cvy to 1 above. Example: soil_bd 1.43, target 10, soil
                ' 2 gives 10 × 1.43 × 0.3 × 8 ≈ 34.3, accepted on the first pass.
                If P_soil > P_target Then
                    Pmax1 = 0
                Else
                    Do
                        Pmax1 = 10 * soil_bd * Effic / i_cvy * (P_target - P_soil)
                        i_cvy = i_cvy + 1
                    Loop Until Pmax1 <= P_limit
                End If
            Else
                i_cvy = 1
                If P_soil < P_target Then
                    Do
                        ' Other strategies replace removal plus a build-up share, shrunk the same
                        ' way.
                        Pmax1 = P_remov + 10 * soil_bd * Effic / i_cvy * (P_target - P_soil)
                        i_cvy = i_cvy + 1
                    Loop Until Pmax1 <= P_limit
                Else
                    ' Above target, removal is replaced fully while soil P is under twice the
                    ' target, otherwise only half.
                    If P_soil < 2 * P_target Then
                        Pmax1 = P_remov
                    Else
                        Pmax1 = 0.5 * P_remov
                    End If
                End If
            End If
            ' The K loops below count their divisor from 1 again.
            i_cvy = 1

            k_remov = h_rcv * k_harv(yr) + r_rcv * (1 - fres(yr)) * k_res(yr)
            ' The K cap is at least 275 and never below the year's removal.
            If k_remov > 275 Then k_limit = k_remov Else k_limit = 275
            If strategy = 4 Then
                Kmax1 = k_remov
            ElseIf strategy = 1 Then
                If K_soil > K_target Then
                    Kmax1 = 0
                Else
                    Do
                        ' K build-up is also scaled by K_factor for the soil type.
                        Kmax1 = 10 * soil_bd * Effic * K_factor / i_cvy * (K_target - K_soil)
                        i_cvy = i_cvy + 1
                    Loop Until Kmax1 <= k_limit
                End If
            Else
                i_cvy = 1
                If K_soil < K_target Then
                    Do
                        Kmax1 = k_remov + 10 * soil_bd * Effic * K_factor / i_cvy * (K_target - K_soil)
                        i_cvy = i_cvy + 1
                    Loop Until Kmax1 <= k_limit
                Else
                    ' Soil types 1 to 5 use a twice-target band with half replacement; type 6 uses
                    ' a 1.5-times band and stops replacement above it.
                    If i_soil < 6 Then
                        If K_soil < 2 * K_target Then Kmax1 = k_remov Else Kmax1 = 0.5 * k_remov
                    Else
                        If K_soil < 1.5 * K_target Then Kmax1 = k_remov Else Kmax1 = 0
                    End If
                End If
            End If
            ' Rates are stored per year and read by the caller.
            N(yr) = n_kg_fert
            p(yr) = Pmax1
            k(yr) = Kmax1
        Next yr
    End Sub

End Module
