' Handles the input-side events of the all_forms form. These events build a crop rotation from the
' crop list, add fertilizers with their nutrient contents and price, set soil, climate and
' strategy options, and open the help documents and links. Crop and fertilizer choices copy values
' from 1-based catalogue arrays, indexed by list position plus one, into rotation slots and into
' running totals (cum_n, cum_p, cum_k) kept on the class. Button2_Click reads the edited Crop_info
' grid back into per-crop arrays and writes a text summary to results.txt in the current
' directory. It then clears the result tables and calls fertilizer_1.calc_requirements, followed
' by show_requirements. Button8_Click resets the totals and tables so a new fertilizer choice
' starts from zero.
Imports System.IO
Imports System.Math

Partial Public Class all_forms

    Private Sub combobox_fertilizers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_fertilizers.SelectedIndexChanged
        Dim value As Integer
        ' value starts at 1, meaning every needed nutrient is covered, and drops to 0 as soon as
        ' one required nutrient has a zero cumulative total.
        value = 1
        Dim cn_r As String
        Dim cp_r As String
        Dim ck_r As String

        Dim cca_r As String
        Dim cmg_r As String
        Dim cs_r As String


        Dim price_f As String
        ' SelectedIndex is -1 when nothing is selected, and the handler then does nothing.
        If ComboBox_fertilizers.SelectedIndex <> -1 Then
            listbox_selectedb.Items.Add(ComboBox_fertilizers.SelectedItem)
            ' The catalogue arrays are 1-based while SelectedIndex is 0-based, so the first item
            ' in the combo box (index 0) reads slot 1.
            cn_r = cn(ComboBox_fertilizers.SelectedIndex + 1)
            cp_r = cp(ComboBox_fertilizers.SelectedIndex + 1)
            ck_r = ck(ComboBox_fertilizers.SelectedIndex + 1)
            cca_r = cca(ComboBox_fertilizers.SelectedIndex + 1)
            cmg_r = cmg(ComboBox_fertilizers.SelectedIndex + 1)
            cs_r = cs(ComboBox_fertilizers.SelectedIndex + 1)
            price_f = price_fert(ComboBox_fertilizers.SelectedIndex + 1)
            ' The price is multiplied by u3 and shown with two decimals, while nutrient contents
            ' get one decimal. Rows appear in the order fertilizers were chosen, and choosing the
            ' same one twice adds a second row.
            fert_info.Rows.Add(ComboBox_fertilizers.SelectedItem, FormatNumber((CDbl(price_f) * u3), 2), FormatNumber(cn_r, 1), FormatNumber(cp_r, 1), FormatNumber(ck_r, 1), FormatNumber(cca_r, 1), FormatNumber(cmg_r, 1), FormatNumber(cs_r, 1))

            ' These totals carry over between selections and are reset only by Button8_Click. Here
            ' they serve just to test whether any chosen fertilizer supplies a nutrient at all.
            cum_n = cum_n + cn(ComboBox_fertilizers.SelectedIndex + 1)
            cum_p = cum_p + cp(ComboBox_fertilizers.SelectedIndex + 1)
            cum_k = cum_k + ck(ComboBox_fertilizers.SelectedIndex + 1)
            fert_info.ClearSelection()

            '' This check if any fertilizer contains sufficient N, P, and K to satisfy the N,P,K needs of the rotation
            If cum_n_rot > 0 And cum_n = 0 Then
                value = 0
            End If
            ' For example, if the rotation needs P (cum_p_rot = 5) but every chosen fertilizer has
            ' 0 P, cum_p stays 0, value becomes 0 and the button turns red.
            If cum_p_rot > 0 And cum_p = 0 Then
                value = 0
            End If
            If cum_k_rot > 0 And cum_k = 0 Then
                value = 0
            End If

            ' The colour is updated only while Option_NPK is unchecked; when it is checked,
            ' Button3b keeps whatever colour it had.
            If Option_NPK.Checked = False Then
                If value = 0 Then
                    Button3b.ForeColor = Color.Red
                Else
                    Button3b.ForeColor = Color.Green
                End If
            End If
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageBox.Show("Copyright ©2020. Karl R. Hartmann.  All Rights Reserved. Permission to use, copy, modify, and distribute this software and its documentation for educational, research, and not-for-profit purposes, without fee and without a signed licensing agreement, is hereby granted, provided that the above copyright notice, this paragraph and the following two paragraphs appear in all copies, modifications, and distributions" & vbCrLf & "IN NO EVENT SHALL THE AUTHOR BE LIABLE TO ANY PARTY FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL, OR CONSEQUENTIAL DAMAGES, INCLUDING LOST PROFITS, ARISING OUT OF THE USE OF THIS SOFTWARE AND ITS DOCUMENTATION, EVEN IF THE AUTHOR HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGE." & vbCrLf & "THE AUTHOR SPECIFICALLY DISCLAIMS ANY WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE AND ACCOMPANYING DOCUMENTATION, IF ANY, PROVIDED HEREUNDER IS PROVIDED AS IS. THE AUTHOR HAS NO OBLIGATION TO PROVIDE MAINTENANCE, SUPPORT, UPDATES, ENHANCEMENTS, OR MODIFICATIONS." & vbCrLf)
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Opens vs(123) with the shell's default handler; LinkLabel1 and LinkLabel2 open the same
        ' target.
        Process.Start(vs(123))
    End Sub


    Private Sub LinkLabel2_LinkClicked_1(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start(vs(123))
    End Sub

    Private Sub soil_type_num_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soil_type_num_cb.SelectedIndexChanged
        ' CEC_typ is also 1-based, so the soil type at list position 0 sets CEC_nad to CEC_typ(1).
        CEC_nad.Value = CEC_typ(soil_type_num_cb.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Resets the fertilizer choice: it zeroes the cumulative N, P and K, empties the grids, puts
    ''' Button3b back to red on beige, unchecks Option_NPK and switches to the second tab (index 1).
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        cum_n = 0
        cum_p = 0
        cum_k = 0
        Call clear_tables()
        Button3b.BackColor = Color.Beige
        Button3b.ForeColor = Color.Red
        Option_NPK.Checked = False
        Me.TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' The incorporate flags are zeroed first, for slots 1 to the current fert_info row count,
    ''' because once Rows.Clear has run that count is 0. The method then empties fert_info,
    ''' DataGridView_result, dgv4, dgv6, dgv2 and n_loss_pc.
    ''' </summary>
    Private Sub clear_tables()
        For i = 1 To fert_info.Rows.Count
            incorporate(i) = 0
        Next
        fert_info.ClearSelection()
        fert_info.Rows.Clear()
        fert_info.Refresh()

        DataGridView_result.ClearSelection()
        DataGridView_result.Rows.Clear()
        DataGridView_result.Refresh()

        dgv4.ClearSelection()
        dgv4.Rows.Clear()
        dgv4.Refresh()

        dgv6.ClearSelection()
        dgv6.Rows.Clear()
        dgv6.Refresh()

        dgv2.ClearSelection()
        dgv2.Rows.Clear()
        dgv2.Refresh()

        n_loss_pc.ClearSelection()
        n_loss_pc.Rows.Clear()
        n_loss_pc.Refresh()

        ijk = 0
        For Each r As DataGridViewRow In fert_info.Rows
            ijk = ijk + 1
            Dim chk As DataGridViewCheckBoxCell = DirectCast(r.Cells(check_incorporate.Name), DataGridViewCheckBoxCell)
            If chk.Value IsNot Nothing Then
                If chk.Value = True Then
                    chk.Value = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' End stops the application at once, so no further code in the form runs.
    ''' </summary>
    Private Sub Button1b_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1b.Click
        End
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Application.Restart closes and relaunches the program, so every shared array and total
        ' starts fresh.
        Application.Restart()
    End Sub

    Private Sub show_reading()

        ' The PDF is written from the embedded resource only when it is missing from the current
        ' directory, so an existing copy is reused. The relative path in FileStream also resolves
        ' against the current directory.
        If Not File.Exists(FileSystem.CurDir() & "\reading_fertilicalc.pdf") Then
            Dim bytes As Byte() = My.Resources.reading
            Using fs As New FileStream("reading_fertilicalc.pdf", FileMode.Create)
                fs.Write(bytes, 0, bytes.Length)

            End Using
        End If
        ' Process.Start opens the file with whatever program the system associates with PDFs.
        Process.Start("reading_fertilicalc.pdf")
    End Sub


    ''' <summary>
    ''' Makes the checked list act like a radio group: the selected item is checked and every other
    ''' item is unchecked.
    ''' </summary>
    Private Sub climate_clb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles climate_clb.SelectedIndexChanged
        Dim j_cl As Integer
        Dim i_cl As Integer
        j_cl = climate_clb.SelectedIndex
        For i_cl = 0 To climate_clb.Items.Count - 1
            If i_cl <> j_cl Then
                climate_clb.SetItemChecked(i_cl, False)
            Else
                climate_clb.SetItemChecked(j_cl, True)
            End If
        Next i_cl

    End Sub

    Private Sub show_manual()

        If Not File.Exists(FileSystem.CurDir() & "\manual_fertilicalc.pdf") Then
            Dim bytes As Byte() = My.Resources.manual
            Using fs As New FileStream("manual_fertilicalc.pdf", FileMode.Create)
                fs.Write(bytes, 0, bytes.Length)

            End Using
        End If
        Process.Start("manual_fertilicalc.pdf")
    End Sub

    Private Sub strat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles strat.SelectedIndexChanged
        Dim j_cl As Integer
        Dim i_cl As Integer

' This label is the target of the GoTo below, so the single-check pass can be redone after the
' selection is forced.
set_checks:
        j_cl = strat.SelectedIndex
        For i_cl = 0 To strat.Items.Count - 1
            If i_cl <> j_cl Then
                strat.SetItemChecked(i_cl, False)
            Else
                strat.SetItemChecked(j_cl, True)
            End If
        Next i_cl
        ' When both soil P and K are 0, only index 3 (the fourth strategy) is allowed. For
        ' example, picking index 1 with both at 0 forces the selection to 3, and the second pass
        ' marks item 3 as the only checked one. On that pass j_cl = 3, so the GoTo is not taken
        ' again. Setting SelectedIndex also raises this handler once more from inside the first
        ' call.
        If P_soil.Value = 0 And K_soil.Value = 0 And j_cl <> 3 Then
            j_cl = 3
            strat.SelectedIndex = 3
            GoTo set_checks ' to check that strat is at the right one
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Application.Restart()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(vs(123))
    End Sub

    ''' <summary>
    ''' Shows the credits and reference titles in a message box whose caption is vs(7) followed by
    ''' two spaces.
    ''' </summary>
    Private Sub credits()
        Dim a1 As String = "* Brandt T., Olsen P., Hartmann K.R., Varga S. (2016) Fertilization with phosphorus, potassium and other nutrients. Chapter 26"
        Dim a2 As String = "* Brandt T., Olsen P., Hartmann K.R. (2016) Fertilizers. Chapter 23"
        Dim a3a As String = "* Olsen P., Brandt T., Varga S., Hartmann K.R. (2016) Nitrogen fertilization I: The nitrogen balance.  Chapter 24"
        Dim a3b As String = "* Olsen P., Brandt T., Varga S., Hartmann K.R. (2016) Nitrogen fertilization II: Fertilizer requirements.  Chapter 25"
        Dim version As String

        version = vs(7) & "  " ' this is the version

        Dim a5 As String
        a5 = " In : Hartmann & Novak, 2016. Principles of Agronomy for Sustainable Agriculture. Springer"
        Dim a6 As String = "K.R. Hartmann, D. Whitcombe, H. Lindqvist, E. Moreau . Westbrook Institute & U. Eastvale, Spain"
        Dim a7 As String = "T. Brandt, U. Southfield"
        Dim a8 As String = "P. Olsen, U. Northfield"
        Dim a9 As String
        Dim a10 As String = "Program development"

        ' The closing line a9 is built from vs(107) and vs(108) only when vs(108) is not "***";
        ' otherwise the message ends with blank lines.
        If vs(108) <> "***" Then
            a9 = vs(107) & " " & vs(108)
        Else
            a9 = ""
        End If


        ' Message with the current version
        MessageBox.Show(a1 & Environment.NewLine & a2 & Environment.NewLine & a3a & Environment.NewLine & a3b & Environment.NewLine & Environment.NewLine & a5 & Environment.NewLine & Environment.NewLine & Environment.NewLine & a10 & Environment.NewLine & Environment.NewLine & a6 & Environment.NewLine & a7 & Environment.NewLine & a8 & Environment.NewLine & Environment.NewLine & a9, version)

    End Sub

    Private Sub Crop_info_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim dheight As Integer, dwidth As Integer
        dheight = e.RowIndex
        dwidth = e.ColumnIndex
    End Sub


    ''' <summary>
    ''' Shows the Latin name of the crop chosen in ComboBox1. It scans name_crop from 1 to n_crops
    ''' and stops at the first exact name match. ListBox3 is cleared first, so it holds a single
    ''' entry.
    ''' </summary>
    Private Sub combobox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        'make ListBox3 blank first
        ListBox3.Items.Clear()
        Dim i As Integer
        For i = 1 To n_crops Step 1
            If name_crop(i) = ComboBox1.SelectedItem Then
                Exit For
            End If
        Next
        ListBox3.Items.Add(latin_name(i))

    End Sub

    ''' <summary>
    ''' Appends the selected crop to the rotation. i_n_rotation advances by one and becomes the slot
    ''' that receives the crop's harvest, residue and nutrient values, copied from the catalogue row
    ''' with the same name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim bs As String = "0"

        Dim n_h_n As String
        Dim p_h_n As String
        Dim k_h_n As String


        Dim crop_x As Integer

        Dim hi_s As Single
        Dim fres_s As Single

        ' Check to see if an item is selected in ComboBox1
        If ComboBox1.SelectedIndex <> -1 Then

            i_n_rotation = i_n_rotation + 1
            ListBox2.Items.Add(ComboBox1.SelectedItem)
            ' The loop does not stop at a match, so if two catalogue rows share a name, the values
            ' of the later row are the ones kept.
            For crop_x = 1 To n_crops
                If name_crop(crop_x) = ComboBox1.SelectedItem Then
                    n_harv(i_n_rotation) = n_h(crop_x)
                    P_harv(i_n_rotation) = p_h(crop_x)
                    k_harv(i_n_rotation) = k_h(crop_x)
                    n_res(i_n_rotation) = n_r(crop_x)
                    P_res(i_n_rotation) = p_r(crop_x)
                    k_res(i_n_rotation) = k_r(crop_x)
                    ca_harv(i_n_rotation) = ca_h(crop_x)
                    mg_harv(i_n_rotation) = mg_h(crop_x)
                    s_harv(i_n_rotation) = s_h(crop_x)
                    ca_res(i_n_rotation) = ca_r(crop_x)
                    mg_res(i_n_rotation) = mg_r(crop_x)
                    s_res(i_n_rotation) = s_r(crop_x)
                    hi_s = hi_est(crop_x)
                    fres_s = fres_est(crop_x)
                    n_fix_c(i_n_rotation) = N_fix_code(crop_x)
                    n_n(i_n_rotation) = N_min(crop_x)
                    n_x(i_n_rotation) = N_max(crop_x)
                    ' An N_min of 0 marks a crop without an N range. Both bounds then fall back to
                    ' the harvest N; for example, n_harv = 120 gives n_n = n_x = 120.
                    If n_n(i_n_rotation) = 0 Then
                        n_n(i_n_rotation) = n_harv(i_n_rotation)
                        n_x(i_n_rotation) = n_harv(i_n_rotation)
                    End If
                    crop_type(i_n_rotation) = type_crop(crop_x)
                    crop_name(i_n_rotation) = name_crop(crop_x)
                    dmh(i_n_rotation) = dm_h(crop_x)
                    dmr(i_n_rotation) = dm_r(crop_x)
                    lname(i_n_rotation) = latin_name(crop_x)
                End If
            Next
            n_h_n = n_harv(i_n_rotation)
            p_h_n = P_harv(i_n_rotation)
            k_h_n = k_harv(i_n_rotation)

            ' The new Crop_info row starts with "0" in columns 1, 2 and 8 and fills columns 3 to 7
            ' from the catalogue. Button2_Click reads these same column positions back by number,
            ' so the column order must stay matched.
            Crop_info.Rows.Add(ComboBox1.SelectedItem, bs, bs, Str(hi_s), Str(fres_s), FormatNumber(n_h_n, 2), FormatNumber(p_h_n, 2), FormatNumber(k_h_n, 2), "0")


        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim report_text As String
        Dim header_line As String
        Dim P_soil_0 As String
        Dim K_soil_0 As String
        Dim OrgMat_0 As String
        Dim strategy_names(4) As String

        ' Crop rows are matched to rotation slots by position, with Crop_info row i-1 feeding slot
        ' i. ListBox2 and Crop_info both grow by one row per click in Button1_Click, so their
        ' counts agree.
        n_rotation = ListBox2.Items.Count

        Using outputFile As New StreamWriter(FileSystem.CurDir() & "\results.txt")


            report_text = Date.Now.ToLongDateString
            header_line = "FertiliCalc"
            outputFile.WriteLine(header_line) ' Line to be written
            outputFile.WriteLine("")

            header_line = vs(8) & "  " & report_text
            outputFile.WriteLine(header_line) ' Line to be written
            outputFile.WriteLine("")
            outputFile.WriteLine("")

            outputFile.WriteLine("*** " & vs(9))
            outputFile.WriteLine("")

            For i = 1 To n_rotation

                ' Each cell is read as text and converted with CDbl, so every cell in columns 1 to
                ' 8 must hold a number for the run to continue.
                y(i) = CDbl(Crop_info(1, i - 1).Value.ToString())
                cv(i) = CDbl(Crop_info(2, i - 1).Value.ToString())
                h_i(i) = CDbl(Crop_info(3, i - 1).Value.ToString())
                fres(i) = CDbl(Crop_info(4, i - 1).Value.ToString())
                n_harv(i) = CDbl(Crop_info(5, i - 1).Value.ToString())
                P_harv(i) = CDbl(Crop_info(6, i - 1).Value.ToString())
                k_harv(i) = CDbl(Crop_info(7, i - 1).Value.ToString())
                irrigation(i) = CDbl(Crop_info(8, i - 1).Value.ToString())

                ' The yield is scaled by u1 right after it is read, and the scaled value is both
                ' written to the report and kept in y.
                y(i) = y(i) * u1  ' ylds
                outputFile.WriteLine(crop_name(i) & "   " & vs(10) & " " & y(i) & " " & vs(11))
            Next i

            outputFile.WriteLine("")
            outputFile.WriteLine("")
            i = 0
            ' Burn flags use the same positional matching, with the first grid row setting
            ' burning(1).
            For Each r As DataGridViewRow In Crop_info.Rows
                i = i + 1
                Dim chk As DataGridViewCheckBoxCell = DirectCast(r.Cells(Check_burn.Name), DataGridViewCheckBoxCell)

                ' Every row is set anew, so a box unchecked since the last run counts as unburnt.
                burning(i) = 0
                If chk.Value IsNot Nothing Then
                    If chk.Value = True Then
                        burning(i) = 1
                    End If
                End If
            Next

            ' With no strategy chosen, index 3 is used, so strategy below becomes 4, the same
            ' choice the strat handler enforces when soil P and K are both 0.
            If strat.SelectedIndex = -1 Then
                strat.SelectedIndex = 3
            End If

            ' Now the Analysis of soil
            ' --------------------
            '
            P_conc_soil = factor_option_P(P_method_cb.SelectedIndex) * P_soil.Value
            ' Unlike soil P just above, which is scaled by factor_option_P for the selected P
            ' method, soil K is used exactly as entered.
            K_conc_soil = K_soil.Value

            som = OrgMat.Value

            ' A zero organic-matter entry is treated as 2, and that 2 is also the value the report
            ' and the later calculation see.
            If som = 0 Then
                som = 2
            End If

            outputFile.WriteLine("*** " & vs(12))

            outputFile.WriteLine("")
            ' The report shows the raw entered P value rather than the factor-scaled one; a zero
            ' value is replaced by vs(13).
            If P_conc_soil <> 0 Then
                P_soil_0 = Str(P_soil.Value)
            Else
                P_soil_0 = vs(13)

            End If
            If K_conc_soil <> 0 Then
                K_soil_0 = Str(K_conc_soil)
            Else
                K_soil_0 = vs(13)
            End If

            If som <> 0 Then
                OrgMat_0 = Str(som)
            Else
                OrgMat_0 = vs(13)
            End If

            outputFile.WriteLine(vs(14) & " " & P_soil_0)
            outputFile.WriteLine("")
            outputFile.WriteLine(vs(15) & " " & K_soil_0)
            outputFile.WriteLine("")
            outputFile.WriteLine(vs(16) & " " & OrgMat_0)
            outputFile.WriteLine("")

            ' The soil texture index is 1-based like the other catalogues, and soil_textures is
            ' looked up with it below.
            n_type_soil = soil_type_num_cb.SelectedIndex + 1
            ' soil_analysis is True only while a soil P value is entered.
            If P_conc_soil <> 0 Then
                soil_analysis = True
            Else
                soil_analysis = False
            End If

            outputFile.WriteLine(vs(17) & "  " & soil_textures(n_type_soil))

            outputFile.WriteLine("")
            outputFile.WriteLine("")

            ' Now the strategy
            strategy = strat.SelectedIndex + 1
            ' strategy runs from 1 to 4, so slot 0 of strategy_names is left empty.
            strategy_names(1) = vs(18)
            strategy_names(2) = vs(19)
            strategy_names(3) = vs(20)
            strategy_names(4) = vs(21)
            outputFile.WriteLine("*** " & vs(22))
            outputFile.WriteLine("")
            outputFile.WriteLine("")
            ' strategy runs 1 to 4, matching the strategy_names slots filled above.
            outputFile.WriteLine(vs(23) & "  " & strategy_names(strategy))
            ' tillage is reset on each run and set to 1 only while CheckBox1 is checked.
            tillage = 0

            If CheckBox1.Checked = True Then
                tillage = 1
                report_text = vs(24)
            Else
                report_text = vs(25)
            End If
            outputFile.WriteLine("")
            outputFile.WriteLine(report_text)
            outputFile.WriteLine("")
        End Using

        ' The order matters: the tables are cleared after results.txt is closed and before
        ' calc_requirements runs, so show_requirements fills empty grids. clear_tables also
        ' empties fert_info and zeroes the incorporate flags.
        Call clear_tables()
        Call fertilizer_1.calc_requirements()
        Call show_requirements()
    End Sub
End Class
