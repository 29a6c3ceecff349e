Partial Public Class all_forms

    Private Sub all_forms_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim s As String
        Dim k As Integer

        s = My.Resources.vs  'reading values in vs.txt
        Dim lines() As String = s.Split(New String() {Environment.NewLine}, StringSplitOptions.None)  'create an array with each line in file

        ' vs is used from index 1, so the first resource line lands in vs(1). Splitting with
        ' StringSplitOptions.None keeps blank lines, so a trailing newline adds one empty entry at
        ' the end.
        For k = 0 To lines.Length - 1
            vs(k + 1) = Trim(lines(k))
        Next

        ' Val returns 0 for text that does not start with a number. A zero in u1 or u2 makes the
        ' divisions in show_requirements return Infinity or NaN instead of raising an error.
        u1 = Val(vs(104))
        u2 = Val(vs(105))
        u3 = Val(vs(106))

        ' The lookup keys are Integer variables, so the Double that Val returns is rounded on
        ' assignment, for example 2.0 becomes 2.
        Dim t(), v() As String, soil_disturbance, soil_organic, clima_type, drainclass, phh, cultivated, surface, cec_p As Integer
        Dim t2(), crop_names() As String
        Dim fertilizers() As String

        s = My.Resources.crops_NPK_CaMgS
        t = s.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        ' With a header and 40 data lines, t has 41 entries and n_crops is 40.
        n_crops = t.Length - 1
        For k = 1 To n_crops
            t2 = t(k).Split(",")
            name_crop(k) = Trim(t2(0))
            latin_name(k) = Trim(t2(1))
            type_crop(k) = Trim(t2(2))
            harvested(k) = Trim(t2(3))
            dm_h(k) = Val(t2(4))
            n_h(k) = Val(t2(5))
            p_h(k) = Val(t2(6))
            k_h(k) = Val(t2(7))
            residue(k) = Trim(t2(8))
            dm_r(k) = Val(t2(9))
            n_r(k) = Val(t2(10))
            p_r(k) = Val(t2(11))
            k_r(k) = Val(t2(12))
            N_fix_code(k) = Val(t2(13))
            N_min(k) = Val(t2(14))
            N_max(k) = Val(t2(15))
            hi_est(k) = Val(t2(16))
            fres_est(k) = Val(t2(17))
            ca_h(k) = Val(t2(18))
            mg_h(k) = Val(t2(19))
            s_h(k) = Val(t2(20))
            ca_r(k) = Val(t2(21))
            mg_r(k) = Val(t2(22))
            s_r(k) = Val(t2(23))
        Next

        s = My.Resources.crop_names
        crop_names = s.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        For k = 1 To n_crops
            name_crop(k) = Trim(crop_names(k))
        Next

        ' Each row gives four integer keys and one factor; a later row with the same four keys
        ' overwrites the earlier value.
        s = My.Resources.f_denit
        v = s.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        For k = 1 To v.Length - 1
            t2 = v(k).Split(",")
            soil_disturbance = Val(t2(0))
            soil_organic = Val(t2(1))
            clima_type = Val(t2(2))
            drainclass = Val(t2(3))
            f_denit(soil_disturbance, soil_organic, clima_type, drainclass) = Val(t2(4))
        Next

        s = My.Resources.f_volat
        v = s.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        Dim tes() As String
        ' Unlike the other tables, these fields are assigned to Integer directly rather than
        ' through Val, so text that is not a number raises an InvalidCastException instead of
        ' becoming 0.
        For k = 1 To v.Length - 1
            tes = v(k).Split(",")
            phh = tes(0)
            cultivated = tes(1)
            surface = tes(2)
            cec_p = tes(3)
            clima_type = tes(4)
            f_volat(phh, cultivated, surface, cec_p, clima_type) = Val(tes(5))
        Next

        ' Defaults are set before any list is filled: the first option in each list and a pH of 7.
        P_method_cb.SelectedIndex = 0
        climate_clb.SelectedIndex = 0
        ph_nad.Value = 7

        ' Item j of ComboBox1 is crop j+1, because the arrays start at 1 and the list starts at 0.
        For k = 1 To n_crops
            ComboBox1.Items.Add(name_crop(k))
        Next

        ' The first six entries of vs are the soil texture names, so the order of those lines in
        ' the resource sets the order of the list.
        For k = 1 To 6    ' Filling soil type combo list
            soil_textures(k) = vs(k)
            soil_type_num_cb.Items.Add(soil_textures(k))
        Next
        soil_type_num_cb.SelectedIndex = 3
        soil_type_num_cb.Text = soil_textures(3)   'displays name

        ' Every caption comes from a fixed index into vs. Inserting or removing a line in the
        ' strings resource shifts every caption after it.
        Label1.Text = vs(27) + " I"
        Crop_info.Columns(0).HeaderText = vs(30)
        Crop_info.Columns(1).HeaderText = vs(31)
        Crop_info.Columns(2).HeaderText = vs(32)
        Crop_info.Columns(3).HeaderText = vs(33)
        Crop_info.Columns(4).HeaderText = vs(34)
        Crop_info.Columns(5).HeaderText = vs(35)
        Crop_info.Columns(6).HeaderText = vs(36)
        Crop_info.Columns(7).HeaderText = vs(37)
        ' This unit header is a literal and does not come from vs.
        Crop_info.Columns(8).HeaderText = "m3/ha"
        Crop_info.Columns(9).HeaderText = vs(38)


        Label2.Text = vs(39) + " (?)"
        ToolTip1.SetToolTip(Label2, vs(41))

        Label3.Text = vs(40) + " (?)"
        ToolTip1.SetToolTip(Label3, vs(41))

        Label4.Text = vs(42) + " (?)"
        ToolTip1.SetToolTip(Label4, vs(41))

        CheckBox1.Text = vs(43)

        Crop_info.Columns(3).ToolTipText = vs(44)
        Crop_info.Columns(4).ToolTipText = vs(45)

        ' Assigning to Items(i) replaces an existing entry, so the list must already hold at least
        ' four items from the designer.
        strat.Items(0) = vs(18)
        strat.Items(1) = vs(19)
        strat.Items(2) = vs(20)
        strat.Items(3) = vs(21)

        Crop_info.Columns(2).ToolTipText = vs(95)


        s = My.Resources.fertilizers
        fertilizers = s.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        number_fertilizer_list = fertilizers.Length - 1

        ' Each fertilizer row needs at least 13 fields, numbered 0 to 12.
        For k = 1 To number_fertilizer_list
            t = fertilizers(k).Split(",")
            name_fert(k) = Trim(t(0))
            cn(k) = Val(t(1))
            cp(k) = Val(t(2))
            ck(k) = Val(t(3))
            cca(k) = Val(t(4))
            cmg(k) = Val(t(5))
            cs(k) = Val(t(6))
            ' price_fert holds the value read from the file divided by 1000, so a file value of
            ' 450 is stored as 0.45.
            price_fert(k) = Val(t(7)) / 1000
            type_fert(k) = Val(t(8))
            hpern(k) = Val(t(9))
            limeperq(k) = Val(t(10))
            frac_nh4(k) = Val(t(11))
            organic_code(k) = Val(t(12))
        Next

        ' As with crops, the names resource overwrites column 0 and must list the fertilizers in
        ' the same order as the data table.
        s = My.Resources.fertilizer_names
        fertilizers = s.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        For k = 1 To number_fertilizer_list
            name_fert(k) = Trim(fertilizers(k))
        Next

        ' Item j of ComboBox_fertilizers is fertilizer j+1.
        For k = 1 To number_fertilizer_list
            ComboBox_fertilizers.Items.Add(name_fert(k))
        Next

        Label1b.Text = vs(47)

        dgv1.Columns(0).HeaderText = vs(30)
        dgv1.Columns(1).HeaderText = vs(31)
        dgv1.Columns(2).HeaderText = vs(48)
        dgv1.Columns(3).HeaderText = vs(49)
        dgv1.Columns(4).HeaderText = vs(50)

        fert_info.Columns(0).HeaderText = vs(52)
        fert_info.Columns(1).HeaderText = vs(53)
        fert_info.Columns(2).HeaderText = vs(54) + " ?"
        fert_info.Columns(3).HeaderText = vs(55)
        fert_info.Columns(4).HeaderText = vs(56)
        fert_info.Columns(5).HeaderText = vs(57)
        fert_info.Columns(6).HeaderText = vs(58)
        fert_info.Columns(7).HeaderText = vs(59)
        fert_info.Columns(8).HeaderText = vs(102)

        fert_info.Columns(1).ToolTipText = vs(115)

        Option_NPK.Text = vs(60)
        ToolTip1.SetToolTip(Option_NPK, vs(61))

        Button3b.Text = vs(62)

        ' After the crop column, the headers alternate between vs(52) and vs(81) in four pairs.
        DataGridView_result.Columns(0).HeaderText = vs(30)
        DataGridView_result.Columns(1).HeaderText = vs(52)
        DataGridView_result.Columns(2).HeaderText = vs(81)
        DataGridView_result.Columns(3).HeaderText = vs(52)
        DataGridView_result.Columns(4).HeaderText = vs(81)
        DataGridView_result.Columns(5).HeaderText = vs(52)
        DataGridView_result.Columns(6).HeaderText = vs(81)
        DataGridView_result.Columns(7).HeaderText = vs(52)
        DataGridView_result.Columns(8).HeaderText = vs(81)
        DataGridView_result.Columns(9).HeaderText = vs(64)

        ' Setting the selection colours to the normal white and black makes selected cells look
        ' unselected in these result grids.
        DataGridView_result.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView_result.DefaultCellStyle.SelectionForeColor = Color.Black

        dgv4.Columns(0).HeaderText = vs(30)
        dgv4.Columns(1).HeaderText = vs(110)
        dgv4.Columns(2).HeaderText = vs(111)
        dgv4.Columns(3).HeaderText = vs(112)
        dgv4.Columns(4).HeaderText = vs(113)

        Label8.Text = "N " + vs(103) + "  " + vs(81)
        dgv4.DefaultCellStyle.SelectionBackColor = Color.White
        dgv4.DefaultCellStyle.SelectionForeColor = Color.Black

        n_loss_pc.DefaultCellStyle.SelectionBackColor = Color.White
        n_loss_pc.DefaultCellStyle.SelectionForeColor = Color.Black

        Button5b.Text = vs(66)

        Label3b.Text = vs(67) + "  " + vs(81) + "/" + vs(114)


        dgv2.Columns(0).HeaderText = vs(69)
        dgv2.Columns(1).HeaderText = vs(70)
        dgv2.Columns(2).HeaderText = vs(71)
        dgv2.Columns(3).HeaderText = vs(72)
        dgv2.Columns(4).HeaderText = vs(73)


        dgv2.DefaultCellStyle.SelectionBackColor = Color.White
        dgv2.DefaultCellStyle.SelectionForeColor = Color.Black

        dgv1.DefaultCellStyle.SelectionBackColor = Color.White
        dgv1.DefaultCellStyle.SelectionForeColor = Color.Black

        dgv6.Columns(0).HeaderText = vs(99) + " " + vs(81)

        dgv6.DefaultCellStyle.SelectionBackColor = Color.White
        dgv6.DefaultCellStyle.SelectionForeColor = Color.Black

        Label9.Text = vs(98)

        fert_info.Columns(2).ToolTipText = vs(93)

        Label2b.Text = vs(27) + " II"
        Label10.Text = vs(27) + " III"

        TabPage1.Text = vs(96)
        TabPage2.Text = vs(97)
        TabPage3.Text = vs(116)

        ' As with strat, climate_clb must already hold two items.
        climate_clb.Items(0) = vs(100)
        climate_clb.Items(1) = vs(101)

        Button8.Text = vs(117)

        ToolTip1.SetToolTip(Button3b, vs(118))
        ToolTip1.SetToolTip(Button1b, vs(68))
        ToolTip1.SetToolTip(Button1, vs(26))
        ToolTip1.SetToolTip(Button4, vs(65))
        ToolTip1.SetToolTip(Button4b, vs(65))
        ToolTip1.SetToolTip(Button7, vs(65))
        ToolTip1.SetToolTip(strat, vs(23))
        ToolTip1.SetToolTip(Button2, vs(109))
        ToolTip1.SetToolTip(climate_clb, vs(120))
        ToolTip1.SetToolTip(Label9, vs(121))

        Label11.Text = "N " + vs(103)
        n_loss_pc.Columns(0).HeaderText = "%"
        ToolTip1.SetToolTip(Label7, vs(122))
        Label12.Text = vs(17)
        Label13.Text = vs(23)
        Label14.Text = vs(120)

        LinkLabel1.Text = vs(123)
        LinkLabel2.Text = vs(123)
        LinkLabel3.Text = vs(123)

        ComboBox1.Text = vs(30)
        ComboBox_fertilizers.Text = vs(52)

        ' Three parallel menu groups (2 to 6, 5 to 9, 10 to 13) get the same captions, and their
        ' click handlers below call the same routines.
        ToolStripMenuItem2.Text = vs(94)
        ToolStripMenuItem3.Text = vs(28)
        ToolStripMenuItem4.Text = vs(29)
        ToolStripMenuItem6.Text = "About FertiliCalc"

        ToolStripMenuItem5.Text = vs(94)
        ToolStripMenuItem7.Text = vs(28)
        ToolStripMenuItem8.Text = vs(29)
        ToolStripMenuItem9.Text = "About FertiliCalc"

        ToolStripMenuItem10.Text = vs(94)
        ToolStripMenuItem11.Text = vs(28)
        ToolStripMenuItem12.Text = vs(29)
        ToolStripMenuItem13.Text = "About FertiliCalc"


    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem3.Click
        show_manual()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click
        show_reading()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        credits()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        MessageBox.Show("Copyright ©2020. Alex Sample.  All Rights Reserved. Permission to use this software and its documentation for educational, research, and not-for-profit purposes, without fee and without a signed licensing agreement, is hereby granted, provided that the above copyright notice, this paragraph and the following two paragraphs appear in all copies, modifications, and distributions" & vbCrLf &
"IN NO EVENT SHALL THE AUTHOR BE LIABLE TO ANY PARTY FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL, OR CONSEQUENTIAL DAMAGES, INCLUDING LOST PROFITS, ARISING OUT OF THE USE OF THIS SOFTWARE AND ITS DOCUMENTATION, EVEN IF THE AUTHOR HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGE." & vbCrLf &
"THE AUTHOR SPECIFICALLY DISCLAIMS ANY WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE AND ACCOMPANYING DOCUMENTATION, IF ANY, PROVIDED HEREUNDER IS PROVIDED AS IS. THE AUTHOR HAS NO OBLIGATION TO PROVIDE MAINTENANCE, SUPPORT, UPDATES, ENHANCEMENTS, OR MODIFICATIONS." & vbCrLf)
    End Sub


    Private Sub ToolStripMenuItem7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem7.Click
        show_manual()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem8.Click
        show_reading()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem5.Click
        credits()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        MessageBox.Show("Copyright ©2020. Alex Sample.  All Rights Reserved. Permission to use this software and its documentation for educational, research, and not-for-profit purposes, without fee and without a signed licensing agreement, is hereby granted, provided that the above copyright notice, this paragraph and the following two paragraphs appear in all copies, modifications, and distributions" & vbCrLf &
"IN NO EVENT SHALL THE AUTHOR BE LIABLE TO ANY PARTY FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL, OR CONSEQUENTIAL DAMAGES, INCLUDING LOST PROFITS, ARISING OUT OF THE USE OF THIS SOFTWARE AND ITS DOCUMENTATION, EVEN IF THE AUTHOR HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGE." & vbCrLf &
"THE AUTHOR SPECIFICALLY DISCLAIMS ANY WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE AND ACCOMPANYING DOCUMENTATION, IF ANY, PROVIDED HEREUNDER IS PROVIDED AS IS. THE AUTHOR HAS NO OBLIGATION TO PROVIDE MAINTENANCE, SUPPORT, UPDATES, ENHANCEMENTS, OR MODIFICATIONS." & vbCrLf)
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem11.Click
        show_manual()
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem12.Click
        show_reading()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem10.Click
        credits()
    End Sub
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        MessageBox.Show("Copyright ©2020. Alex Sample.  All Rights Reserved. Permission to use this software and its documentation for educational, research, and not-for-profit purposes, without fee and without a signed licensing agreement, is hereby granted, provided that the above copyright notice, this paragraph and the following two paragraphs appear in all copies, modifications, and distributions" & vbCrLf &
"IN NO EVENT SHALL THE AUTHOR BE LIABLE TO ANY PARTY FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL, OR CONSEQUENTIAL DAMAGES, INCLUDING LOST PROFITS, ARISING OUT OF THE USE OF THIS SOFTWARE AND ITS DOCUMENTATION, EVEN IF THE AUTHOR HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGE." & vbCrLf &
"THE AUTHOR SPECIFICALLY DISCLAIMS ANY WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE AND ACCOMPANYING DOCUMENTATION, IF ANY, PROVIDED HEREUNDER IS PROVIDED AS IS. THE AUTHOR HAS NO OBLIGATION TO PROVIDE MAINTENANCE, SUPPORT, UPDATES, ENHANCEMENTS, OR MODIFICATIONS." & vbCrLf)
    End Sub

    ''' <summary>
    ''' Opens a separate, non-modal window showing the full text of results.txt in a scrollable
    ''' multiline text box.
    ''' </summary>
    Private Sub Button5b_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5b.Click
        Dim show_memo As New TextBox() With {
        .Multiline = True,
        .ScrollBars = ScrollBars.Vertical,
        .Dock = DockStyle.Fill
    }

        Dim show_memo_form As New Form()
        show_memo_form.Controls.Add(show_memo)
        Dim results_path As String

        ' The path depends on the current working directory, not on the program's folder. If the
        ' file is missing, the StreamReader constructor raises FileNotFoundException, and this
        ' handler does not catch it.
        results_path = CurDir() & "\results.txt"
        Dim reader As New System.IO.StreamReader(results_path)
        show_memo.Text = reader.ReadToEnd
        ' Closing the reader releases the file before the window is shown, so other code can write
        ' to results.txt while the window is open.
        reader.Close()
        reader.Dispose()
        show_memo_form.Text = System.IO.Path.GetFileName(results_path)
        show_memo_form.Show()
        show_memo.Focus()
        ' Puts the caret at the end of the text with no selection.
        show_memo.Select(show_memo.Text.Length, 0)

    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://fertilizer-help.example")
    End Sub


    Private Sub Button4b_Click(sender As Object, e As EventArgs) Handles Button4b.Click
        ' Restart ends this instance and starts a new one, so every loaded array and entered value
        ' is lost and the Load handler runs again.
        Application.Restart()
    End Sub


    Private Sub Option_NPK_CheckedChanged(sender As Object, e As EventArgs) Handles Option_NPK.CheckedChanged
        ' The colour turns green only when the option is checked; unchecking it does not restore
        ' the original colour.
        If Option_NPK.Checked Then
            Button3b.ForeColor = Color.Green
        End If
    End Sub

    ''' <summary>
    ''' Fills dgv1 from the arrays that fertilizer_1 holds for each rotation entry. Values are
    ''' divided by u1 or u2 before rounding, and the N, P and K values are added to cum_n_rot,
    ''' cum_p_rot and cum_k_rot. This method only adds to those totals and never resets them, so
    ''' calling it twice counts each entry twice.
    ''' </summary>
    Public Sub show_requirements()

        Dim k, i As Integer

        For k = 1 To fertilizer_1.n_rotation  'this fills the result table
            ' i gets fertilizer_1.y(k) and becomes the second column after division by u1.
            i = fertilizer_1.y(k)
            Dim u As Integer
            ' These locals are Integer, so a fractional source value is rounded on assignment
            ' using banker's rounding, for example 12.5 becomes 12. The totals below add up these
            ' rounded values.
            Dim fertilizer_N, fertilizer_p, fertilizer_k As Integer
            fertilizer_N = fertilizer_1.N(k)
            fertilizer_p = fertilizer_1.p(k)
            fertilizer_k = fertilizer_1.k(k)

            ' u sets the decimal places for the second column only: two decimals when vs(11) is
            ' "ton/ac", none otherwise.
            If vs(11) = "ton/ac" Then
                u = 2
            Else
                u = 0
            End If


            ' Str puts a leading space before positive numbers. For example, with i = 5000, u1 = 2
            ' and u = 2, the second cell is " 2500". With fertilizer_p = 40 and u2 = 1, the sixth
            ' cell is Round(91.6) = " 92". The last two cells scale P and K by 2.29 and 1.2047
            ' before dividing by u2.
            Dim row1() As String = {fertilizer_1.crop_name(k), Str(Math.Round(i / u1, u)), Str(Math.Round(fertilizer_N / u2)), Str(Math.Round(fertilizer_p / u2)),
                              Str(Math.Round(fertilizer_k / u2)), Str(Math.Round(2.29 * fertilizer_p / u2)),
                              Str(Math.Round(1.2047 * fertilizer_k / u2))}

            dgv1.Rows.Add(row1)

            ' The totals use the values before division by u2.
            cum_n_rot = cum_n_rot + fertilizer_N
            cum_p_rot = cum_p_rot + fertilizer_p
            cum_k_rot = cum_k_rot + fertilizer_k

        Next

        ' Clears the cell that the grid selects by default, then switches to the second tab so the
        ' new rows are visible.
        dgv1.ClearSelection()
        TabControl1.SelectedIndex = 1  'show selected tab

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub fert_info_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim i, j As Integer
        i = e.RowIndex
        j = e.ColumnIndex


    End Sub
End Class
