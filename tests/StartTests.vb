Imports fertilizer_calc

<Collection("program")>
Public Class StartTests
    <Fact>
    Public Sub LoadFillsListsAndTextsFromTheResources()
        Dim f = StartForm()
        ' The form's texts are checked against fixed line positions in vs, so inserting or moving
        ' a line in vs shifts every expected text.
        Dim vs = ResourceLines(Global.fertilizer_calc.My.Resources.vs)
        ' The first line of the crop and fertilizer resources is skipped because it does not
        ' appear in the combo boxes.
        Dim crops = ResourceLines(Global.fertilizer_calc.My.Resources.crop_names).Skip(1).ToArray()
        Dim fertilizers = ResourceLines(Global.fertilizer_calc.My.Resources.fertilizer_names).Skip(1).ToArray()
        OnUi(Sub()
                 Assert.Equal(crops, f.ComboBox1.Items.Cast(Of String)())
                 Assert.Equal(fertilizers, f.ComboBox_fertilizers.Items.Cast(Of String)())
                 Assert.Equal(vs.Take(6), f.soil_type_num_cb.Items.Cast(Of String)())
                 Assert.Equal(vs.Skip(17).Take(4), f.strat.Items.Cast(Of String)())
                 Assert.Equal(vs.Skip(99).Take(2), f.climate_clb.Items.Cast(Of String)())
                 Assert.Equal({vs(95), vs(96), vs(115)}, {f.TabPage1.Text, f.TabPage2.Text, f.TabPage3.Text})
                 Assert.Equal(vs(26) & " I", f.Label1.Text)
                 Assert.Equal(vs(61), f.Button3b.Text)
                 Assert.Equal(vs(122), f.LinkLabel1.Text)
             End Sub)
    End Sub
End Class
