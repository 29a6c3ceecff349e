' Handles the calculation button by working through the crop rotation one crop at a time. For each
' crop it chooses fertilizer products from the fert_info grid to cover the crop's N, P and K need.
' The choice is by lowest price, except for NPK compounds, which are matched on the P:K need; with
' Option_NPK checked, a compound is taken from the master list instead. It then raises the
' straight-N amount to allow for volatilisation, denitrification and leaching, and works out an
' acid balance from fertilizer H, leached N and cation removal. Grid rows are first matched by
' name to the master list and copied into the class-level z arrays, which the per-crop search
' reads. Each crop's result fills four slots (0 compound, 1 straight N, 2 straight P, 3 straight
' K) in name_ch, nr and fnc, which are priced, added to the result grids and appended to
' results.txt. P, K, Ca, Mg and S balances run across the crops of one click and end the report as
' per-crop averages.
Imports System.IO
Imports System.Math

Partial Public Class all_forms

    ''' <summary>
    ''' Each click appends a new numbered case to results.txt and adds rows to the result grids;
    ''' nothing here clears rows or text left by earlier clicks.
    ''' </summary>
    Private Sub Button3b_Click(sender As Object, e As EventArgs) Handles Button3b.Click


        Dim j As Integer
        Dim k, n_fert As Integer
        ' Master-list index of each grid row, 1-based, with room for 200 rows; a row whose name is
        ' not found keeps 0.
        Dim ind_fert(200) As Integer
        ' Per crop, the number of grid products of each type 1 to 8; entry 8 is only a flag set
        ' when the straights-only option gets priced.
        Dim n_type_fert(8) As Integer
        ' n_current_fert(type, i) is the grid row of the i-th product of that type, so each type
        ' can hold at most 30 products.
        Dim n_current_fert(30, 30) As Integer
        Dim j_dif, j_current_fert As Integer
        Dim ind_best As Integer
        ' ind(t) is the grid row chosen for type t. Entries 1 to 3 (straight N, P, K) are read
        ' again by the compound options to price their top-ups, so they are chosen first.
        Dim ind(8) As Integer
        Dim ind_overall As Integer
        Dim soil_disturbance, soil_organic, clima_type, drainclass As Integer
        Dim phh, cultivated, surface, cec_p As Integer

        Dim price_nut, ar1, nn1, pp1, kk1, pch As Single
        ' frac_muc_m(option, slot) holds product amounts for one option: slot 0 the compound,
        ' slots 1, 2 and 3 the straight N, P and K products.
        Dim frac_muc_m(8, 4) As Single
        ' ar_prc(option) is the total cost of that option; the straights-only selection loop
        ' compares these values.
        Dim ar_prc(8) As Single
        Dim fna, pha_denom, delta, delta_min As Single
        Dim ppt, k2ot, nt, pno_c, fnac As Single
        Dim name_i(8, 4) As String
        ' name_ch shares the slot numbering of frac_muc_m; only indices 0 to 3 are written to the
        ' grids and the file.
        Dim name_ch(7) As String
        ' nr holds slot amounts as text; later steps read them back with Val, so an empty string
        ' counts as no product.
        Dim nr(3) As String
        Dim nr1, text6 As String
        Dim deltan, alpha, pha2, pha3 As Single
        Dim p_balance, k_balance, pha2p, sum_loss, sum_leach, cost As Single
        ' fnc(slot) is the price per unit of product for the product in that slot; it is
        ' multiplied by the converted amount when the cost is summed.
        Dim fnc(8) As Single

        Dim name_sum() As String
        Dim text3(), text4(), text5() As String

        ' icase is not reset here, so case numbers keep rising across clicks for as long as the
        ' form lives.
        icase = icase + 1

        ' Every row in fert_info counts as a product, and all product loops below run up to this
        ' count.
        n_fert = fert_info.Rows.Count

        ' Clears the chosen row per type and the slot prices 1 to 8; fnc(0) keeps its old value
        ' until a compound is chosen.
        For ijk = 1 To 8
            ind(ijk) = 0
            fnc(ijk) = 0
        Next

        ' These balances are locals that start at zero on each click, so they sum only over this
        ' click's rotation.
        Dim ca_balance, mg_balance, s_balance, frac_ca As Single
        Dim sum_denit, sum_volat, fracvol, fdeni1, frac_volat, sum_gross, pinc, kinc As Single

        ' The True argument appends, so each case follows the previous ones; the Using block
        ' closes the file when the handler leaves it, including on an exception.
        Using file As New StreamWriter(CurDir() & "\results.txt", True)
            file.writeline("")
            file.writeline("")
            file.writeline(vs(119) & " " & icase)
            file.writeline("")

            nr1 = "*** " & vs(74) & " "
            file.WriteLine(nr1)
            file.writeline("")

            ' Writes one need line per crop; each N, P and K need is divided by u2 and rounded
            ' before printing.
            For ijk = 1 To n_rotation
                nn1 = fertilizer_1.N(ijk)
                pp1 = fertilizer_1.p(ijk)
                kk1 = fertilizer_1.k(ijk)
                nr1 = crop_name(ijk) & ":   " & Str(Round(nn1 / u2)) & "  " & vs(75) & " " & Str(Round(pp1 / u2)) &
                 "  " & vs(76) & " " & Str(Round(kk1 / u2)) & "  " & vs(77)
                file.WriteLine(nr1)
                file.writeline("")
            Next
            file.writeline("")

            nr1 = "*** " & vs(78)
            file.WriteLine(nr1)
            file.writeline("")

            ' Matches each grid name to the master list by exact text. The loop has no Exit, so a
            ' name listed twice takes the later index.
            For j = 0 To n_fert - 1

                fertil(j + 1) = fert_info(0, j).Value

                For k = 1 To number_fertilizer_list
                    If name_fert(k) = fertil(j + 1) Then
                        ind_fert(j + 1) = k
                    End If
                Next
            Next

            ' Ca, Mg, S and type come from the master list, while price and N, P and K come from
            ' grid columns 1 to 4. Percentages become fractions, so an N content of 46 becomes
            ' 0.46.
            For j = 1 To n_fert
                k = ind_fert(j)
                ccaz(j) = cca(k) / 100
                cmgz(j) = cmg(k) / 100
                csz(j) = cs(k) / 100
                type_fertz(j) = type_fert(k)
                name_fertz(j) = name_fert(k)
                ' The price is divided by u3 here, and the cost is multiplied by u3 again when it
                ' is shown.
                price_fertz(j) = fert_info(1, j - 1).Value.ToString / u3
                cnz(j) = fert_info(2, j - 1).Value.ToString / 100
                cpz(j) = fert_info(3, j - 1).Value.ToString / 100
                ckz(j) = fert_info(4, j - 1).Value.ToString / 100

                ' ijk is reused as a 1-based row counter to find row j; the rotation loop below
                ' resets it. A box unchecked since the last run leaves the product on the surface.
                incorporate(j) = 0
                ijk = 0
                For Each rwv As DataGridViewRow In fert_info.Rows
                    ijk = ijk + 1
                    Dim chkDefCell As DataGridViewCheckBoxCell = _
                        CType(rwv.Cells(check_incorporate.Name),  _
                        DataGridViewCheckBoxCell)
                    If ijk = j Then
                        If Not chkDefCell.Value Is Nothing Then
                            If chkDefCell.Value = True Then
                                incorporate(j) = 1
                            End If
                        End If
                    End If
                Next
            Next

            ' Everything up to the matching Next runs once per crop, and ijk is the crop index for
            ' all per-crop arrays.
            For ijk = 1 To n_rotation

                nn1 = fertilizer_1.N(ijk)
                pp1 = fertilizer_1.p(ijk)
                kk1 = fertilizer_1.k(ijk)

                ' Per-crop reset of the mix table, the chosen names, the product amounts, the
                ' compound size and its N surplus. ind and ar_prc are not reset here.
                For j = 1 To 8
                    For k = 0 To 4
                        frac_muc_m(j, k) = 0
                        name_ch(k) = ""
                    Next
                    n_type_fert(j) = 0
                Next
                ReDim nr(3)
                pha_denom = 0
                deltan = 0

                ' Groups grid rows by product type for this crop. A type value outside 1 to 8
                ' would fall outside n_type_fert.
                For j = 1 To n_fert
                    n_type_fert(type_fertz(j)) = n_type_fert(type_fertz(j)) + 1
                    n_current_fert(type_fertz(j), n_type_fert(type_fertz(j))) = j
                Next

                ' j_dif is the product type currently being searched: 1 straight N, 2 straight P,
                ' 3 straight K, 4 to 7 compounds, 8 the straights-only option.
                j_dif = 1

                ' With no N need the N search is skipped and slot 1 stays empty, but ind(1) keeps
                ' its value from an earlier crop, which fnc(1) and later formulas still read.
                If nn1 = 0 Then GoTo aa1

                ' Picks the cheapest product per unit N: a price of 0.5 at 0.46 N gives about
                ' 1.09, which beats 0.3 at 0.21 N (about 1.43). The strict comparison keeps the
                ' first of equal prices.
                ar1 = 1000000
                If n_type_fert(j_dif) > 0 Then

                    For j_fert = 1 To n_type_fert(j_dif)
                        j_current_fert = n_current_fert(j_dif, j_fert)

                        price_nut = price_fertz(j_current_fert) / cnz(j_current_fert)
                        If price_nut < ar1 Then
                            ar1 = price_nut
                            ind_best = j_current_fert
                        End If
                    Next

                    ind(j_dif) = ind_best
                    name_ch(1) = name_fertz(ind(j_dif))
                    ' Product amount equals need divided by N fraction: 100 / 0.46 = 217.4, stored
                    ' as " 217"; Str puts a leading space before non-negative numbers.
                    nr(1) = Str(Round(nn1 / cnz(ind(j_dif))))
                    ind_f(1) = ind(j_dif)


                    ' incorporate_b(slot) copies the incorporation box of the chosen product; the
                    ' loss step reads it to set the surface class.
                    incorporate_b(1) = incorporate(ind_best)
                End If

aa1:
                fnc(1) = price_fertz(ind(1))

                ' Unchecked, the grid products are searched by price; checked, the Else branch
                ' fits an NPK compound from the master list.
                If Option_NPK.Checked = False Then

                    ' With no P or K need, the option cost is just the straight N amount times its
                    ' price.
                    If pp1 = 0 And kk1 = 0 Then
                        fna = nn1 / cnz(ind(1)) * price_fertz(ind(1))
                    ElseIf n_type_fert(2) = 0 And n_type_fert(3) = 0 And n_type_fert(4) = 0 And
                n_type_fert(5) = 0 And n_type_fert(6) = 0 And n_type_fert(7) = 0 Then

                        fna = nn1 / cnz(ind(1)) * price_fertz(ind(1))
                    Else
                        ' If any type 7 product exists, the Else branch chooses an NPK compound by
                        ' fit, and none of the cheaper options below are compared with it.
                        If n_type_fert(7) <= 0 Then

                            If pp1 <> 0 Then

                                j_dif = 2

                                ar1 = 100000
                                If n_type_fert(j_dif) > 0 Then
                                    For j_fert = 1 To n_type_fert(j_dif)
                                        j_current_fert = n_current_fert(j_dif, j_fert)

                                        ' Cheapest straight P per unit P, found the same way as
                                        ' for N.
                                        price_nut = price_fertz(j_current_fert) / cpz(j_current_fert)
                                        If price_nut < ar1 Then
                                            ar1 = price_nut
                                            ind_best = j_current_fert
                                        End If
                                    Next
                                    ind(j_dif) = ind_best


                                    ind_f(2) = ind(j_dif)
                                    name_ch(2) = name_fertz(ind(j_dif))
                                    nr(2) = Str(Round(pp1 / cpz(ind(j_dif))))


                                    incorporate_b(2) = incorporate(ind_best)

                                End If
                            End If


                            fnc(2) = price_fertz(ind(2))

                            ' With only straight N and P products in the grid, the cost is the sum
                            ' of both straights, or P alone when no N product exists.
                            If n_type_fert(3) = 0 And n_type_fert(4) = 0 And n_type_fert(5) = 0 _
                                    And n_type_fert(6) = 0 And n_type_fert(7) = 0 Then

                                If n_type_fert(1) > 0 Then
                                    fna = pp1 / cpz(ind(2)) * price_fertz(ind(2)) +
                               nn1 / cnz(ind(1)) * price_fertz(ind(1))
                                Else
                                    fna = pp1 / cpz(ind(2)) * price_fertz(ind(2))
                                End If
                            Else
                                ' The K search runs only when K is needed, and fnc(3) is set only
                                ' inside this block.
                                If kk1 <> 0 Then

                                    j_dif = 3

                                    ar1 = 100000
                                    If n_type_fert(j_dif) > 0 Then
                                        For j_fert = 1 To n_type_fert(j_dif)
                                            j_current_fert = n_current_fert(j_dif, j_fert)

                                            price_nut = price_fertz(j_current_fert) / ckz(j_current_fert)
                                            If price_nut < ar1 Then
                                                ar1 = price_nut
                                                ind_best = j_current_fert
                                            End If
                                        Next
                                        ind(j_dif) = ind_best
                                        name_ch(3) = name_fertz(ind(j_dif))
                                        nr(3) = Str(Round(kk1 / ckz(ind(j_dif))))

                                        ind_f(3) = ind(j_dif)


                                        incorporate_b(3) = incorporate(ind_best)

                                    End If

                                    fnc(3) = price_fertz(ind(3))

                                End If

                                ' Type 4 compounds are sized on N and P. Straight N and P top up
                                ' any shortfall, and straight K covers the whole K need.
                                j_dif = 4

                                ar1 = 100000

                                If n_type_fert(j_dif) > 0 Then

                                    For j_fert = 1 To n_type_fert(j_dif)
                                        j_current_fert = n_current_fert(j_dif, j_fert)

                                        ' Without straight N or P, the amount must cover both: N
                                        ' 0.18 and P 0.20 with needs 100 and 40 give max(555.6,
                                        ' 200) = 555.6. With only one straight available, the
                                        ' compound is sized on the other nutrient.
                                        If n_type_fert(2) = 0 And n_type_fert(1) = 0 Then
                                            pch = Max(nn1 / cnz(j_current_fert), pp1 / cpz(j_current_fert))
                                        End If
                                        If n_type_fert(2) = 0 And n_type_fert(1) > 0 Then
                                            pch = pp1 / cpz(j_current_fert)
                                        End If
                                        If n_type_fert(2) > 0 And n_type_fert(1) = 0 Then
                                            pch = nn1 / cnz(j_current_fert)
                                        End If

                                        ' pha2 is the cost of straight P for the P the compound
                                        ' leaves short; it is zero once the compound meets the P
                                        ' need.
                                        If n_type_fert(2) > 0 Then
                                            If pp1 - pch * cpz(j_current_fert) > 0 Then

                                                pha2 =
                            (price_fertz(ind(2)) * (pp1 - pch * cpz(j_current_fert)) /
                             cpz(ind(2)))
                                            Else
                                                pha2 = 0
                                            End If
                                        Else
                                            pha2 = 0
                                        End If

                                        ' alpha is the same top-up cost for N.
                                        If n_type_fert(1) > 0 Then
                                            If nn1 - pch * cnz(j_current_fert) > 0 Then
                                                alpha =
                            (price_fertz(ind(1)) * (nn1 - pch * cnz(j_current_fert)) /
                             cnz(ind(1)))
                                            Else
                                                alpha = 0
                                            End If
                                        Else
                                            alpha = 0
                                        End If

                                        ' The whole K need is priced from straight K, because this
                                        ' compound is sized only on N and P.
                                        If n_type_fert(3) > 0 Then
                                            pha3 = kk1 / ckz(ind(3)) * price_fertz(ind(3))
                                        Else
                                            pha3 = 0
                                        End If

                                        ' Total cost of this compound option; the lowest is kept,
                                        ' with the compound amount in pha_denom.
                                        price_nut = pch * price_fertz(j_current_fert) + pha2 + alpha + pha3

                                        If price_nut < ar1 Then
                                            ar1 = price_nut
                                            ind_best = j_current_fert
                                            pha_denom = pch
                                        End If
                                    Next

                                    ' Records the winning compound in slot 0 and its option cost
                                    ' for the summary.
                                    ind(j_dif) = ind_best
                                    ar_prc(j_dif) = ar1
                                    frac_muc_m(j_dif, 0) = pha_denom

                                    name_i(j_dif, 0) = name_fertz(ind_best)

                                    name_ch(0) = name_fertz(ind_best)
                                    ' nr(0) is not rounded here; the amount is rounded only after
                                    ' the u2 conversion near the end of the crop loop.
                                    nr(0) = Str(pha_denom)
                                    fnc(0) = price_fertz(ind_best)
                                    incorporate_b(0) = incorporate(ind_best)


                                    ' A top-up is written only when there is a shortfall;
                                    ' otherwise the slot keeps the empty text set by the per-crop
                                    ' reset.
                                    If n_type_fert(1) > 0 Then
                                        If nn1 - pha_denom * cnz(ind_best) > 0 Then
                                            frac_muc_m(j_dif, 1) = (nn1 - pha_denom * cnz(ind_best)) /
                                    cnz(ind(1))
                                            name_i(j_dif, 1) = name_fertz(ind(1))
                                            name_ch(1) = name_i(j_dif, 1)
                                            nr(1) = Str(frac_muc_m(j_dif, 1))
                                        End If
                                    End If


                                    If n_type_fert(2) > 0 Then
                                        If pp1 - pha_denom * cpz(ind_best) > 0 Then
                                            frac_muc_m(j_dif, 2) = (pp1 - pha_denom * cpz(ind_best)) /
                                    cpz(ind(2))
                                            name_i(j_dif, 2) = name_fertz(ind(2))
                                            name_ch(2) = name_i(j_dif, 2)
                                            nr(2) = Str(frac_muc_m(j_dif, 2))
                                        End If
                                    End If

                                    If n_type_fert(3) > 0 Then
                                        frac_muc_m(j_dif, 3) = kk1 / ckz(ind(3))
                                        name_i(j_dif, 3) = name_fertz(ind(3))
                                        name_ch(3) = name_i(j_dif, 3)
                                        nr(3) = Str(frac_muc_m(j_dif, 3))
                                    End If
                                    ' ind_f records the grid row behind each slot for this crop.
                                    ind_f(0) = ind(j_dif)
                                    ind_f(1) = ind(1)
                                    ind_f(2) = ind(2)
                                    ind_f(3) = ind(3)
                                    fna = ar1
                                    ' Once any type 4 product exists, this jump skips types 5 and
                                    ' 6 and the straights-only option, so they are not priced for
                                    ' this crop.
                                    GoTo bb
                                End If


                                ' Type 5 compounds are sized on P and K, straight N covers the
                                ' whole N need, and straight P and K top up.
                                j_dif = 5
                                ar1 = 1000000
                                If n_type_fert(j_dif) > 0 Then

                                    For j_fert = 1 To n_type_fert(j_dif)
                                        j_current_fert = n_current_fert(5, j_fert)


                                        If n_type_fert(2) = 0 And n_type_fert(3) = 0 Then

                                            ' Least-squares amount: with a = P fraction / P need
                                            ' and b = K fraction / K need, (a+b)/(a²+b²) minimises
                                            ' (pch·a−1)²+(pch·b−1)². For P 0.1, K 0.2 and needs 20
                                            ' and 60 this gives 230.8, which supplies 23.1 P and
                                            ' 46.2 K.
                                            pch =
                        (cpz(j_current_fert) / pp1 + ckz(j_current_fert) / kk1) /
                        ((cpz(j_current_fert) / pp1) ^ 2 + (ckz(j_current_fert) / kk1) ^ 2)
                                        End If

                                        If n_type_fert(2) > 0 Then
                                            If pp1 - pch * cpz(j_current_fert) > 0 Then

                                                pha2 =
                            (price_fertz(ind(2)) * (pp1 - pch * cpz(j_current_fert)) /
                             cpz(ind(2)))
                                            Else
                                                pha2 = 0
                                            End If
                                        Else
                                            pha2 = 0
                                        End If

                                        ' alpha prices the whole N need from straight N.
                                        If n_type_fert(1) > 0 Then
                                            alpha = nn1 / cnz(ind(1)) * price_fertz(ind(1))
                                        Else
                                            alpha = 0
                                        End If

                                        If n_type_fert(3) > 0 Then
                                            If kk1 - pch * ckz(j_current_fert) > 0 Then
                                                pha3 =
                            (price_fertz(ind(3)) * (kk1 - pch * ckz(j_current_fert)) /
                             ckz(ind(3)))
                                            Else
                                                pha3 = 0
                                            End If
                                        Else
                                            pha3 = 0
                                        End If

                                        ' Total cost of this compound option; the lowest is kept
                                        ' as in the type 4 search.
                                        price_nut = pch * price_fertz(j_current_fert) + pha3 + pha2 + alpha

                                        If price_nut < ar1 Then
                                            ar1 = price_nut
                                            ind_best = j_current_fert
                                            pha_denom = pch
                                        End If
                                    Next

                                    ind(j_dif) = ind_best
                                    ar_prc(j_dif) = ar1
                                    frac_muc_m(j_dif, 0) = pha_denom
                                    name_ch(0) = name_fertz(ind_best)
                                    name_i(j_dif, 0) = name_fertz(ind_best)
                                    nr(0) = Str(pha_denom)
                                    fnc(0) = price_fertz(ind_best)
                                    incorporate_b(0) = incorporate(ind_best)


                                    ' Unlike the P and K top-ups, this line has no positive check,
                                    ' so it can give a negative amount. Later steps treat any
                                    ' amount not above zero as no product.
                                    If n_type_fert(1) > 0 Then
                                        frac_muc_m(j_dif, 1) = (nn1 - pha_denom * cnz(ind_best)) /
                                cnz(ind(1))
                                        name_i(j_dif, 1) = name_fertz(ind(1))
                                        name_ch(1) = name_i(j_dif, 1)
                                        nr(1) = Str(frac_muc_m(j_dif, 1))
                                    End If

                                    If n_type_fert(2) > 0 Then
                                        If pp1 - pha_denom * cpz(ind_best) > 0 Then
                                            frac_muc_m(j_dif, 2) = (pp1 - pha_denom * cpz(ind_best)) /
                                    cpz(ind(2))
                                            name_i(j_dif, 2) = name_fertz(ind(2))
                                            name_ch(2) = name_i(j_dif, 2)
                                            nr(2) = Str(frac_muc_m(j_dif, 2))
                                        End If
                                    End If


                                    If n_type_fert(3) > 0 Then
                                        If kk1 - pha_denom * ckz(ind_best) > 0 Then
                                            frac_muc_m(j_dif, 3) = (kk1 - pha_denom * ckz(ind_best)) /
                                    ckz(ind(3))
                                            name_i(j_dif, 3) = name_fertz(ind(3))
                                            name_ch(3) = name_i(j_dif, 3)
                                            nr(3) = Str(frac_muc_m(j_dif, 3))
                                        End If

                                    End If
                                    name_i(j_dif, 0) = name_fertz(ind(j_dif))
                                    ind_f(0) = ind(j_dif)
                                    ind_f(1) = ind(1)
                                    ind_f(2) = ind(2)
                                    ind_f(3) = ind(3)
                                    fna = ar1
                                    ' A found type 5 product ends the search for this crop, so
                                    ' type 6 and the straights-only option are not compared.
                                    GoTo bb
                                End If  ' for j_dif = 5

                                ' Type 6 compounds are sized on N and K, and straight P covers the
                                ' whole P need.
                                j_dif = 6
                                ar1 = 1000000

                                If n_type_fert(j_dif) > 0 Then

                                    For j_fert = 1 To n_type_fert(j_dif)
                                        j_current_fert = n_current_fert(6, j_fert)


                                        ' Without straight N or K, the larger of the K and N
                                        ' amounts is used. With straight K only, the compound is
                                        ' sized on N; with straight N only, it is sized on K.
                                        If n_type_fert(1) = 0 And n_type_fert(3) = 0 Then

                                            pch = Max(kk1 / ckz(j_current_fert), nn1 / cnz(j_current_fert))
                                        End If
                                        If n_type_fert(1) = 0 And n_type_fert(3) > 0 Then
                                            pch = nn1 / cnz(j_current_fert)
                                        End If

                                        If n_type_fert(1) > 0 And n_type_fert(3) = 0 Then
                                            pch = kk1 / ckz(j_current_fert)
                                        End If

                                        ' pha2 prices the whole P need from straight P.
                                        If n_type_fert(2) > 0 Then
                                            pha2 = pp1 / cpz(ind(2)) * price_fertz(ind(2))
                                        Else
                                            pha2 = 0
                                        End If

                                        If n_type_fert(1) > 0 Then
                                            If nn1 - pch * cnz(j_current_fert) > 0 Then

                                                alpha =
                            (price_fertz(ind(1)) * (nn1 - pch * cnz(j_current_fert)) /
                             cnz(ind(1)))
                                            Else
                                                alpha = 0
                                            End If
                                        Else
                                            alpha = 0
                                        End If

                                        If n_type_fert(3) > 0 Then
                                            If kk1 - pch * ckz(j_current_fert) > 0 Then
                                                pha3 =
                            (price_fertz(ind(3)) * (kk1 - pch * ckz(j_current_fert)) /
                             ckz(ind(3)))
                                            Else
                                                pha3 = 0
                                            End If
                                        Else
                                            pha3 = 0
                                        End If

                                        ' Total cost of this compound option; the lowest is kept
                                        ' with its amount.
                                        price_nut = pch * price_fertz(j_current_fert) + pha3 + alpha + pha2

                                        If price_nut < ar1 Then
                                            ar1 = price_nut
                                            ind_best = j_current_fert
                                            pha_denom = pch
                                        End If
                                    Next

                                    ind(j_dif) = ind_best
                                    incorporate_b(0) = incorporate(ind_best)
                                    ar_prc(j_dif) = ar1

                                    frac_muc_m(j_dif, 0) = pha_denom
                                    name_ch(0) = name_fertz(ind_best)

                                    nr(0) = Str(pha_denom)
                                    fnc(0) = price_fertz(ind_best)

                                    If n_type_fert(1) > 0 Then
                                        If nn1 - pha_denom * cnz(ind_best) > 0 Then
                                            frac_muc_m(j_dif, 1) = (nn1 - pha_denom * cnz(ind_best)) /
                                    cnz(ind(1))
                                            name_ch(1) = name_fertz(ind(1))
                                            nr(1) = Str(frac_muc_m(j_dif, 1))
                                        End If
                                    End If


                                    If n_type_fert(2) > 0 Then
                                        ' The straight P amount is the full P need, since this
                                        ' compound supplies no P in the sizing.
                                        frac_muc_m(j_dif, 2) = pp1 / cpz(ind(2))
                                        name_ch(2) = name_fertz(ind(2))
                                        nr(2) = Str(frac_muc_m(j_dif, 2))
                                    End If

                                    If n_type_fert(3) > 0 Then
                                        If kk1 - pha_denom * ckz(ind_best) > 0 Then
                                            frac_muc_m(j_dif, 3) = (kk1 - pha_denom * ckz(ind_best)) /
                                    ckz(ind(3))
                                            name_ch(3) = name_fertz(ind(3))
                                            nr(3) = Str(frac_muc_m(j_dif, 3))
                                        End If
                                    End If

                                    ' All four slot names are recorded for this option, whether or
                                    ' not a top-up was needed.
                                    name_i(j_dif, 0) = name_fertz(ind(j_dif))
                                    name_i(j_dif, 1) = name_fertz(ind(1))
                                    name_i(j_dif, 2) = name_fertz(ind(2))
                                    name_i(j_dif, 3) = name_fertz(ind(3))
                                    ind_f(0) = ind(j_dif)
                                    ind_f(1) = ind(1)
                                    ind_f(2) = ind(2)
                                    ind_f(3) = ind(3)
                                    fna = ar1
                                    GoTo bb
                                End If  '  for j_dif = 6

                                ' Option 8 is straights only. It is reached only when types 4 to 7
                                ' are all absent, because each compound block above jumps to bb.
                                j_dif = 8

                                ' With an N need, all three straights are used when types 1 to 3
                                ' exist. Otherwise N is combined with P if straight P exists, or
                                ' else with K.
                                If nn1 > 0 Then
                                    If n_type_fert(1) > 0 And n_type_fert(2) > 0 And n_type_fert(3) > 0 Then

                                        ar_prc(j_dif) =
                        kk1 / ckz(ind(3)) * price_fertz(ind(3)) + pp1 / cpz(ind(2)) * _
                            price_fertz(ind(2)) + nn1 / cnz(ind(1)) * price_fertz(ind(1))

                                        frac_muc_m(j_dif, 0) = 0
                                        frac_muc_m(j_dif, 1) = nn1 / cnz(ind(1))
                                        frac_muc_m(j_dif, 2) = pp1 / cpz(ind(2))
                                        frac_muc_m(j_dif, 3) = kk1 / ckz(ind(3))

                                        name_i(j_dif, 0) = ""
                                        name_i(j_dif, 1) = name_ch(1)
                                        name_i(j_dif, 2) = name_ch(2)
                                        name_i(j_dif, 3) = name_ch(3)

                                        ' Sets the flag that lets the selection loop accept option
                                        ' 8.
                                        n_type_fert(8) = 1
                                    Else

                                        If n_type_fert(2) > 0 Then

                                            ar_prc(j_dif) = _
                            pp1 / cpz(ind(2)) * price_fertz(ind(2)) + nn1 / cnz(ind(1)) * _
                                price_fertz(ind(1))

                                            frac_muc_m(j_dif, 0) = 0
                                            frac_muc_m(j_dif, 1) = nn1 / cnz(ind(1))
                                            frac_muc_m(j_dif, 2) = pp1 / cpz(ind(2))


                                            name_i(j_dif, 0) = ""
                                            name_i(j_dif, 1) = name_ch(1)
                                            name_i(j_dif, 2) = name_ch(2)

                                            n_type_fert(8) = 1

                                        Else

                                            ar_prc(j_dif) = _
                            kk1 / ckz(ind(3)) * price_fertz(ind(3)) + nn1 / cnz(ind(1)) * _
                                price_fertz(ind(1))

                                            frac_muc_m(j_dif, 0) = 0

                                            frac_muc_m(j_dif, 1) = nn1 / cnz(ind(1))

                                            frac_muc_m(j_dif, 3) = kk1 / ckz(ind(3))

                                            name_i(j_dif, 0) = ""
                                            name_i(j_dif, 1) = name_ch(1)
                                            name_i(j_dif, 3) = name_ch(3)

                                            n_type_fert(8) = 1

                                        End If
                                    End If

                                Else
                                    ' Without an N need, option 8 is priced only when both
                                    ' straight P and K exist; otherwise it stays unflagged.
                                    If n_type_fert(2) > 0 And n_type_fert(3) > 0 Then
                                        ar_prc(j_dif) = _
                        kk1 / ckz(ind(3)) * price_fertz(ind(3)) + pp1 / cpz(ind(2)) * _
                            price_fertz(ind(2))

                                        frac_muc_m(j_dif, 0) = 0
                                        frac_muc_m(j_dif, 2) = pp1 / cpz(ind(2))
                                        frac_muc_m(j_dif, 3) = kk1 / ckz(ind(3))

                                        name_i(j_dif, 0) = ""

                                        name_i(j_dif, 2) = name_ch(2)
                                        name_i(j_dif, 3) = name_ch(3)

                                        n_type_fert(8) = 1
                                    End If
                                End If


                                ' The cheapest flagged option with a non-zero cost wins, with type
                                ' 7 excluded. Given the jumps above, only option 8 can pass here.
                                ' Its flag is reset each crop, so an ar_prc value left from an
                                ' earlier crop is not used.
                                fna = 100000000

                                For j_fert = 4 To 8

                                    If ar_prc(j_fert) < fna And
                                ar_prc(j_fert) <> 0 And n_type_fert(j_fert) > 0 And j_fert <> 7 Then
                                        fna = ar_prc(j_fert)
                                        ind_overall = j_fert
                                    End If
                                Next

                                ' Copies the incorporation flags of the three straights so the
                                ' loss step sees how each is applied.
                                incorporate_b(1) = incorporate(ind(1))
                                incorporate_b(2) = incorporate(ind(2))
                                incorporate_b(3) = incorporate(ind(3))


                                ' Option 8 has no compound, so slot 0 keeps its empty name.
                                If ind_overall <> 8 Then
                                    name_ch(0) = name_i(ind_overall, 0)
                                End If

                                ' Amounts below 1 are dropped with their names; for example 0.6
                                ' becomes blank and 217.4 becomes " 217".
                                For k = 0 To 3
                                    If frac_muc_m(ind_overall, k) < 1 Then
                                        name_ch(k) = ""
                                        nr(k) = ""
                                    Else
                                        nr(k) = Str(Round(frac_muc_m(ind_overall, k)))
                                        ind_f(k) = ind(ind_overall)

                                    End If
                                Next
bb:
                            End If

                        Else
                            ' Type 7 compounds are chosen by how closely they match the P and K
                            ' need, not by price; straight N covers any N shortfall.
                            j_dif = 7

                            delta_min = 100000

                            If n_type_fert(j_dif) > 0 Then

                                For j_fert = 1 To n_type_fert(j_dif)
                                    j_current_fert = n_current_fert(j_dif, j_fert)

                                    ' Same least-squares amount as type 5; delta is the squared
                                    ' shortfall or excess of P and K in absolute units. P and K at
                                    ' 0.15 with needs of 30 each give 200 and a delta of 0.
                                    pch = (cpz(j_current_fert) / pp1 + ckz(j_current_fert) / kk1) /
                            ((cpz(j_current_fert) / pp1) ^ 2 + (ckz(j_current_fert) / kk1) ^ 2)

                                    delta = (pch * cpz(j_current_fert) - pp1) ^ 2 + (pch * ckz(j_current_fert) -
                                                                           kk1) ^ 2

                                    ' price_nut includes the N top-up, but it is only recorded and
                                    ' takes no part in the choice.
                                    If n_type_fert(1) > 0 Then
                                        price_nut = pch * price_fertz(j_current_fert) + price_fertz(ind(1)) *
                                (nn1 - pch * cnz(j_current_fert)) / cnz(ind(1))
                                    Else
                                        price_nut = pch * price_fertz(j_current_fert)
                                    End If

                                    ' The strict comparison keeps the first of equal fits, and
                                    ' pno_c keeps the winner's N fraction for the surplus check.
                                    If delta < delta_min Then
                                        ar1 = price_nut
                                        ind_best = j_current_fert
                                        pha_denom = pch
                                        delta_min = delta

                                        pno_c = cnz(ind_best)
                                    End If
                                Next
                                ind(j_dif) = ind_best


                                ar_prc(j_dif) = ar1
                                frac_muc_m(j_dif, 0) = pha_denom
                                ind_f(0) = ind_best
                                incorporate_b(0) = incorporate(ind_best)


                                fnc(0) = price_fertz(ind_best)

                                ' Straight N is added only when the compound leaves N short and a
                                ' type 1 product exists; otherwise slot 1 is cleared.
                                If nn1 - pha_denom * cnz(ind_best) > 0 And n_type_fert(1) > 0 Then
                                    frac_muc_m(j_dif, 1) = (nn1 - pha_denom * cnz(ind_best)) / cnz(ind(1))

                                Else
                                    frac_muc_m(j_dif, 1) = 0
                                    name_ch(1) = ""
                                End If
                                ' P and K come entirely from the compound in this option.
                                frac_muc_m(j_dif, 2) = 0
                                frac_muc_m(j_dif, 3) = 0
                                name_i(j_dif, 0) = name_fertz(ind(j_dif))
                                name_i(j_dif, 1) = name_fertz(ind(1))

                                ind_f(1) = ind(1)
                                ' A zero amount becomes " 0", which Val reads as 0, so later steps
                                ' treat slot 1 as empty.
                                nr(1) = Str(Round(frac_muc_m(j_dif, 1)))
                                incorporate_b(1) = incorporate(ind(1))
                                nr(0) = Str(Round(frac_muc_m(j_dif, 0)))
                                name_ch(0) = name_fertz(ind(j_dif))


                                fnc(0) = price_fertz(ind(j_dif))

                                If frac_muc_m(j_dif, 1) > 0 Then
                                    deltan = 0
                                Else
                                    deltan = nn1 - pha_denom * cnz(ind_best)
                                End If


                            End If


                            ' deltan is the N the compound supplies beyond the need and overrides
                            ' the value set above. For example, 200 × 0.15 = 30 against a need of
                            ' 20 gives 10. It is reported as a surplus and subtracted in the loss
                            ' step.
                            If nn1 - pha_denom * pno_c > 0 Then
                                deltan = 0
                            Else
                                deltan = -(nn1 - pha_denom * pno_c)
                            End If

                            fna = ar_prc(j_dif)


                        End If

                    End If
                Else
                    ' This path searches the master list instead of the grid and prices candidates
                    ' with price_fert; 999 marks that no compound was found.
                    delta_min = 1000000
                    ind_best = 999

                    ' The compound is treated as incorporated, which sets the surface class used
                    ' for volatilisation.
                    incorporate_b(0) = 1
                    ' The P and K needs are reduced by the surplus carried from earlier crops: a
                    ' need of 40 with a balance of 15 leaves 25.
                    pinc = pp1 - p_balance
                    kinc = kk1 - k_balance


                    ' If either reduced need is zero or less, no compound is sought and ind_best
                    ' stays 999.
                    If pinc > 0 And kinc > 0 Then

                        For j_fert = 1 To number_fertilizer_list
                            ' Only mineral (organic_code 0) type 7 products are candidates.
                            If type_fert(j_fert) = 7 And organic_code(j_fert) = 0 Then
                                nt = cn(j_fert) / 100
                                ppt = cp(j_fert) / 100
                                k2ot = ck(j_fert) / 100

                                ' Without N fixation, only P and K are fitted, with the type 5
                                ' formula and delta measured as relative error.
                                If n_fix_c(ijk) = 0 Then

                                    pch = (ppt / pinc + k2ot / kinc) / ((ppt / pinc) ^ 2 + (k2ot / kinc) ^ 2)

                                    delta = (pch * ppt / pinc - 1) ^ 2 + (pch * k2ot / kinc - 1) ^ 2

                                    If n_type_fert(1) > 0 And ind(1) <> 0 Then
                                        price_nut = pch * price_fert(j_fert) + price_fert(ind(1)) *
                                (nn1 - pch * nt / cnz(ind(1)))
                                    Else
                                        price_nut = pch * price_fert(j_fert)
                                    End If

                                Else ' nitrogen fixation

                                    ' With N fixation, N is fitted as a third nutrient; the
                                    ' formula extends to three terms and delta is in absolute
                                    ' units.
                                    pch = (ppt / pinc + k2ot / kinc + nt / nn1) /
                            ((ppt / pinc) ^ 2 + (k2ot / kinc) ^ 2 + (nt / nn1) ^ 2)
                                    delta = (pch * ppt - pinc) ^ 2 + (pch * k2ot - kinc) ^ 2 + (pch * nt - nn1) ^ 2

                                    If n_type_fert(1) > 0 And ind(1) <> 0 Then
                                        price_nut = pch * price_fert(j_fert) + price_fert(ind(1)) *
                                (nn1 - pch * nt / cnz(ind(1)))
                                    Else
                                        price_nut = pch * price_fert(j_fert)
                                    End If
                                End If

                                ' The best fit wins, with the first of equal fits kept; pno_c
                                ' stores its N fraction.
                                If delta < delta_min Then
                                    ar1 = price_nut
                                    ind_best = j_fert
                                    pha_denom = pch
                                    delta_min = delta

                                    pno_c = nt
                                End If
                            End If
                        Next
                    End If

                    ' The straight N amount is the N not covered by the compound divided by the
                    ' straight's N fraction; a negative result clears the slot.
                    If n_type_fert(1) > 0 And ind(1) <> 0 Then
                        If (nn1 - pha_denom * pno_c) / cnz(ind(1)) < 0 Then
                            nr(1) = ""
                            name_ch(1) = ""
                        Else

                            nr(1) = Str(Round((nn1 - pha_denom * pno_c) / cnz(ind(1))))
                            ind_f(1) = ind(1)

                            incorporate_b(1) = incorporate(ind(1))
                        End If

                    End If

                    nr(0) = Str(Round(pha_denom))

                    ' A found compound fills slot 0 and sets deltan as in the type 7 branch.
                    If ind_best <> 999 Then
                        fnc(0) = price_fert(ind_best)
                        name_ch(0) = name_fert(ind_best)
                        ind_f(0) = ind_best
                        If nn1 - pha_denom * pno_c > 0 Then
                            deltan = 0
                        Else
                            deltan = -(nn1 - pha_denom * pno_c)
                        End If
                    Else
                        ' With no compound found, vs(79) and vs(80) take the slot 0 name and slot
                        ' 1 amount.
                        name_ch(0) = vs(79)
                        nr(1) = vs(80)
                    End If

                    fna = ar1
                End If

                ' som divided by 1.72, the usual factor between soil organic matter and organic
                ' carbon.
                orgc = som / 1.72
                sum_denit = 0
                sum_volat = 0
                sum_leach = 0
                sum_gross = 0
                sum_loss = 0

                ' Only slot 1, the straight N, is raised for losses; compound, P and K amounts
                ' stay as chosen.
                For j = 1 To 1
                    If Val(nr(j)) > 0 Then
                        ' Finds the master-list row of the slot's product; Exit For leaves jl on
                        ' the match.
                        For jl = 1 To number_fertilizer_list
                            If name_ch(j) = name_fert(jl) Then
                                Exit For
                            End If
                        Next
                        ' Type 5 products skip the loss adjustment.
                        If type_fert(jl) <> 5 Then
                            ' Disturbance class: tillage = 1 gives 1 for mineral and 3 for organic
                            ' products, and any other tillage gives 2.
                            If tillage = 1 Then
                                If organic_code(jl) = 0 Then
                                    soil_disturbance = 1
                                Else
                                    soil_disturbance = 3
                                End If
                            Else
                                soil_disturbance = 2
                            End If

                            ' Organic matter class: below 2 gives 1, above 5 gives 3, and 2 to 5
                            ' gives 2, so som = 3.5 falls in class 2.
                            If som < 2 Then
                                soil_organic = 1
                            Else
                                If som > 5 Then
                                    soil_organic = 3
                                Else
                                    soil_organic = 2
                                End If
                            End If


                            ' Both combo indices are shifted by one to match the 1-based table
                            ' indices, and the denitrification table value is a percent.
                            clima_type = climate_clb.SelectedIndex + 1
                            drainclass = drain(soil_type_num_cb.SelectedIndex + 1)

                            fdeni1 = f_denit(soil_disturbance, soil_organic, clima_type, drainclass) / 100

                            ' Volatilisation is counted only for products with an NH4 share or
                            ' organic products; others get 0.
                            If frac_nh4(jl) > 0 Or organic_code(jl) = 1 Then


                                ' pH class: above 7 gives 1, 7 or below gives 2.
                                If ph_nad.Value > 7 Then
                                    phh = 1
                                Else
                                    phh = 2
                                End If


                                ' Master rows 4, 5 and 9 and organic products go to class 1, all
                                ' others to class 2.
                                If jl = 5 Or jl = 4 Or jl = 9 Or organic_code(jl) = 1 Then
                                    cultivated = 1
                                Else
                                    cultivated = 2
                                End If


                                ' An incorporated product gets surface class 2, a surface-applied
                                ' one class 1.
                                If incorporate_b(j) = 1 Then
                                    surface = 2
                                Else
                                    surface = 1
                                End If

                                ' Above 250 and below 100 use table classes 1 and 2; from 100 to
                                ' 250 the value is interpolated. With class 2 at 20 and class 1 at
                                ' 10, a CEC of 175 gives 20 + 75 × (10 − 20) / 150 = 15.
                                If CEC_nad.Value > 250 Then
                                    cec_p = 1
                                Else
                                    If CEC_nad.Value < 100 Then
                                        cec_p = 2
                                    Else
                                        cec_p = 3
                                    End If
                                End If


                                If cec_p <> 3 Then
                                    fracvol = f_volat(phh, cultivated, surface, cec_p, clima_type)
                                Else
                                    fracvol =
                                f_volat(phh, cultivated, surface, 2, clima_type) + _
                                        (CEC_nad.Value - 100) * (f_volat(phh, cultivated, surface, 1, clima_type) -
                                                                      f_volat(phh, cultivated, surface, 2, _
                                                                              clima_type)) / 150
                                End If

                            Else
                                fracvol = 0
                            End If


                            ' fracvol is a percent, scaled by the product's NH4 share and turned
                            ' into a fraction at frac_volat.
                            fracvol *= frac_nh4(jl)
                            fnac = Val(nr(j)) * cn(jl) / 100
                            If fnac <> 0 Then

                                ' This equals fnac − deltan, the N applied less the compound
                                ' surplus: 70 − 10 = 60. The guard avoids dividing by zero.
                                fnac = (1 - deltan / fnac) * fnac
                            End If


                            frac_volat = fracvol / 100

                            ' Gross N grows to cover leaching, volatilisation and denitrification.
                            ' For fnac 100, fnl 0.1, frac_volat 0.1 and fdeni1 0.2: (125 + 4) / (1
                            ' − 0.2 × 0.9 / 4) = 129 / 0.955 ≈ 135.1.
                            pha2p = (fnac / (1 - fnl(n_type_soil) - frac_volat) + 20 * fdeni1) / _
                            (1 - fdeni1 * (1 - frac_volat) / 4)


                            ' sum_gross is the gross N. sum_denit is the extra added for fdeni1,
                            ' sum_volat the volatilised share and sum_leach the leached share;
                            ' these three sum to sum_loss.
                            sum_gross = sum_gross + pha2p
                            sum_denit = sum_denit + pha2p - fnac / (1 - fnl(n_type_soil) - frac_volat)
                            sum_volat = sum_volat + pha2p * fracvol / 100
                            sum_leach = sum_leach + pha2p * fnl(n_type_soil)


                            ' The slot amount becomes the product that supplies the gross N; the S
                            ' in the extra product delta_f is added to s_balance.
                            If pha2p <> 0 Then
                                delta_f = pha2p / (cn(jl) / 100) - Val(nr(j))

                                nr(j) = Str(Round(pha2p / (cn(jl) / 100)))
                                s_balance = s_balance + delta_f * cs(jl) / 100
                            End If
                        End If
                    End If
                Next
                ' Total N loss for the crop, written to dgv4 and the file.
                sum_loss = sum_volat + sum_denit + sum_leach

                ' nlossp is total loss as a percent of gross N. With no loss it is 0, so
                ' sum_gross is never divided into zero.
                If sum_loss <> 0 Then
                    nlossp = sum_loss / sum_gross * 100
                Else
                    nlossp = 0
                End If


                ' Charge balance of the harvested part: each content is divided by its mw_ value
                ' and weighted by charge, +1 for K, +2 for Ca and Mg, −2 for S and −1 for P, then
                ' divided by 100. ib_r does the same for residues.
                ib_y = (k_harv(ijk) / mw_k + 2 * ca_harv(ijk) / mw_ca + 2 * mg_harv(ijk) / mw_mg - 2 * _
                        s_harv(ijk) / mw_s - p_harv(ijk) / mw_p) / 100


                ib_r = (k_res(ijk) / mw_k + 2 * ca_res(ijk) / mw_ca + 2 * mg_res(ijk) / mw_mg - 2 * _
                        s_res(ijk) / mw_s - p_res(ijk) / mw_p) / 100


                ' Yield from grid column 1 scaled by dmh gives dry matter. Residue follows from
                ' the harvest index: 8000 at 0.4 gives 8000 × 0.6 / 0.4 = 12000.
                ydm = Crop_info(1, ijk - 1).Value.ToString * dmh(ijk) / 100
                harvest_index = Crop_info(3, ijk - 1).Value.ToString / 100
                fresfield = Crop_info(4, ijk - 1).Value.ToString / 100
                rdm = ydm * (1 - harvest_index) / harvest_index


                ' Cation excess removed: all of the yield plus the residue share 1 − fresfield
                ' that leaves the field, divided by 1000.
                ece = (ydm * ib_y + rdm * (1 - fresfield) * ib_r) / 1000
                ' These sums start at zero for each crop, unlike the Ca, Mg and S balances.
                sum_h = 0
                sum_n = 0
                sum_l = 0
                sum_pf = 0
                sum_kf = 0
                fnac1 = 0
                fnac2 = 0

                ' All four slots, including the compound, now count toward H, leached N, applied P
                ' and K and the element balances.
                For j = 0 To 3

                    ' An empty name skips the lookup, so jl keeps the row found for an earlier
                    ' slot.
                    If name_ch(j) <> "" Then
                        For jl = 1 To number_fertilizer_list
                            If name_ch(j) = name_fert(jl) Then
                                Exit For
                            End If
                        Next
                    End If


                    ' Dividing by mw_n, the molar mass of N, turns kg N into kmol N.
                    sum_h = sum_h + hpern(jl) * Val(nr(j)) * cn(jl) / 100 / mw_n
                    ' Leached N is the applied N in kmol times the soil type's leaching fraction
                    ' fnl.
                    sum_l = sum_l + cn(jl) / 100 * Val(nr(j)) / mw_n * fnl(n_type_soil)
                    sum_n = sum_n + Val(nr(j)) / mw_n * cn(jl) / 100
                    sum_pf = sum_pf + Val(nr(j)) * cp(jl) / 100
                    sum_kf = sum_kf + Val(nr(j)) * ck(jl) / 100
                    ' ca_balance, mg_balance and s_balance are never reset per crop. They run over
                    ' the whole rotation and are averaged at the end.
                    ca_balance = ca_balance + Val(nr(j)) * cca(jl) / 100
                    mg_balance = mg_balance + Val(nr(j)) * cmg(jl) / 100
                    s_balance = s_balance + Val(nr(j)) * cs(jl) / 100

                    ' fnac1 gathers 10% of each product's NH4 N, and fnac2 all its N, for the
                    ' frac_ca share.
                    fnac1 = fnac1 + Val(nr(j)) * cn(jl) / 100 * 0.1 * frac_nh4(jl)

                    fnac2 = fnac2 + Val(nr(j)) * cn(jl) / 100
                Next

                If lname(ijk) = "Oryza sativa" Then ' for rice
                    frac_ca = 1
                Else
                    ' Otherwise frac_ca is 10% of each product's NH4 N, taken over all fertilizer
                    ' N, and 0 when the crop gets no fertilizer N.
                    If fnac2 <> 0 Then frac_ca = fnac1 / fnac2 Else frac_ca = 0
                End If


                n_leach = sum_l


                ' frac_fix is the share of crop N that is fixed. delta_h adds fertilizer H,
                ' mineralised N, leached N and removed cations, subtracts crop N uptake not
                ' covered by fixation or frac_ca, and scales the result by 50.
                frac_fix = n_kg_fix(ijk) / n_kg_crop(ijk)
                delta_h(ijk) = (sum_h + n_kg_min(ijk) / mw_n + n_leach + ece - (1 - frac_fix - frac_ca) * _
                                n_kg_crop(ijk) / mw_n) * 50

                cost = 0


                ' Amounts are converted by u2 and rounded before pricing, so cost uses the shown
                ' amounts; empty or non-positive slots lose their names.
                For j = 0 To 3
                    If Val(nr(j)) > 0 Then
                        nr(j) = Str(Round(Val(nr(j)) / u2))

                        cost = cost + Val(nr(j)) * fnc(j)
                    Else
                        nr(j) = ""
                        name_ch(j) = ""
                    End If
                Next

                ' Ten values in DataGridView_result column order; each element fills one cell. The
                ' lime need and the N loss have their own grids (dgv6, dgv4). text3, text4 and text5
                ' follow the same rule for their grids.
                name_sum = New String() {crop_name(ijk), name_ch(0), nr(0), name_ch(1), nr(1), name_ch(2), nr(2), _
                                 name_ch(3), nr(3), Str(Round(cost * u3))}
                text3 = New String() {crop_name(ijk), Str(Round(sum_volat / u2)), Str(Round(sum_denit / u2)), _
                                  Str(Round(sum_leach / u2)), Str(Round(sum_loss / u2))}
                text4 = New String() {Str(Round(delta_h(ijk) / u2))}
                text5 = New String() {Str(Round(nlossp))}
                'Add data row to current results tables
                DataGridView_result.Rows.Add(name_sum)
                dgv4.Rows.Add(text3)
                dgv6.Rows.Add(text4)
                n_loss_pc.Rows.Add(text5)
                DataGridView_result.ClearSelection()
                dgv4.ClearSelection()
                dgv6.ClearSelection()
                n_loss_pc.ClearSelection()

                ' The compound part goes at the end of the file line, after the straights.
                If nr(0) <> "" Then
                    text6 = name_ch(0) & " " & nr(0) & " " & vs(81) & " "
                Else
                    text6 = ""
                End If


                ' Each non-empty straight amount gets its unit text and a separator.
                For j = 1 To 3
                    If nr(j) <> "" Then
                        nr(j) = nr(j) & " " & vs(81) & ",  "
                    End If
                Next
                nr1 = crop_name(ijk) & ":   " & name_ch(1) & " " & nr(1) & "  " & name_ch(2) & " " & _
                nr(2) & "  " & name_ch(3) & " " & nr(3) & text6 & " " & vs(82) & ",  " & Str(Round(cost * u3)) & " " & _
                vs(83)

                ' Per-crop report: product line, delta_h, N loss in kg and N loss as a percent.
                file.WriteLine(nr1)
                file.WriteLine(vs(98) & " " & Str(Round(delta_h(ijk) / u2)) & " " & vs(81) & " " & vs(99))
                file.WriteLine("N  " & vs(103) & " " & Str(Round(sum_loss / u2)) & " " & vs(81))
                file.WriteLine("N  " & vs(103) & " " & Str(Round(nlossp)) & " % ")

                file.WriteLine("")

                ' Reports the N the compound supplies beyond the need, when there is any.
                If deltan > 0 Then
                    nr1 = vs(84) & "  " & Str(Round(deltan / u2)) & " " & vs(75)

                    file.WriteLine(nr1)
                    file.WriteLine("")
                End If

                'next year
                p_balance = p_balance + sum_pf - pp1
                k_balance = k_balance + sum_kf - kk1


                ' Ca and Mg lose the exported amounts. S also loses residue S: residue dry matter
                ' y·dmh/100·(100−h_i)/h_i, times the share fres/100 and the S content s_res/100,
                ' scaled by burning(ijk).
                ca_balance = ca_balance - Ca_exported(ijk)
                mg_balance = mg_balance - Mg_exported(ijk)
                s_balance = s_balance - S_exported(ijk) - y(ijk) * dmh(ijk) / 100 * (100 - h_i(ijk)) / h_i(ijk) * _
                         fres(ijk) / 100 * s_res(ijk) / 100 * burning(ijk)
            Next

            DataGridView_result.ClearSelection()
            file.writeline("")
            file.writeline("")

            ' Averages per crop over the rotation; the file line appears only when the P or K
            ' balance is positive, while dgv2 gets the row every time.
            If p_balance > 0 Or k_balance > 0 Then
                nr1 = vs(85) & "  " & Str(Round(p_balance / n_rotation / u2)) & "  " & vs(76) & _
                    ",  " & Str(Round(k_balance / n_rotation / u2)) & "  " & vs(77)

                file.WriteLine(nr1)
                file.WriteLine("")
                file.WriteLine("")
            End If


            ' The Ca, Mg and S line is written only when CaMgS(1) is set.
            If CaMgS(1) = True Then
                nr1 = vs(85) & "  " & Str(Round(ca_balance / n_rotation / u2)) & "  " & vs(86) & _
                    ",  " & Str(Round(mg_balance / n_rotation / u2)) & "  " & vs(87) & ",  " & Str(Round(s_balance / _
                        n_rotation / u2)) & "  " & vs(88)


                file.WriteLine(nr1)
                file.WriteLine("")
                file.WriteLine("")
            End If
            ' One dgv2 row per click holds the five average balances in the order P, K, Ca, Mg, S.
            text4 = New String() {Str(Round(p_balance / n_rotation / u2)), Str(Round(k_balance / n_rotation / u2)), _
                          Str(Round(ca_balance / n_rotation / u2)), Str(Round(mg_balance / n_rotation / u2)), Str(Round(s_balance /
                            n_rotation / u2))}
            dgv2.Rows.Add(text4)
            dgv2.ClearSelection()


            ' For crops with cv above zero, writes three entries of n_fert_i (columns 2, 8 and 5),
            ' each divided by u2.
            For ijk = 1 To n_rotation


                If cv(ijk) > 0 Then
                    file.writeline("")

                    file.writeline("*** " & vs(89) & " " & crop_name(ijk))
                    file.writeline("")


                    file.writeline(vs(90) & "  " & Str(Round(n_fert_i(ijk, 2) / u2)) & "  " & vs(75))
                    file.writeline("")

                    file.writeline(vs(91) & "  " & Str(Round(n_fert_i(ijk, 8) / u2)) & "  " & vs(75))
                    file.writeline("")
                    file.writeline(vs(92) & "  " & Str(Round(n_fert_i(ijk, 5) / u2)) & "  " & vs(75))
                    file.writeline("")

                End If
            Next
        End Using
        ' Switches to the third tab once the file is closed.
        TabControl1.SelectedIndex = 2

    End Sub

End Class
